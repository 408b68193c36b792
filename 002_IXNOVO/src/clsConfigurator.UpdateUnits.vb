' Walks the vessels held by frmZALVINIA in order, loading each one's maintenance component list
' from that vessel's own database and, on the first pass only, the purchasing consumable list from
' the shared connection. For each loaded record, a fixed table of free-text labels picks a target
' title. The record then takes the ItemStamp of the first UnitsToLoadCollection value that carries
' that title, and is passed to its own UpdateEditUnit. UnitsToLoadCollection is read here and
' never written, so it must be filled before the call; when it is empty, no stamp changes at all.
Partial Public Class clsConfigurator
    Implements IDisposable


    ''' <summary>
    ''' Remaps the unit on every maintenance component of every vessel, and once on the shared
    ''' purchasing consumables, to an entry of UnitsToLoadCollection by matching free-text titles.
    ''' It returns 1 when every list loaded and -20 when any load threw. Once the value is -20 it
    ''' stays -20, so a later vessel that loads without error does not hide an earlier failure.
    ''' </summary>
    Private Function funUpdateUnits(ByVal VesselsConnectionString As String) As Integer


        ' Holds the timing text, built in two steps: first the start stamp with a trailing " - "
        ' separator, then the end stamp appended after the vessel loop.
        Dim mstrStartTime As String = ""

        ' Reset to Nothing at the top of each vessel pass. When a load throws, the component
        ' loop's upper bound becomes -1 and the loop runs zero times, so the previous vessel's
        ' list is not processed again.
        Dim ShipMAComponents As clsMAComponentList
        ' Declared without a value, so it starts as Nothing. It is assigned at most once, on the
        ' first pass, and it keeps that list through later passes, where the i = 0 guard stops it
        ' from being remapped again. If the first pass throws before the consumable load finishes,
        ' it stays Nothing and no consumable is touched in this run.
        Dim ShipPOConsumables As clsPOConsumableList
        ' Status code that starts at 1. Only the Catch block assigns it, and only with -20, so the
        ' function returns one of those two values and cannot tell which vessel failed or how many
        ' did.
        Dim mlngErrNum As Integer = 1

        ' Inside this block, names that begin with a dot resolve against frmZALVINIA, which
        ' provides the vessel list walked below and the SystemLanguage passed to the consumable
        ' load.
        With frmZALVINIA

            ' This records the start time followed by Now.Millisecond, which is not zero-padded,
            ' so 7 ms shows as ":7" and 512 ms as ":512". The time part follows the current
            ' culture's long time format.
            mstrStartTime = Now.ToLongTimeString & ":" & Now.Millisecond.ToString & " - "

            ' Vessels are visited by position through ElementAt(i).Value. Each pass loads
            ' components with that vessel's own database connection string and database language.
            For i As Integer = 0 To .ZALVINIA.Vessels.Count - 1


                ' Only the loading of the two lists is inside Try. Exceptions raised while
                ' remapping or inside UpdateEditUnit are not caught here and leave the function.
                ShipMAComponents = Nothing

                ' The component load comes first in this Try. On the first pass, if it throws, the
                ' consumable load after it is skipped as well. If the component load succeeds and
                ' the consumable load throws, the components are still remapped, because
                ' ShipMAComponents is already assigned.
                Try

                    '    ****    Process MA Components    ****     '
                    ShipMAComponents = New clsMAComponentList(.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString,
                                                              VesselsConnectionString, True, .ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBLanguage)


                    ' Consumables are loaded only on the first pass because they come from
                    ' VesselsConnectionString and the system language, not from a vessel database,
                    ' so one load serves all vessels. With no vessels the outer loop never runs,
                    ' consumables are never touched, and the function returns 1.
                    If i = 0 Then
                        '    ****    Process PO Consumables    ****     '
                        ShipPOConsumables = New clsPOConsumableList(VesselsConnectionString, True, .ZALVINIA.SystemLanguage)

                    End If

                Catch ex As Exception
                    ' A load failure for any vessel is reported as the same code, -20, and the
                    ' exception itself is not kept.
                    mlngErrNum = -20
                End Try


                '   ********    Process MA Components    ********    '

                For j = 0 To If(ShipMAComponents Is Nothing, -1, ShipMAComponents.Count - 1)

                    ' A component's title is read through its Unit object, while consumables
                    ' expose UnitTitle directly. The case list here and the one for consumables
                    ' are the same mapping, so a label added or retargeted in one needs the same
                    ' change in the other. Otherwise the same label would land on different units
                    ' for the two kinds of record.
                    Select Case ShipMAComponents.Item(j).Unit.UnitTitle
                        ' An empty title is treated like "pcs" and "szt." and sent to the entry
                        ' titled "szt.".
                        Case ""

                            ' The first collection entry whose UnitTitle equals the target wins,
                            ' and later entries with the same title are ignored. If no entry has
                            ' that title, the stamp is left as loaded.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                ' Worked example: with values titled "kg", "szt." and "szt." at
                                ' positions 0, 1 and 2, a = 0 fails, a = 1 matches and its
                                ' ItemStamp is taken, and position 2 is not examined. The pair's
                                ' key is not consulted; only the value's UnitTitle decides.
                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "szt." Then
                                    ' Only UnitItemStamp is assigned. Select Case read the title
                                    ' once before entering this branch, so this assignment cannot
                                    ' send the component into a second branch.
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    ' Exit For leaves only the search over the collection; control
                                    ' continues past End Select to UpdateEditUnit for the same
                                    ' component.
                                    Exit For
                                End If

                            Next

                        ' This maps to the entry titled "<niezdefiniowany>", so such records point
                        ' at a real unit entry.
                        Case "<not defined>"

                            ' The target includes the angle brackets, so a collection value titled
                            ' "niezdefiniowany" without them is not a match and the record keeps
                            ' its loaded stamp.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "<niezdefiniowany>" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "5 ltr" maps to the entry "5 ltr opak.", not to "ltr".
                        Case "5 ltr"

                            ' Whole-string comparison keeps "5 ltr" out of the "ltr" and "l"
                            ' branches. Example: with "ltr" at position 0 and "5 ltr opak." at
                            ' position 3, a "5 ltr" component takes position 3's stamp, even
                            ' though "ltr" comes earlier.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "5 ltr opak." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "amp." and "ampułka" both map to "ampułka".
                        Case "amp."

                            ' After this branch, a component titled "amp." and one titled
                            ' "ampułka" carry the same ItemStamp, provided an "ampułka" value
                            ' exists.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                ' The target holds a non-ASCII letter, so the stored title must
                                ' contain that same character; a title that uses a plain "l" in
                                ' its place does not match.
                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ampułka" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch: the title already equals the target. It is still listed
                        ' because a title with no Case of its own skips every search and keeps the
                        ' stamp it was loaded with.
                        Case "ampułka"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ampułka" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "arkusz". No other label is folded into it, so only
                        ' records already titled "arkusz" reach this search.
                        Case "arkusz"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "arkusz" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "bag" and "worek" both map to "worek".
                        Case "bag"

                            ' Exactly two labels, "bag" and "worek", reach the "worek" target.
                            ' Under VB's default binary string comparison, a title such as "Bag"
                            ' matches neither and keeps its stamp.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "worek" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "bloczek". If the collection has no value with this
                        ' title, the search runs to its end without assigning anything.
                        Case "bloczek"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "bloczek" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "buchta". Titles are compared exactly as stored,
                        ' with no trimming, so "buchta " with a trailing space falls through every
                        ' case.
                        Case "buchta"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "buchta" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "butelka" and "butla" are separate labels with separate targets. Neither
                        ' falls back to the other, so a missing "butelka" value leaves those
                        ' records unchanged even when a "butla" value exists.
                        Case "butelka"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "butelka" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "butla"; it is reached only by that exact title.
                        Case "butla"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "butla" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "dag" keeps its own target and is not folded into "g" or "kg".
                        Case "dag"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "dag" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "g." maps to the entry titled "g", without the dot.
                        Case "g."

                            ' Only the dotted form "g." is a label. A record already titled "g"
                            ' matches no case and keeps its loaded stamp, whereas "kg" has an
                            ' identity branch of its own.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "g" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "karton". Each record that reaches a branch repeats
                        ' the search from position 0, so the lookup is not cached between records
                        ' with the same title.
                        Case "karton"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "karton" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "kg". "kg." below shares its target, so after this
                        ' run both spellings point at the same unit entry when a "kg" value
                        ' exists.
                        Case "kg"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kg" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "kg" and "kg." both map to "kg".
                        Case "kg."

                            ' Example: components titled "kg" and "kg.", with the first "kg" value
                            ' at position 2, both end up with position 2's ItemStamp.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kg" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "kostka". A failed search here leaves no trace: no
                        ' count or message records the unmatched record.
                        Case "kostka"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kostka" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "kpl", "kpl." and "set" all map to "kpl.".
                        Case "kpl"

                            ' Without the dot, "kpl" is sent to the dotted "kpl." target. A
                            ' collection that holds only a value titled "kpl" gives this label no
                            ' match.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kpl." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "kpl.". The dot is part of the target, so it must
                        ' appear in the stored title too.
                        Case "kpl."

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kpl." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "l", "l." and "ltr" all map to "ltr". The "l" case sits near the end of
                        ' the list.
                        Case "l."

                            ' Example: components titled "l.", "l" and "ltr", with the first "ltr"
                            ' value at position 5, all take position 5's ItemStamp.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ltr" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "ltr". If no "ltr" value exists, records under all
                        ' three of its labels keep their loaded stamps.
                        Case "ltr"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ltr" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "m", "m.", "mb" and "mb." all map to "m".
                        Case "m"

                            ' "m" is compared as a whole string, so titles such as "m2", "m3" or
                            ' "mb" never land here through a prefix; each has its own branch.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "m." is sent to "m" without the dot, unlike "kpl" and "poj", where the
                        ' dotted form is the target.
                        Case "m."

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "m2" and "m3" keep their own targets and are not folded into "m" the way
                        ' "m.", "mb" and "mb." are.
                        Case "m2"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m2" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "m3"; a title written with any other character in
                        ' place of the ASCII digit would not equal this label.
                        Case "m3"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m3" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Example: a "mb" component, with values titled "m" at positions 1 and 4,
                        ' takes position 1's stamp; position 4 is not reached.
                        Case "mb"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "mb." is the last of the four spellings sent to "m". Removing any one of
                        ' them would leave records with that exact title on their loaded stamp.
                        Case "mb."

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' The label here is upper case and the target title is lower case. Both
                        ' are compared with plain string equality, so each must be spelled with
                        ' the same case as the stored title to match.
                        Case "MT"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                ' Example: a title "MT" takes the stamp of the first value titled
                                ' "mt". A record titled "mt" matches no case at all and is left as
                                ' loaded.
                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "mt" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "op", "op.", "opak.", "opk" and "opk." all map to "opak.". The last
                        ' three cases sit at the end of the list.
                        Case "op"

                            ' "op" and "op." go to "opak.", dot included; a value titled "opak"
                            ' without the dot is not a match.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "opak." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Example: an "op." component, with "opak." values at positions 0 and 7,
                        ' takes position 0's stamp.
                        Case "op."

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "opak." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "pair" and "para" both map to "para".
                        Case "pair"

                            ' Example: a "pair" component ends with the same stamp as a "para" one
                            ' when a "para" value exists; otherwise both keep their loaded stamps.
                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "para" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "para", reached only by the exact lower-case title
                        ' under the default binary comparison.
                        Case "para"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "para" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "pcs" goes to "szt.", the same target as an empty title and "szt.".
                        Case "pcs"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                ' Three labels converge on this target: "", "pcs" and "szt.".
                                ' After the run, records that started with any of them carry the
                                ' same stamp.
                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "szt." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "poj" without a dot is sent to the dotted "poj." target, so both
                        ' spellings end on one entry.
                        Case "poj"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "poj." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "poj."; the trailing dot must be present in the
                        ' stored title.
                        Case "poj."

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "poj." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "rolka"; no other label shares this target.
                        Case "rolka"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "rolka" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "ryza"; only a value whose UnitTitle is exactly
                        ' "ryza" supplies the stamp.
                        Case "ryza"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ryza" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Example: a component titled "set", with a "kpl." value at position 2,
                        ' takes position 2's stamp, the same as "kpl" and "kpl." records.
                        Case "set"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kpl." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "szpula"; no shortened form of it is listed, so
                        ' abbreviations fall through.
                        Case "szpula"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "szpula" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "szt.", the target of three labels. The bare "szt"
                        ' without a dot is not listed and keeps its loaded stamp.
                        Case "szt."

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "szt." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Only the dotted "tabl." is listed, so a title "tabl" without the dot is
                        ' not remapped.
                        Case "tabl."

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "tabl." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "tuba". A missing "tuba" value leaves both "tuba"
                        ' and "tubka" records unchanged.
                        Case "tuba"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "tuba" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' "tubka" maps to "tuba", the same target as "tuba".
                        Case "tubka"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                ' Example: a "tubka" component, with a "tuba" value at position 3,
                                ' takes that value's stamp.
                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "tuba" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "worek". It sits after "bag" in the list, but that
                        ' order has no effect, since each title enters one branch only.
                        Case "worek"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "worek" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Bare "l" is listed here at the bottom, not beside "l." and "ltr". Check
                        ' any new label against the whole list before adding it: Select Case runs
                        ' only the first matching Case, so a second Case with the same label would
                        ' never run.
                        Case "l"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ltr" Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Identity branch for "opak.". "5 ltr opak." is a different title and is
                        ' reached only through the "5 ltr" label.
                        Case "opak."

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "opak." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Example: with "opak." values at positions 4 and 6, an "opk." component
                        ' takes position 4's stamp.
                        Case "opk."

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "opak." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                        ' Last case of the component list. A title equal to none of the labels
                        ' above, such as "OPK", skips every search and goes on with its loaded
                        ' stamp.
                        Case "opk"

                            For a = 0 To UnitsToLoadCollection.Count - 1

                                If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "opak." Then
                                    ShipMAComponents.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                    Exit For
                                End If

                            Next

                    End Select

                    ' UpdateEditUnit is called for every component, even when its title matched no
                    ' case or no unit carried the target title. In those cases the item goes
                    ' through with the UnitItemStamp it had when loaded.
                    ShipMAComponents.Item(j).UpdateEditUnit()

                Next


                ' This must stay tied to the same i = 0 condition as the load above, because
                ' ShipPOConsumables is assigned only on that pass.
                If i = 0 AndAlso ShipPOConsumables IsNot Nothing Then
                    '   ********    Process PO Consumables    ********    '

                    For j = 0 To ShipPOConsumables.Count - 1

                        ' This mirrors the component mapping label for label. Each label appears
                        ' once, so the order of the cases does not change which branch runs.
                        Select Case ShipPOConsumables.Item(j).UnitTitle
                            ' A consumable whose UnitTitle is Nothing also enters this branch,
                            ' because VB compares a Nothing string as equal to "". The same holds
                            ' for a component's title on the side above.
                            Case ""

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    ' This is the same first-match scan used for components, over
                                    ' the same unchanged collection, so a consumable and a
                                    ' component with the same title receive the same ItemStamp.
                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "szt." Then
                                        ' Assigns UnitItemStamp on the consumable item itself; the
                                        ' component side assigns a property of the same name on
                                        ' its own items.
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        ' Leaves the search only; the consumable then goes on to
                                        ' UpdateEditUnit.
                                        Exit For
                                    End If

                                Next

                            ' Same "<niezdefiniowany>" target as for components, angle brackets
                            ' included.
                            Case "<not defined>"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "<niezdefiniowany>" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' "5 ltr" is compared as a whole string here too, so it does not fall
                            ' into the "ltr" or "l" branches.
                            Case "5 ltr"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "5 ltr opak." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' "amp." reaches the "ampułka" target, as on the component side.
                            Case "amp."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ampułka" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "ampułka"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ampułka" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Identity branch; consumables with this title receive the stamp of
                            ' the first "arkusz" value.
                            Case "arkusz"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "arkusz" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Both "bag" and "worek" consumables end on the "worek" entry.
                            Case "bag"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "worek" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Identity branch for "bloczek", matching the component side.
                            Case "bloczek"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "bloczek" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Identity branch for "buchta"; no trimming or case folding is applied
                            ' to the consumable's title.
                            Case "buchta"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "buchta" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Separate from "butla"; neither label falls back to the other's
                            ' entry.
                            Case "butelka"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "butelka" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "butla"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "butla" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' "dag" stays on its own target here as well.
                            Case "dag"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "dag" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Only "g." is listed; a consumable titled "g" keeps its loaded stamp.
                            Case "g."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "g" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "karton"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "karton" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Example: a consumable titled "kg" and a component titled "kg." both
                            ' take the stamp of the first "kg" value.
                            Case "kg"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kg" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "kg."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kg" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "kostka"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kostka" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' "kpl" is sent to the dotted "kpl." target, as for components.
                            Case "kpl"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kpl." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "kpl."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kpl." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Goes to "ltr"; the bare "l" label sits near the bottom of this list,
                            ' as on the component side.
                            Case "l."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ltr" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "ltr"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ltr" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Whole-string match, so "m2", "m3", "mb" and "mb." reach their own
                            ' branches rather than this one.
                            Case "m"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "m."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Kept apart from "m", as for components.
                            Case "m2"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m2" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "m3"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m3" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' "mb" and "mb." go to "m", as on the component side.
                            Case "mb"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "mb."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "m" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Upper-case label, lower-case target; a consumable titled "mt"
                            ' matches no case.
                            Case "MT"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "mt" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' "op" and "op." both go to "opak.", dot included.
                            Case "op"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "opak." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "op."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "opak." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Goes to "para", the same entry that "para" consumables receive.
                            Case "pair"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "para" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "para"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "para" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Joins "" and "szt." on the "szt." target.
                            Case "pcs"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "szt." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' "poj" goes to the dotted "poj." target.
                            Case "poj"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "poj." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "poj."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "poj." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "rolka"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "rolka" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "ryza"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ryza" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Goes to "kpl.", together with "kpl" and "kpl.".
                            Case "set"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "kpl." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "szpula"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "szpula" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Identity branch; the bare "szt" without the dot is not listed.
                            Case "szt."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "szt." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Only the dotted form is listed; "tabl" falls through.
                            Case "tabl."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "tabl." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "tuba"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "tuba" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Goes to "tuba", so a missing "tuba" value leaves these consumables
                            ' unchanged.
                            Case "tubka"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "tuba" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "worek"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "worek" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Goes to "ltr", like "l." and "ltr".
                            Case "l"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "ltr" Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "opak."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "opak." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            Case "opk."

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "opak." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                            ' Last case. After End Select, consumables call UpdateEditUnit with
                            ' True and two empty strings, whereas components call it with no
                            ' arguments; what those arguments do is decided inside UpdateEditUnit.
                            Case "opk"

                                For a = 0 To UnitsToLoadCollection.Count - 1

                                    If UnitsToLoadCollection.ElementAt(a).Value.UnitTitle = "opak." Then
                                        ShipPOConsumables.Item(j).UnitItemStamp = UnitsToLoadCollection.ElementAt(a).Value.ItemStamp
                                        Exit For
                                    End If

                                Next

                        End Select

                        ' As with components, every consumable reaches UpdateEditUnit, matched or
                        ' not, carrying whatever UnitItemStamp it holds at this point.
                        ShipPOConsumables.Item(j).UpdateEditUnit(True, "", "")

                    Next

                End If


            Next


            ' This appends the end time in the same format. For example, "10:15:02:512 -
            ' 10:15:04:7" means the run started at 512 ms and ended at 7 ms two seconds later.
            mstrStartTime = mstrStartTime & Now.ToLongTimeString & ":" & Now.Millisecond.ToString

        End With

        ' This returns 1 if every list loaded on every pass and -20 if any load threw.
        Return mlngErrNum

    End Function

End Class
