' Compares a daily-report item against a second instance of it (the ghost), whose values are
' recorded as the old side of each change, and logs what differs at two levels. For each differing
' field, procLogInChangeDRItem writes one descriptive row. For each record that changed at all,
' clsExportLogger writes one export entry. The base item is checked first, then each of its four
' operation collections (fuels, oils, cargo discharging, cargo loading) is walked by position,
' with one shared flag reset for every record. Because entries are paired only by index, the
' ghost's collections must be in the same order and at least as long as the current item's.
Partial Public Class clsDR
    Implements IDisposable

#Region "Protected/Private Methods"

    ''' <summary>
    ''' Logs changes to a modified clsDRItem in the clsExport table
    ''' </summary>

    Private Sub procLogInChangesDRItems(ByVal nDRItem As clsDRItem, ByVal nDRItemGhost As clsDRItem)

        ' Becomes True when any base-item field differs, including IsCompleted, and decides
        ' whether the base item gets its export entry. The same variable is reused afterwards as
        ' the per-record flag inside each operation loop.
        Dim fChanges As Boolean = False

        'Compare DR base item

        If nDRItem.DateBegin <> nDRItemGhost.DateBegin Then
            ' Each detail call passes the current item, a fixed description, the ghost's value as
            ' the previous text, the current value as the new text, and a constant "0". Old always
            ' comes before new, so swapping the two ToString arguments would reverse every logged
            ' change.
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - begin date changed.", nDRItemGhost.DateBegin.ToString(), nDRItem.DateBegin.ToString(), "0")
            fChanges = True
        End If

        ' The checks are separate If blocks with no ElseIf, so every differing field is examined
        ' and logged in the same pass. If both the begin and end dates change, two detail rows are
        ' written, but the base item still gets only one export entry.
        If nDRItem.DateEnd <> nDRItemGhost.DateEnd Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - end date changed.", nDRItemGhost.DateEnd.ToString(), nDRItem.DateEnd.ToString(), "0")
            fChanges = True
        End If

        ' Both sides are logged as text from ToString, so each row holds the display form of the
        ' value, not the typed value. For any date or number properties, that text follows the
        ' formatting of the current culture.
        If nDRItem.TimeZone <> nDRItemGhost.TimeZone Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - time zone changed.", nDRItemGhost.TimeZone.ToString(), nDRItem.TimeZone.ToString(), "0")
            fChanges = True
        End If

        ' Hours are compared as properties of their own. A change to an hour alone marks the base
        ' item changed and writes its own row even when the matching date is unchanged.
        If nDRItem.HourBegin <> nDRItemGhost.HourBegin Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - begin hour changed.", nDRItemGhost.HourBegin.ToString(), nDRItem.HourBegin.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.HourEnd <> nDRItemGhost.HourEnd Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - end hour changed.", nDRItemGhost.HourEnd.ToString(), nDRItem.HourEnd.ToString(), "0")
            fChanges = True
        End If

        ' Owner and charterer day numbers are checked independently, so changing one never logs
        ' the other.
        If nDRItem.OwnerVoyageDayNo <> nDRItemGhost.OwnerVoyageDayNo Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - owner voyage day number changed.", nDRItemGhost.OwnerVoyageDayNo.ToString(), nDRItem.OwnerVoyageDayNo.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.ChartererVoyageDayNo <> nDRItemGhost.ChartererVoyageDayNo Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - charterer voyage day number changed.", nDRItemGhost.ChartererVoyageDayNo.ToString(), nDRItem.ChartererVoyageDayNo.ToString(), "0")
            fChanges = True
        End If

        ' Within one item, only the description string tells these rows apart. A field added here
        ' needs its own distinct text, or its rows cannot be told apart from another field's.
        If nDRItem.WeatherGeneral <> nDRItemGhost.WeatherGeneral Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - general weather changed.", nDRItemGhost.WeatherGeneral.ToString(), nDRItem.WeatherGeneral.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.WeatherWind <> nDRItemGhost.WeatherWind Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - wind direction changed.", nDRItemGhost.WeatherWind.ToString(), nDRItem.WeatherWind.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.WeatherWindForce <> nDRItemGhost.WeatherWindForce Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - wind force changed.", nDRItemGhost.WeatherWindForce.ToString(), nDRItem.WeatherWindForce.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.WeatherHullDirection <> nDRItemGhost.WeatherHullDirection Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - hull relative direction changed.", nDRItemGhost.WeatherHullDirection.ToString(), nDRItem.WeatherHullDirection.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.WeatherSeaState <> nDRItemGhost.WeatherSeaState Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - sea state changed.", nDRItemGhost.WeatherSeaState.ToString(), nDRItem.WeatherSeaState.ToString(), "0")
            fChanges = True
        End If

        ' The abbreviations in these descriptions are stored exactly as written in the string
        ' literals.
        If nDRItem.HourEOSP <> nDRItemGhost.HourEOSP Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - EOSP changed.", nDRItemGhost.HourEOSP.ToString(), nDRItem.HourEOSP.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.HourCOSP <> nDRItemGhost.HourCOSP Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - COSP changed.", nDRItemGhost.HourCOSP.ToString(), nDRItem.HourCOSP.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.HourBerthed <> nDRItemGhost.HourBerthed Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - berthing hour changed.", nDRItemGhost.HourBerthed.ToString(), nDRItem.HourBerthed.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.HourUnberthed <> nDRItemGhost.HourUnberthed Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - unberthing hour changed.", nDRItemGhost.HourUnberthed.ToString(), nDRItem.HourUnberthed.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.HourNOR <> nDRItemGhost.HourNOR Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - NOR changed.", nDRItemGhost.HourNOR.ToString(), nDRItem.HourNOR.ToString(), "0")
            fChanges = True
        End If

        ' Distance is compared with plain inequality, so any difference, however small, produces a
        ' row and marks the item changed.
        If nDRItem.Distance <> nDRItemGhost.Distance Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - distance changed.", nDRItemGhost.Distance.ToString(), nDRItem.Distance.ToString(), "0")
            fChanges = True
        End If

        ' Worked example: if the ghost has PilotsNo 1 and the current item has 2, this writes one
        ' row with previous text "1" and new text "2", and sets the flag so that one base export
        ' entry follows.
        If nDRItem.PilotsNo <> nDRItemGhost.PilotsNo Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - pilots number changed.", nDRItemGhost.PilotsNo.ToString(), nDRItem.PilotsNo.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.TugsNo <> nDRItemGhost.TugsNo Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - tugs number changed.", nDRItemGhost.TugsNo.ToString(), nDRItem.TugsNo.ToString(), "0")
            fChanges = True
        End If

        ' The current and next port names are logged separately. Changing both writes two rows
        ' with their own previous and new texts.
        If nDRItem.PortName <> nDRItemGhost.PortName Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - port name changed.", nDRItemGhost.PortName.ToString(), nDRItem.PortName.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.NextPortName <> nDRItemGhost.NextPortName Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - next port name changed.", nDRItemGhost.NextPortName.ToString(), nDRItem.NextPortName.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.NextPortETA <> nDRItemGhost.NextPortETA Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - next port ETA changed.", nDRItemGhost.NextPortETA.ToString(), nDRItem.NextPortETA.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.NextPortDistance <> nDRItemGhost.NextPortDistance Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - next port distance changed.", nDRItemGhost.NextPortDistance.ToString(), nDRItem.NextPortDistance.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.AnchorOperation <> nDRItemGhost.AnchorOperation Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - anchor operation changed.", nDRItemGhost.AnchorOperation.ToString(), nDRItem.AnchorOperation.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.HourAnchor <> nDRItemGhost.HourAnchor Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - anchor hour changed.", nDRItemGhost.HourAnchor.ToString(), nDRItem.HourAnchor.ToString(), "0")
            fChanges = True
        End If

        ' The entire previous and current comment texts are passed as the old and new values, not
        ' a summary of the difference.
        If nDRItem.CommentsMA <> nDRItemGhost.CommentsMA Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - master comments changed.", nDRItemGhost.CommentsMA.ToString(), nDRItem.CommentsMA.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.CommentsCE <> nDRItemGhost.CommentsCE Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - chief engineer comments changed.", nDRItemGhost.CommentsCE.ToString(), nDRItem.CommentsCE.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.CommentsCO <> nDRItemGhost.CommentsCO Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - chief officer comments changed.", nDRItemGhost.CommentsCO.ToString(), nDRItem.CommentsCO.ToString(), "0")
            fChanges = True
        End If

        ' Discharging and loading begin and end dates are compared here and their hours further
        ' down. Each of the eight properties logs its own row.
        If nDRItem.DateDiscBegin <> nDRItemGhost.DateDiscBegin Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - discharging begin date changed.", nDRItemGhost.DateDiscBegin.ToString(), nDRItem.DateDiscBegin.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.DateDiscEnd <> nDRItemGhost.DateDiscEnd Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - discharging end date changed.", nDRItemGhost.DateDiscEnd.ToString(), nDRItem.DateDiscEnd.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.DateLoadBegin <> nDRItemGhost.DateLoadBegin Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - loading begin date changed.", nDRItemGhost.DateLoadBegin.ToString(), nDRItem.DateLoadBegin.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.DateLoadEnd <> nDRItemGhost.DateLoadEnd Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - loading end date changed.", nDRItemGhost.DateLoadEnd.ToString(), nDRItem.DateLoadEnd.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.HourDiscBegin <> nDRItemGhost.HourDiscBegin Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - discharging begin hour changed.", nDRItemGhost.HourDiscBegin.ToString(), nDRItem.HourDiscBegin.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.HourDiscEnd <> nDRItemGhost.HourDiscEnd Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - discharging end hour changed.", nDRItemGhost.HourDiscEnd.ToString(), nDRItem.HourDiscEnd.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.HourLoadBegin <> nDRItemGhost.HourLoadBegin Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - loading begin hour changed.", nDRItemGhost.HourLoadBegin.ToString(), nDRItem.HourLoadBegin.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.HourLoadEnd <> nDRItemGhost.HourLoadEnd Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - loading end hour changed.", nDRItemGhost.HourLoadEnd.ToString(), nDRItem.HourLoadEnd.ToString(), "0")
            fChanges = True
        End If

        ' The quantity checks for garbage, fresh water, cargo on board and deadweight each add
        ' their own row when the value differs.
        If nDRItem.GarbageDischarged <> nDRItemGhost.GarbageDischarged Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - garbage discharged quantity changed.", nDRItemGhost.GarbageDischarged.ToString(), nDRItem.GarbageDischarged.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.FWSupplied <> nDRItemGhost.FWSupplied Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - FW supplied quantity changed.", nDRItemGhost.FWSupplied.ToString(), nDRItem.FWSupplied.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.FWOnBoard <> nDRItemGhost.FWOnBoard Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - FW on board quantity changed.", nDRItemGhost.FWOnBoard.ToString(), nDRItem.FWOnBoard.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.TotalCargoOnBoard <> nDRItemGhost.TotalCargoOnBoard Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - cargo on board changed.", nDRItemGhost.TotalCargoOnBoard.ToString(), nDRItem.TotalCargoOnBoard.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.DWTCarried <> nDRItemGhost.DWTCarried Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - DWT carried changed.", nDRItemGhost.DWTCarried.ToString(), nDRItem.DWTCarried.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.FreeDWT <> nDRItemGhost.FreeDWT Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - free DWT changed.", nDRItemGhost.FreeDWT.ToString(), nDRItem.FreeDWT.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.FreeVolume <> nDRItemGhost.FreeVolume Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - free volume changed.", nDRItemGhost.FreeVolume.ToString(), nDRItem.FreeVolume.ToString(), "0")
            fChanges = True
        End If

        ' The aft and forward drafts are compared separately, so a trim change that moves both
        ' drafts writes two rows.
        If nDRItem.DraftAFT <> nDRItemGhost.DraftAFT Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - AFT draft changed.", nDRItemGhost.DraftAFT.ToString(), nDRItem.DraftAFT.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.DraftFWD <> nDRItemGhost.DraftFWD Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - FWD draft changed.", nDRItemGhost.DraftFWD.ToString(), nDRItem.DraftFWD.ToString(), "0")
            fChanges = True
        End If

        ' The six extra-data fields, two each for master, chief engineer and chief officer, are
        ' checked one by one with their own descriptions.
        If nDRItem.ExtraDataMA1 <> nDRItemGhost.ExtraDataMA1 Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - Master extra data 1 changed.", nDRItemGhost.ExtraDataMA1.ToString(), nDRItem.ExtraDataMA1.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.ExtraDataMA2 <> nDRItemGhost.ExtraDataMA2 Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - Master extra data 2 changed.", nDRItemGhost.ExtraDataMA2.ToString(), nDRItem.ExtraDataMA2.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.ExtraDataCE1 <> nDRItemGhost.ExtraDataCE1 Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - Chief Engineer extra data 1 changed.", nDRItemGhost.ExtraDataCE1.ToString(), nDRItem.ExtraDataCE1.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.ExtraDataCE2 <> nDRItemGhost.ExtraDataCE2 Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - Chief Engineer extra data 2 changed.", nDRItemGhost.ExtraDataCE2.ToString(), nDRItem.ExtraDataCE2.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.ExtraDataCO1 <> nDRItemGhost.ExtraDataCO1 Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - Chief Officer extra data 1 changed.", nDRItemGhost.ExtraDataCO1.ToString(), nDRItem.ExtraDataCO1.ToString(), "0")
            fChanges = True
        End If

        If nDRItem.ExtraDataCO2 <> nDRItemGhost.ExtraDataCO2 Then
            Call procLogInChangeDRItem(nDRItem, "Daily Report element - Chief Officer extra data 2 changed.", nDRItemGhost.ExtraDataCO2.ToString(), nDRItem.ExtraDataCO2.ToString(), "0")
            fChanges = True
        End If

        ' A completion change only sets the flag and writes no detail row. If IsCompleted is the
        ' only difference, no descriptive row appears, but the base item still gets its export
        ' entry.
        If nDRItem.IsCompleted <> nDRItemGhost.IsCompleted Then
            fChanges = True
        End If

        'If there are differences in base item log them
        If fChanges = True Then
            ' Runs at most once per call, however many fields differed. Three changed fields give
            ' three detail rows and one entry. The entry names "_clsExDRItem", identifies the
            ' record by the item's ItemStamp, passes "E", the main form's DBSystem and this
            ' class's ConnectionString, and leaves the three trailing text arguments empty.
            Dim mExportLogger As New clsExportLogger("_clsExDRItem", nDRItem.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "")
            ' The export entry is written only after every base-field detail row, so the rows for
            ' this pass are already logged when the entry is added.
            mExportLogger.UpdateNewEntry(False)
        End If


        'Compare DRFuelOperations
        For radIndex0 As Integer = 0 To nDRItem.FuelsOperations.FuelsOperations.Count - 1

            ' The flag is reset for each fuel operation so that it judges only that record.
            ' Without the reset, an unchanged operation that follows a changed one, or follows a
            ' changed base item, would still get an export entry.
            fChanges = False

            ' Current and ghost entries are paired by position through ElementAt(radIndex0), not
            ' by key. The ghost collection must hold the same operations in the same order. If it
            ' holds fewer, ElementAt raises ArgumentOutOfRangeException, and any extra ghost
            ' entries are never examined. A DRNumber difference marks the record for export
            ' without writing a detail row.
            If nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.DRNumber <> nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.DRNumber Then
                fChanges = True
            End If

            ' An operation-date difference likewise only marks the record for export, with no
            ' detail row.
            If nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.OperationDate <> nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.OperationDate Then
                fChanges = True
            End If

            If nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Quantity <> nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Quantity Then
                ' The description names the fuel and device from the current entry, not the ghost.
                ' The row is logged against the parent daily-report item, while the export entry
                ' below uses the operation's own ItemStamp.
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - fuel " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelName + " for device " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.DeviceName + " quantity changed", nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Quantity.ToString(), nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Quantity.ToString(), "0")
                fChanges = True
            End If

            ' Worked example: if only the run hours of the entry at position 0 change from 10 to
            ' 12, one row is written with previous text "10" and new text "12", followed by one
            ' "_clsExFuelOperation" export entry for that operation.
            If nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.RunHours <> nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.RunHours Then
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - fuel " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelName + " for device " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.DeviceName + " run hours changed", nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.RunHours.ToString(), nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.RunHours.ToString(), "0")
                fChanges = True
            End If

            ' The fuel index, revolutions, slip and power consumption checks each log a separate
            ' row, so several engine readings changed together produce several rows for the same
            ' operation.
            If nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelIndex <> nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelIndex Then
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - fuel " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelName + " for device " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.DeviceName + " fuel index changed", nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelIndex.ToString(), nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelIndex.ToString(), "0")
                fChanges = True
            End If

            If nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Revolutions <> nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Revolutions Then
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - fuel " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelName + " for device " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.DeviceName + " revolutions changed", nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Revolutions.ToString(), nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Revolutions.ToString(), "0")
                fChanges = True
            End If

            If nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Slip <> nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Slip Then
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - fuel " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelName + " for device " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.DeviceName + " slip changed", nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Slip.ToString(), nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Slip.ToString(), "0")
                fChanges = True
            End If

            If nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.PowerConsumption <> nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.PowerConsumption Then
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - fuel " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelName + " for device " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.DeviceName + " power consumption changed", nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.PowerConsumption.ToString(), nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.PowerConsumption.ToString(), "0")
                fChanges = True
            End If

            If nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Comments <> nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Comments Then
                ' Comment changes pass the whole old and new texts, as for the base item's
                ' comments.
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - fuel " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.FuelName + " for device " + nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.DeviceName + " comments changed", nDRItemGhost.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Comments.ToString(), nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.Comments.ToString(), "0")
                fChanges = True
            End If

            If fChanges = True Then
                ' There is one export entry per changed fuel operation. It carries that
                ' operation's ItemStamp and the extra argument "FC", which sets these entries
                ' apart from the oil and cargo entries below.
                Dim mExportLogger As New clsExportLogger("_clsExFuelOperation", nDRItem.FuelsOperations.FuelsOperations.ElementAt(radIndex0).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "FC", "", "")
                mExportLogger.UpdateNewEntry(False)
            End If


        Next

        'Compare DROilOperations
        For radIndex0 As Integer = 0 To nDRItem.OilsOperations.OilsOperations.Count - 1

            ' The same per-record reset applies to oil operations, so each one decides its own
            ' export entry.
            fChanges = False

            ' Oil entries are also paired by position, with the same rule that the ghost's order
            ' and length must match.
            If nDRItem.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.DRNumber <> nDRItemGhost.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.DRNumber Then
                fChanges = True
            End If

            If nDRItem.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.OperationDate <> nDRItemGhost.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.OperationDate Then
                fChanges = True
            End If

            If nDRItem.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.Quantity <> nDRItemGhost.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.Quantity Then
                ' Oil descriptions name only the oil, with no device, because these entries are
                ' identified by OilName alone.
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - oil " + nDRItem.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.OilName + " quantity changed", nDRItemGhost.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.Quantity.ToString(), nDRItem.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.Quantity.ToString(), "0")
                fChanges = True
            End If

            If nDRItem.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.Comments <> nDRItemGhost.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.Comments Then
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - oil " + nDRItem.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.OilName + " comments changed", nDRItemGhost.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.Comments.ToString(), nDRItem.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.Comments.ToString(), "0")
                fChanges = True
            End If


            If fChanges = True Then
                ' A changed oil operation gets its export entry under "_clsExOilOperation" with
                ' the extra argument "OC".
                Dim mExportLogger As New clsExportLogger("_clsExOilOperation", nDRItem.OilsOperations.OilsOperations.ElementAt(radIndex0).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OC", "", "")
                mExportLogger.UpdateNewEntry(False)
            End If

        Next

        'Compare DRCargoDischaringOperations
        For radIndex0 As Integer = 0 To nDRItem.CargoDischargingOperation.CargosOperations.Count - 1

            ' The flag is reset again, so discharging records are judged apart from the fuel and
            ' oil records before them.
            fChanges = False

            ' Discharging entries are paired by position between the current item and the ghost.
            ' Date and DR-number differences only mark the record for export.
            If nDRItem.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.DRNumber <> nDRItemGhost.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.DRNumber Then
                fChanges = True
            End If

            If nDRItem.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.OperationDate <> nDRItemGhost.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.OperationDate Then
                fChanges = True
            End If

            If nDRItem.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.Quantity <> nDRItemGhost.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.Quantity Then
                ' Descriptions use "discharged cargo" and the current entry's CargoName, which
                ' keeps these rows apart from the loaded-cargo rows below.
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - discharged cargo " + nDRItem.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.CargoName + " quantity changed", nDRItemGhost.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.Quantity.ToString(), nDRItem.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.Quantity.ToString(), "0")
                fChanges = True
            End If

            If nDRItem.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.Comments <> nDRItemGhost.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.Comments Then
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - discharged cargo " + nDRItem.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.CargoName + " comments changed", nDRItemGhost.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.Comments.ToString(), nDRItem.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.Comments.ToString(), "0")
                fChanges = True
            End If

            If fChanges = True Then
                ' Discharging and loading both log under "_clsExCargoOperation". Only the extra
                ' argument, "D" here and "L" for loading, tells the two kinds of entry apart.
                Dim mExportLogger As New clsExportLogger("_clsExCargoOperation", nDRItem.CargoDischargingOperation.CargosOperations.ElementAt(radIndex0).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                mExportLogger.UpdateNewEntry(False)
            End If

        Next

        'Compare DRCargoLoadingOperations
        For radIndex0 As Integer = 0 To nDRItem.CargoLoadingOperation.CargosOperations.Count - 1

            ' The same per-record reset applies to loading records.
            fChanges = False

            ' Loading entries follow the same positional pairing, and DR-number and date
            ' differences only set the flag.
            If nDRItem.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.DRNumber <> nDRItemGhost.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.DRNumber Then
                fChanges = True
            End If

            If nDRItem.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.OperationDate <> nDRItemGhost.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.OperationDate Then
                fChanges = True
            End If

            If nDRItem.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.Quantity <> nDRItemGhost.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.Quantity Then
                ' Loaded-cargo quantity and comment changes each write their own row, labelled
                ' with the current CargoName.
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - loaded cargo " + nDRItem.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.CargoName + " quantity changed", nDRItemGhost.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.Quantity.ToString(), nDRItem.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.Quantity.ToString(), "0")
                fChanges = True
            End If

            If nDRItem.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.Comments <> nDRItemGhost.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.Comments Then
                Call procLogInChangeDRItem(nDRItem, "Daily Report element - loaded cargo " + nDRItem.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.CargoName + " comments changed", nDRItemGhost.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.Comments.ToString(), nDRItem.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.Comments.ToString(), "0")
                fChanges = True
            End If

            If fChanges = True Then
                ' A changed loading operation gets an export entry with its own ItemStamp and the
                ' extra argument "L".
                Dim mExportLogger As New clsExportLogger("_clsExCargoOperation", nDRItem.CargoLoadingOperation.CargosOperations.ElementAt(radIndex0).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "L", "", "")
                mExportLogger.UpdateNewEntry(False)
            End If

        Next

    End Sub


#End Region

End Class
