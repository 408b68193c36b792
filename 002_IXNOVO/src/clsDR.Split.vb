' Cuts one clsDR report in two at a given date and "HH:mm" time. The current report keeps
' everything before the split and gets an "A" suffix on its number, while a new clsDR, copied from
' its header, takes the rest under the same number with a "B" suffix. Both headers are saved
' first; the items are then scanned to find where the split moment falls, then walked again to
' give each item and its cargo, fuel and oil records to one report or the other. An item that
' straddles the split is cut in two: distance and fuel figures are prorated by time, and other
' records go to either side according to the per-category "A"/"B" arguments. Every changed record
' is saved, passed to clsExportLogger and, from DBMainVersion 4, mirrored into engineering report
' rows.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports System.Data.OleDb


Partial Public Class clsDR
    Implements IDisposable
#Region "Methods"
    ''' <summary>
    ''' SplitTime must hold two-digit hours at positions 0–1 and minutes at 3–4, as in "09:30". It
    ''' is parsed before the Try, so a shorter or non-numeric value raises to the caller instead of
    ''' giving -1. CargoDischargedSplit, CargoLoadedSplit, OilSplit, FuelDeliverySplit,
    ''' FuelSurveySplit, OilDeliverySplit and OilSurveySplit only matter for an item cut in the
    ''' middle. There "A" leaves the records and their amounts with the old item, "B" hands them to
    ''' the new side, and any other value skips them entirely. OilSurveySplit and the others are
    ''' read only there. Vessel is read for IsTimetableVessel and DBMainVersion and is never
    ''' reassigned.
    ''' </summary>
    Public Function Split(SplitDate As Date, SplitTime As String, OilSplit As String, CargoDischargedSplit As String, CargoLoadedSplit As String, OilDeliverySplit As String, OilSurveySplit As String, FuelDeliverySplit As String, FuelSurveySplit As String, ByRef Vessel As clsVessel) As Integer
        '1:=Ok
        '-1:= Error
        Dim I, J, K As Integer
        ' Holds the new Count given to an item that moves to the new report; it is a position, not
        ' a number of removed records.
        Dim OperationsToRemove As Integer = 0
        ' The Count of the last item that stays before the cut; items with a larger Count move to
        ' the new report. It keeps its default 0 when no item's time range contains the split
        ' moment, and then every item with a positive Count moves.
        Dim LookForIndex As Integer
        ' True only when the split moment lies strictly inside the range of the last item that
        ' matched, meaning that item has to be cut into two items.
        Dim SplitIsMiddle As Boolean
        ' Set to True below and compared with SplitIsMiddle before the middle-split walk.
        Dim SplitIsMiddleNewItem As Boolean
        ' The new report that receives the items and records after the split point; its Number and
        ' voyage numbers are stamped onto everything that moves.
        Dim X As clsDR
        ' LogA points at the straddling item as it remains in the old report; LogB is the freshly
        ' created item holding the part of it after the split.
        Dim LogA, LogB As clsDRItem
        ' Inside the search loop this holds each item's end moment, while TempDateB holds its
        ' begin moment; neither is the split moment itself.
        Dim SplitDateTimeLong As Date
        ' The actual split moment, date plus SplitTime, against which every item range and the
        ' SplitRatio are measured.
        Dim SplitDateTimeShort As Date
        ' Scratch value: a date with only the hours added, before the minutes are added in a
        ' second step.
        Dim TempDate As Date
        Dim TempDateB As Date

        ' The 0 set here is never what a caller sees: the Try ends with 1 on success or -1 on any
        ' exception.
        Split = 0

        SplitIsMiddleNewItem = True

        ' SplitDate is treated as the start of the day and the HH and mm parts of SplitTime are
        ' added to it; with Option Strict Off the substrings convert to numbers implicitly.
        ' Example: "14:30" adds 14 hours and then 30 minutes.
        SplitDateTimeShort = SplitDate.AddHours(SplitTime.Substring(0, 2)).AddMinutes(SplitTime.Substring(3, 2))

        ' Everything from here on is inside the Try, so any failure while saving, logging or
        ' reassigning returns -1 rather than raising.
        Try


            'CREATE NEW REPORT HEADER
            X = New clsDR(_VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, _ConnectionString)
            ' Read before the old header is renamed below, so an old number "123" gives "123B"
            ' here and the old report then becomes "123A".
            X.DRHeader.Number = DRHeader.Number & "B"
            X.Number = X.DRHeader.Number
            ' The header Count is copied as is; both halves carry the same value.
            X.DRHeader.Count = DRHeader.Count
            ' The new header runs from the split date and time to the old report's original end.
            ' The end fields must be read here, before the old header's DateDREnd and HourTo are
            ' overwritten with the split point further down.
            X.DRHeader.DateDRBegin = SplitDate
            X.DRHeader.DateDREnd = DRHeader.DateDREnd
            X.DRHeader.HourFrom = SplitTime
            X.DRHeader.HourTo = DRHeader.HourTo
            ' Master, chief engineer and chief officer names, status and both voyage numbers are
            ' shared by both halves. Later, moved items take their voyage numbers from X, so they
            ' carry the same values they had.
            X.DRHeader.MasterName = DRHeader.MasterName
            X.DRHeader.CEName = DRHeader.CEName
            X.DRHeader.COName = DRHeader.COName
            X.DRHeader.Status = DRHeader.Status
            X.DRHeader.OwnerVoyageNumber = DRHeader.OwnerVoyageNumber
            X.DRHeader.ChartererVoyageNumber = DRHeader.ChartererVoyageNumber

            ' The final position is set from the new header's own initial position, not from any
            ' value of the old report.
            X.DRHeader.FinalLat = X.DRHeader.InitialLat
            X.DRHeader.FinalLon = X.DRHeader.InitialLon
            ' The new header is marked completed at once, before any item has been assigned to it.
            X.DRHeader.IsCompleted = True

            ' The new header is saved here, before any item or record is given X.Number.
            X.Update()
            ' Copied from the vessel so that the report rebuilt for this half at the end of the
            ' function carries the same timetable flag as X.
            Me.IsTimetableVessel = Vessel.VesselStatus.IsTimetableVessel

            ' Flags this report as edited before its header number and end are changed and saved
            ' below.
            Me.IsEdited = True
            'UPDATE OLD REPORT
            DRHeader.Number = DRHeader.Number & "A"
            ' Me.Number must follow the header now, because every item and record that stays in
            ' this report is restamped with Me.Number below.
            Me.Number = DRHeader.Number
            ' The old report now ends exactly where the new one begins, at SplitDate and
            ' SplitTime.
            DRHeader.DateDREnd = SplitDate
            DRHeader.HourTo = SplitTime
            ' Saves the renamed, shortened old header through UpdateEdit.
            DRHeader.UpdateEdit(False, "")

            ' Records the header split, keyed by the old header's ItemStamp, with its new
            ' A-suffixed number.
            procSplitLogHeader(DRHeader.ItemStamp, DRHeader.Number)

            ' The header gets an export entry of kind "E" under its table name and ItemStamp; the
            ' same pattern is used for every item and record touched below.
            Dim Exp As New clsExportLogger("_clsExDRHeader", DRHeader.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "")
            Exp.UpdateNewEntry(False)

            'LOOK FOR SPLIT ITEMS
            For I = 0 To DRItems.DRItemsCollection.Count - 1
                ' The item's begin moment is built the same way as the split moment, from
                ' DateBegin plus the HH and mm of HourBegin, so HourBegin must also be in "HH:mm"
                ' form.
                TempDate = DRItems.DRItemsCollection.ElementAt(I).Value.DateBegin.AddHours(DRItems.DRItemsCollection.ElementAt(I).Value.HourBegin.Substring(0, 2))
                TempDateB = TempDate.AddMinutes(DRItems.DRItemsCollection.ElementAt(I).Value.HourBegin.Substring(3, 2))

                ' The item's end moment is built from DateEnd and HourEnd in the same way.
                TempDate = DRItems.DRItemsCollection.ElementAt(I).Value.DateEnd.AddHours(DRItems.DRItemsCollection.ElementAt(I).Value.HourEnd.Substring(0, 2))
                SplitDateTimeLong = TempDate.AddMinutes(DRItems.DRItemsCollection.ElementAt(I).Value.HourEnd.Substring(3, 2))

                ' The range test is inclusive at both ends, so a split exactly on an item's begin
                ' or end still matches that item.
                If SplitDateTimeShort >= TempDateB And SplitDateTimeShort <= SplitDateTimeLong Then
                    ' A boundary hit means no item needs cutting. For a zero-length item whose
                    ' begin and end both equal the split moment, the begin branch is taken.
                    If SplitDateTimeShort = TempDateB Or SplitDateTimeShort = SplitDateTimeLong Then
                        'SPLIT IS LIMIT

                        If SplitDateTimeShort = TempDateB Then
                            LookForIndex = DRItems.DRItemsCollection.ElementAt(I).Value.Count - 1
                            SplitIsMiddle = False
                        Else
                            ' A split at an item's end keeps that item wholly in the old report,
                            ' so its own Count is the last one kept. Example: item 3 ends at the
                            ' split, so items 4 onward move.
                            LookForIndex = DRItems.DRItemsCollection.ElementAt(I).Value.Count
                            SplitIsMiddle = False
                        End If
                    Else

                        'SPLIT IS MIDDLE
                        LookForIndex = DRItems.DRItemsCollection.ElementAt(I).Value.Count
                        SplitIsMiddle = True
                    End If
                End If
            Next

            ' Middle case: items below the cut stay, the cut item is divided, and items above it
            ' move to X. They are renumbered from 2 because the second half of the cut item takes
            ' Count 1 in the new report.
            If SplitIsMiddle Then
                If SplitIsMiddle = SplitIsMiddleNewItem Then
                    'REMOVE ITEMS IN REPORT FROM NEW RECORD

                    For I = 0 To DRItems.DRItemsCollection.Count - 1
                        ' Each item is sorted by its Count relative to LookForIndex: above it the
                        ' item moves, below it the item stays, and equal to it the item is cut.
                        Select Case DRItems.DRItemsCollection.ElementAt(I).Value.Count
                            Case Is > LookForIndex
                                ' The renumbering leaves Count 1 free for LogB: Count -
                                ' LookForIndex + 1. Example: a cut at item 3 makes items 4 and 5
                                ' become 2 and 3 in the new report.
                                OperationsToRemove = DRItems.DRItemsCollection.ElementAt(I).Value.Count - LookForIndex + 1
                                DRItems.DRItemsCollection.ElementAt(I).Value.Count = OperationsToRemove

                                ' A moved item's owner and voyage numbers all come from X, so it
                                ' follows the B-suffixed header.
                                DRItems.DRItemsCollection.ElementAt(I).Value.OwnerNumber = X.Number
                                DRItems.DRItemsCollection.ElementAt(I).Value.OwnerVoyageNumber = X.DRHeader.OwnerVoyageNumber
                                DRItems.DRItemsCollection.ElementAt(I).Value.ChartererVoyageNumber = X.DRHeader.ChartererVoyageNumber

                                ' The item is logged after its owner fields change, under its own
                                ' ItemStamp with the "_clsExDRItem" name.
                                Exp = New clsExportLogger("_clsExDRItem", DRItems.DRItemsCollection.ElementAt(I).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "")
                                Exp.UpdateNewEntry(False)

                                'UPDATE CARGO OPERATIONS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.DRNumber = X.Number
                                    Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.DRNumber = X.Number
                                    Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "L", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                'UPDATE FUEL OPERATIONS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.DRNumber = X.Number
                                    Exp = New clsExportLogger("_clsExFuelOperation", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                'UPDATE FUEL DELIVERIES
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.DRNumber = X.Number
                                    Exp = New clsExportLogger("_clsExFuelDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                'UPDATE FUEL SURVEYS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.DRNumber = X.Number
                                    Exp = New clsExportLogger("_clsExFuelSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next

                                'UPDATE OIL OPERATIONS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.DRNumber = X.Number
                                    Exp = New clsExportLogger("_clsExOilOperation", DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                'UPDATE OIL DELIVERIES
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.DRNumber = X.Number
                                    Exp = New clsExportLogger("_clsExOilDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                'UPDATE OIL SURVEYS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.DRNumber = X.Number
                                    Exp = New clsExportLogger("_clsExOilSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next

                                ' Called only after every sub-collection of this item has its new
                                ' DRNumber, so the save runs on the item's final state; the third
                                ' argument is True for every item save in this function.
                                DRItems.DRItemsCollection.ElementAt(I).Value.UpdateEdit(False, "", True)

                                ' Engineering detail rows exist only from DBMainVersion 4. The
                                ' detail is built from the updated item and the old header's
                                ' status, which equals X's because X copied it.
                                If Vessel.VesselStatus.DBMainVersion >= 4 Then
                                    Dim DRR As clsDRItem = DRItems.DRItemsCollection.ElementAt(I).Value
                                    Dim oEngineeringReportDetailItem As New cls_EngineeringReportDetailItem(DRR, DRHeader.Status)

                                    oEngineeringReportDetailItem.UpdateEdit(False, "")
                                End If


                                ' Records the item's split outcome with its ItemStamp, new owner
                                ' number and new Count.
                                procSplitLogItem(DRItems.DRItemsCollection.ElementAt(I).Value.ItemStamp, DRItems.DRItemsCollection.ElementAt(I).Value.OwnerNumber, DRItems.DRItemsCollection.ElementAt(I).Value.Count)

                            ' The item lies wholly before the cut and keeps its Count. It still
                            ' has to be restamped because the old report's number changed to the
                            ' A-suffixed one.
                            Case Is < LookForIndex
                                'SPLIT IS LIMIT IN OLD REPORT
                                DRItems.DRItemsCollection.ElementAt(I).Value.OwnerNumber = Me.Number
                                DRItems.DRItemsCollection.ElementAt(I).Value.OwnerVoyageNumber = DRHeader.OwnerVoyageNumber
                                DRItems.DRItemsCollection.ElementAt(I).Value.ChartererVoyageNumber = DRHeader.ChartererVoyageNumber

                                ' Logged even though its report did not change, since its owner
                                ' number did.
                                Exp = New clsExportLogger("_clsExDRItem", DRItems.DRItemsCollection.ElementAt(I).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "")
                                Exp.UpdateNewEntry(False)

                                'UPDATE CARGO OPERATIONS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.DRNumber = Me.Number
                                    Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.DRNumber = Me.Number
                                    Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "L", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                'UPDATE FUEL OPERATIONS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.DRNumber = Me.Number
                                    Exp = New clsExportLogger("_clsExFuelOperation", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                'UPDATE FUEL DELIVERIES
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.DRNumber = Me.Number
                                    Exp = New clsExportLogger("_clsExFuelDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                'UPDATE FUEL SURVEYS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.DRNumber = Me.Number
                                    Exp = New clsExportLogger("_clsExFuelSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next

                                'UPDATE OIL OPERATIONS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.DRNumber = Me.Number
                                    Exp = New clsExportLogger("_clsExOilOperation", DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                'UPDATE OIL DELIVERIES
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.DRNumber = Me.Number
                                    Exp = New clsExportLogger("_clsExOilDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next
                                'UPDATE OIL SURVEYS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.DRNumber = Me.Number
                                    Exp = New clsExportLogger("_clsExOilSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next

                                ' Saved after all its sub-records carry the A-suffixed number.
                                DRItems.DRItemsCollection.ElementAt(I).Value.UpdateEdit(False, "", True)

                                ' From DBMainVersion 4 the item's engineering detail row is
                                ' refreshed with the old header's status.
                                If Vessel.VesselStatus.DBMainVersion >= 4 Then
                                    Dim DRR As clsDRItem = DRItems.DRItemsCollection.ElementAt(I).Value
                                    Dim oEngineeringReportDetailItem As New cls_EngineeringReportDetailItem(DRR, DRHeader.Status)

                                    oEngineeringReportDetailItem.UpdateEdit(False, "")
                                End If


                                ' Logged with the item's unchanged Count and A-suffixed owner
                                ' number.
                                procSplitLogItem(DRItems.DRItemsCollection.ElementAt(I).Value.ItemStamp, DRItems.DRItemsCollection.ElementAt(I).Value.OwnerNumber, DRItems.DRItemsCollection.ElementAt(I).Value.Count)

                            ' The straddling item: the original stays in the old report up to the
                            ' split moment, and a new item LogB in X takes the rest.
                            Case LookForIndex
                                'SPLIT ITEM IN BOTH DR RECORDS
                                Dim SplitRatio As Double
                                Dim ItemDateBegin As Date
                                Dim ItemDateEnd As Date

                                ' The item's begin and end are rebuilt here because the search
                                ' loop's values belonged to whichever item was checked last.
                                TempDate = DRItems.DRItemsCollection.ElementAt(I).Value.DateBegin.AddHours(DRItems.DRItemsCollection.ElementAt(I).Value.HourBegin.Substring(0, 2))
                                ItemDateBegin = TempDate.AddMinutes(DRItems.DRItemsCollection.ElementAt(I).Value.HourBegin.Substring(3, 2))
                                TempDate = DRItems.DRItemsCollection.ElementAt(I).Value.DateEnd.AddHours(DRItems.DRItemsCollection.ElementAt(I).Value.HourEnd.Substring(0, 2))
                                ItemDateEnd = TempDate.AddMinutes(DRItems.DRItemsCollection.ElementAt(I).Value.HourEnd.Substring(3, 2))

                                ' SplitRatio is the share of the item's duration before the split
                                ' moment. For dates of the same Unspecified or Utc Kind, the
                                ' difference of ToBinary values equals their tick difference.
                                ' Example: an item from 08:00 to 12:00 split at 09:00 gives 1 h /
                                ' 4 h = 0.25.
                                If ItemDateEnd.ToBinary - ItemDateBegin.ToBinary <> 0 Then
                                    SplitRatio = (SplitDateTimeShort.ToBinary - ItemDateBegin.ToBinary) / (ItemDateEnd.ToBinary - ItemDateBegin.ToBinary)
                                Else
                                    ' A zero-length item would divide by zero, so it is split
                                    ' evenly instead.
                                    SplitRatio = 0.5
                                End If

                                ' The original item stays in the old report under the A-suffixed
                                ' number; only its end, distance, event hours and some amounts
                                ' change below.
                                DRItems.DRItemsCollection.ElementAt(I).Value.OwnerNumber = Me.Number
                                DRItems.DRItemsCollection.ElementAt(I).Value.OwnerVoyageNumber = DRHeader.OwnerVoyageNumber
                                DRItems.DRItemsCollection.ElementAt(I).Value.ChartererVoyageNumber = DRHeader.ChartererVoyageNumber

                                ' The original item is logged before LogB exists; LogB gets no
                                ' export entry in this function.
                                Exp = New clsExportLogger("_clsExDRItem", DRItems.DRItemsCollection.ElementAt(I).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "")
                                Exp.UpdateNewEntry(False)

                                'CREATE NEW ITEM IN NEW REPORT
                                LogB = New clsDRItem(X.DRHeader, DRItems.DRItemsCollection.ElementAt(I).Value.Type)
                                ' LogA is only another reference to the collection entry, so every
                                ' change to LogA below changes the stored item.
                                LogA = DRItems.DRItemsCollection.ElementAt(I).Value

                                ' Most descriptive fields, comments, drafts, weather, port and
                                ' voyage data, are copied unchanged so both halves describe the
                                ' same conditions.
                                LogB.AnchorOperation = LogA.AnchorOperation
                                LogB.ChartererVoyageDayNo = LogA.ChartererVoyageDayNo
                                LogB.ChartererVoyageNumber = LogA.ChartererVoyageNumber
                                LogB.CommentsCE = LogA.CommentsCE
                                LogB.CommentsCO = LogA.CommentsCO
                                LogB.CommentsMA = LogA.CommentsMA
                                ' LogB starts at the split date and, through DateEnd and HourEnd
                                ' below, ends where the original item ended.
                                LogB.DateBegin = SplitDate
                                ' The discharge and load dates are copied to both halves and not
                                ' cleared, unlike the matching hours further down.
                                LogB.DateDiscBegin = LogA.DateDiscBegin
                                LogB.DateDiscEnd = LogA.DateDiscEnd
                                LogB.DateEnd = LogA.DateEnd
                                LogB.DateLoadBegin = LogA.DateLoadBegin
                                LogB.DateLoadEnd = LogA.DateLoadEnd
                                ' LogB's share is computed from the unchanged distance before LogA
                                ' is overwritten; swapping these two lines would scale the
                                ' already-reduced value. Example: 100 with ratio 0.25 gives LogB
                                ' 75 and LogA 25.
                                LogB.Distance = LogA.Distance * (1 - SplitRatio)
                                LogA.Distance = LogA.Distance * SplitRatio
                                LogB.DraftAFT = LogA.DraftAFT
                                LogB.DraftFWD = LogA.DraftFWD
                                LogB.ExtraDataCE1 = LogA.ExtraDataCE1
                                LogB.ExtraDataCE2 = LogA.ExtraDataCE2
                                LogB.ExtraDataCO1 = LogA.ExtraDataCO1
                                LogB.ExtraDataCO2 = LogA.ExtraDataCO2
                                LogB.ExtraDataMA1 = LogA.ExtraDataMA1
                                LogB.ExtraDataMA2 = LogA.ExtraDataMA2
                                LogB.FreeDWT = LogA.FreeDWT
                                LogB.FreeVolume = LogA.FreeVolume
                                LogB.FWOnBoard = LogA.FWOnBoard
                                LogB.FWSupplied = LogA.FWSupplied
                                LogB.GarbageDischarged = LogA.GarbageDischarged
                                ' Event hours are compared as "HH:mm" strings, which orders
                                ' correctly only when both are zero-padded. A time at or after
                                ' SplitTime moves to LogB and is blanked on LogA, so "09:30" with
                                ' a split at "09:30" moves. An empty hour sorts before any time,
                                ' so it stays empty on LogA. Only the time of day is compared, not
                                ' the date.
                                If LogA.HourAnchor >= SplitTime Then
                                    LogB.HourAnchor = LogA.HourAnchor
                                    LogA.HourAnchor = ""
                                End If
                                ' LogB's begin hour is the split time, matching its DateBegin of
                                ' SplitDate.
                                LogB.HourBegin = SplitTime
                                ' Berthing, COSP, discharge, EOSP, loading, NOR and unberthing
                                ' hours follow the same move-and-blank rule as the anchor hour.
                                If LogA.HourBerthed >= SplitTime Then
                                    LogB.HourBerthed = LogA.HourBerthed
                                    LogA.HourBerthed = ""
                                End If
                                If LogA.HourCOSP >= SplitTime Then
                                    LogB.HourCOSP = LogA.HourCOSP
                                    LogA.HourCOSP = ""
                                End If
                                If LogA.HourDiscBegin >= SplitTime Then
                                    LogB.HourDiscBegin = LogA.HourDiscBegin
                                    LogA.HourDiscBegin = ""
                                End If
                                If LogA.HourDiscEnd >= SplitTime Then
                                    LogB.HourDiscEnd = LogA.HourDiscEnd
                                    LogA.HourDiscEnd = ""
                                End If
                                ' LogB takes the original end hour; the original item's end is
                                ' moved to the split point only after all its records are handled.
                                LogB.HourEnd = LogA.HourEnd
                                If LogA.HourEOSP >= SplitTime Then
                                    LogB.HourEOSP = LogA.HourEOSP
                                    LogA.HourEOSP = ""
                                End If
                                If LogA.HourLoadBegin >= SplitTime Then
                                    LogB.HourLoadBegin = LogA.HourLoadBegin
                                    LogA.HourLoadBegin = ""
                                End If
                                If LogA.HourLoadEnd >= SplitTime Then
                                    LogB.HourLoadEnd = LogA.HourLoadEnd
                                    LogA.HourLoadEnd = ""
                                End If
                                If LogA.HourNOR >= SplitTime Then
                                    LogB.HourNOR = LogA.HourNOR
                                    LogA.HourNOR = ""
                                End If
                                If LogA.HourUnberthed >= SplitTime Then
                                    LogB.HourUnberthed = LogA.HourUnberthed
                                    LogA.HourUnberthed = ""
                                End If
                                ' Next port, voyage day numbers, pilots, tugs, time zone and
                                ' weather are copied to LogB and remain on LogA as well.
                                LogB.NextPortDistance = LogA.NextPortDistance
                                LogB.NextPortETA = LogA.NextPortETA
                                LogB.NextPortName = LogA.NextPortName
                                LogB.OwnerVoyageDayNo = LogA.OwnerVoyageDayNo
                                LogB.OwnerVoyageNumber = LogA.OwnerVoyageNumber
                                LogB.PilotsNo = LogA.PilotsNo
                                LogB.PortName = LogA.PortName
                                LogB.TimeZone = LogA.TimeZone
                                LogB.TugsNo = LogA.TugsNo
                                LogB.WeatherGeneral = LogA.WeatherGeneral
                                LogB.WeatherHullDirection = LogA.WeatherHullDirection
                                LogB.WeatherSeaState = LogA.WeatherSeaState
                                LogB.WeatherWind = LogA.WeatherWind
                                LogB.WeatherWindForce = LogA.WeatherWindForce
                                ' Count 1 is the slot kept free by the +1 renumbering of the items
                                ' moved to X.
                                LogB.Count = 1
                                LogB.Type = LogA.Type
                                ' LogB is saved already marked completed for all three roles and
                                ' overall.
                                LogB.IsCECompleted = True
                                LogB.IsCOCompleted = True
                                LogB.IsMACompleted = True
                                LogB.IsCompleted = True

                                'UPDATE CARGO OPERATIONS
                                Select Case CargoDischargedSplit
                                    Case "A"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.DRNumber = Me.Number
                                            Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                    Case "B"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.DRNumber = Me.Number
                                            ' Only entries already present in LogB's collection
                                            ' receive a quantity; a key with no match in LogB
                                            ' keeps its quantity on the original.
                                            For K = 0 To LogB.CargoDischargingOperation.CargosOperations.Count - 1
                                                If LogB.CargoDischargingOperation.CargosOperations.ElementAt(K).Key = DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Key Then
                                                    ' LogB's quantity is assigned before the original is
                                                    ' zeroed; in the reverse order LogB would receive 0.
                                                    LogB.CargoDischargingOperation.CargosOperations.ElementAt(K).Value.Quantity = DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.Quantity
                                                    DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.Quantity = 0
                                                End If
                                            Next
                                            ' The original record is logged after its quantity
                                            ' change, with code "D" as for any discharging record.
                                            Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                End Select

                                ' Loaded cargo follows the same "A"/"B" rules as discharged cargo,
                                ' using the loading collection and code "L".
                                Select Case CargoLoadedSplit
                                    Case "A"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.DRNumber = Me.Number
                                            Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "L", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                    Case "B"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.DRNumber = Me.Number
                                            For K = 0 To LogB.CargoLoadingOperation.CargosOperations.Count - 1
                                                If LogB.CargoLoadingOperation.CargosOperations.ElementAt(K).Key = DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Key Then
                                                    LogB.CargoLoadingOperation.CargosOperations.ElementAt(K).Value.Quantity = DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.Quantity
                                                    DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.Quantity = 0
                                                End If
                                            Next
                                            Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "L", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                End Select

                                'UPDATE FUEL OPERATIONS
                                For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.Count - 1
                                    DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.DRNumber = Me.Number
                                    For K = 0 To LogB.FuelsOperations.FuelsOperations.Count - 1
                                        If LogB.FuelsOperations.FuelsOperations.ElementAt(K).Key = DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Key Then
                                            ' LogB's share is computed from the unchanged original
                                            ' before it is overwritten. Each half is rounded to
                                            ' one decimal on its own, so the two can sum to a
                                            ' tenth more or less than the original. Example: 20.0
                                            ' with ratio 0.25 gives LogB 15.0 and the original
                                            ' 5.0.
                                            LogB.FuelsOperations.FuelsOperations.ElementAt(K).Value.Quantity = CSng(FormatNumber(DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.Quantity * (1 - SplitRatio), 1))
                                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.Quantity = CSng(FormatNumber(DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.Quantity * SplitRatio, 1))
                                            ' Power consumption and run hours use the same
                                            ' proration and one-decimal rounding as the quantity.
                                            LogB.FuelsOperations.FuelsOperations.ElementAt(K).Value.PowerConsumption = CSng(FormatNumber(DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.PowerConsumption * (1 - SplitRatio), 1))
                                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.PowerConsumption = CSng(FormatNumber(DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.PowerConsumption * SplitRatio, 1))
                                            LogB.FuelsOperations.FuelsOperations.ElementAt(K).Value.RunHours = CSng(FormatNumber(DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.RunHours * (1 - SplitRatio), 1))
                                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.RunHours = CSng(FormatNumber(DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.RunHours * SplitRatio, 1))
                                            ' Fuel index, revolutions and slip are rates rather
                                            ' than totals, so LogB gets them unchanged and the
                                            ' original keeps its values.
                                            LogB.FuelsOperations.FuelsOperations.ElementAt(K).Value.FuelIndex = DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.FuelIndex
                                            LogB.FuelsOperations.FuelsOperations.ElementAt(K).Value.Revolutions = DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.Revolutions
                                            LogB.FuelsOperations.FuelsOperations.ElementAt(K).Value.Slip = DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.Slip
                                        End If
                                    Next
                                    Exp = New clsExportLogger("_clsExFuelOperation", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                                    Exp.UpdateNewEntry(False)
                                Next

                                'UPDATE FUEL DELIVERIES
                                Select Case FuelDeliverySplit
                                    Case "A"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.DRNumber = Me.Number
                                            Exp = New clsExportLogger("_clsExFuelDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                    Case "B"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.Count - 1
                                            ' With "B" both the report number and the owning item
                                            ' change, so the delivery no longer belongs to the
                                            ' original item.
                                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.DRNumber = X.Number
                                            ' Uses the ItemStamp LogB holds at this point, before
                                            ' LogB.UpdateNew runs below.
                                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.DRItemItemStamp = LogB.ItemStamp
                                            Exp = New clsExportLogger("_clsExFuelDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                End Select

                                'UPDATE FUEL SURVEYS
                                Select Case FuelSurveySplit
                                    Case "A"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.DRNumber = Me.Number
                                            Exp = New clsExportLogger("_clsExFuelSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                    Case "B"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.DRNumber = X.Number
                                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.DRItemItemStamp = LogB.ItemStamp
                                            Exp = New clsExportLogger("_clsExFuelSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                End Select

                                'UPDATE OIL OPERATIONS
                                Select Case OilSplit
                                    Case "A"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.DRNumber = Me.Number
                                            Exp = New clsExportLogger("_clsExOilOperation", DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                    Case "B"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.DRNumber = Me.Number
                                            ' As with cargo, only keys already in LogB's
                                            ' collection receive the quantity, and LogB is
                                            ' assigned before the original is zeroed.
                                            For K = 0 To LogB.OilsOperations.OilsOperations.Count - 1
                                                If LogB.OilsOperations.OilsOperations.ElementAt(K).Key = DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Key Then
                                                    LogB.OilsOperations.OilsOperations.ElementAt(K).Value.Quantity = DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.Quantity
                                                    DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.Quantity = 0
                                                End If
                                            Next
                                            Exp = New clsExportLogger("_clsExOilOperation", DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                End Select

                                'UPDATE OIL DELIVERIES
                                Select Case OilDeliverySplit
                                    Case "A"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.DRNumber = Me.Number
                                            Exp = New clsExportLogger("_clsExOilDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                    Case "B"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.DRNumber = X.Number
                                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.DRItemItemStamp = LogB.ItemStamp
                                            Exp = New clsExportLogger("_clsExOilDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                End Select

                                'UPDATE OIL SURVEYS
                                Select Case OilSurveySplit
                                    Case "A"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.DRNumber = Me.Number
                                            Exp = New clsExportLogger("_clsExOilSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                    Case "B"
                                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.Count - 1
                                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.DRNumber = X.Number
                                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.DRItemItemStamp = LogB.ItemStamp
                                            Exp = New clsExportLogger("_clsExOilSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                                            Exp.UpdateNewEntry(False)
                                        Next
                                End Select

                                'ADJUST DATES IN OLD RECORD
                                DRItems.DRItemsCollection.ElementAt(I).Value.DateEnd = SplitDate
                                DRItems.DRItemsCollection.ElementAt(I).Value.HourEnd = SplitTime
                                ' The original item is saved before LogB is inserted; records
                                ' moved by "B" already point at LogB's ItemStamp at that time.
                                DRItems.DRItemsCollection.ElementAt(I).Value.UpdateEdit(False, "", True)
                                ' The second half is inserted as a new row.
                                LogB.UpdateNew(False, "")
                                ' From DBMainVersion 4, the original item's detail row is updated
                                ' with the old header's status and a new detail row is created for
                                ' LogB.
                                If Vessel.VesselStatus.DBMainVersion >= 4 Then
                                    Dim DRR As clsDRItem = DRItems.DRItemsCollection.ElementAt(I).Value
                                    Dim oEngineeringReportDetailItem As New cls_EngineeringReportDetailItem(DRR, DRHeader.Status)

                                    oEngineeringReportDetailItem.UpdateEdit(False, "")

                                    ' The second half's engineering detail is then built from
                                    ' it and the new header's status.
                                    oEngineeringReportDetailItem = New cls_EngineeringReportDetailItem(LogB, X.DRHeader.Status)
                                    oEngineeringReportDetailItem.UpdateNew(False, "")
                                End If
                                ' Records only the original item's split, with its A-suffixed
                                ' owner and unchanged Count; LogB gets no record of its own here.
                                procSplitLogItem(DRItems.DRItemsCollection.ElementAt(I).Value.ItemStamp, DRItems.DRItemsCollection.ElementAt(I).Value.OwnerNumber, DRItems.DRItemsCollection.ElementAt(I).Value.Count)

                                ' Clears only this reference; the item itself remains in DRItems,
                                ' already changed.
                                LogA = Nothing
                        End Select
                    Next
                End If
            Else
                'REMOVE ITEMS IN REPORT FROM OLD RECORD
                For I = 0 To DRItems.DRItemsCollection.Count - 1
                    ' Items after the cut move to X; everything with Count up to LookForIndex
                    ' stays in the old report.
                    If DRItems.DRItemsCollection.ElementAt(I).Value.Count > LookForIndex Then
                        ' Example: LookForIndex 3 turns items 4 and 5 into 1 and 2. When
                        ' LookForIndex is 0 because no item matched, every Count stays the same
                        ' and all such items move.
                        OperationsToRemove = DRItems.DRItemsCollection.ElementAt(I).Value.Count - LookForIndex
                        DRItems.DRItemsCollection.ElementAt(I).Value.Count = OperationsToRemove

                        ' The moved item takes X's number and voyage numbers, exactly as in the
                        ' middle case.
                        DRItems.DRItemsCollection.ElementAt(I).Value.OwnerNumber = X.Number
                        DRItems.DRItemsCollection.ElementAt(I).Value.OwnerVoyageNumber = X.DRHeader.OwnerVoyageNumber
                        DRItems.DRItemsCollection.ElementAt(I).Value.ChartererVoyageNumber = X.DRHeader.ChartererVoyageNumber


                        ' The moved item is logged under its own ItemStamp after its owner fields
                        ' change.
                        Exp = New clsExportLogger("_clsExDRItem", DRItems.DRItemsCollection.ElementAt(I).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "")
                        Exp.UpdateNewEntry(False)

                        'UPDATE CARGO OPERATIONS
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.DRNumber = X.Number
                            Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.DRNumber = X.Number
                            Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "L", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        'UPDATE FUEL OPERATIONS
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.DRNumber = X.Number
                            Exp = New clsExportLogger("_clsExFuelOperation", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        'UPDATE FUEL DELIVERIES
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.DRNumber = X.Number
                            Exp = New clsExportLogger("_clsExFuelDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        'UPDATE FUEL SURVEYS
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.DRNumber = X.Number
                            Exp = New clsExportLogger("_clsExFuelSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                            Exp.UpdateNewEntry(False)
                        Next

                        'UPDATE OIL OPERATIONS
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.DRNumber = X.Number
                            Exp = New clsExportLogger("_clsExOilOperation", DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        'UPDATE OIL DELIVERIES
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.DRNumber = X.Number
                            Exp = New clsExportLogger("_clsExOilDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        'UPDATE OIL SURVEYS
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.DRNumber = X.Number
                            Exp = New clsExportLogger("_clsExOilSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                            Exp.UpdateNewEntry(False)
                        Next

                        ' Saved after all its sub-records carry X.Number.
                        DRItems.DRItemsCollection.ElementAt(I).Value.UpdateEdit(False, "", True)


                        ' From DBMainVersion 4 the detail row is refreshed with the old header's
                        ' status, which is also X's.
                        If Vessel.VesselStatus.DBMainVersion >= 4 Then
                            Dim DRR As clsDRItem = DRItems.DRItemsCollection.ElementAt(I).Value
                            Dim oEngineeringReportDetailItem As New cls_EngineeringReportDetailItem(DRR, DRHeader.Status)

                            oEngineeringReportDetailItem.UpdateEdit(False, "")
                        End If

                        ' Logged with the renumbered Count and X's number.
                        procSplitLogItem(DRItems.DRItemsCollection.ElementAt(I).Value.ItemStamp, DRItems.DRItemsCollection.ElementAt(I).Value.OwnerNumber, DRItems.DRItemsCollection.ElementAt(I).Value.Count)

                    Else
                        'ITEM STAYS IN OLD REPORT
                        DRItems.DRItemsCollection.ElementAt(I).Value.OwnerNumber = Me.Number
                        DRItems.DRItemsCollection.ElementAt(I).Value.OwnerVoyageNumber = DRHeader.OwnerVoyageNumber
                        DRItems.DRItemsCollection.ElementAt(I).Value.ChartererVoyageNumber = DRHeader.ChartererVoyageNumber

                        ' Logged because its owner number changed even though its report did not.
                        Exp = New clsExportLogger("_clsExDRItem", DRItems.DRItemsCollection.ElementAt(I).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "")
                        Exp.UpdateNewEntry(False)

                        'UPDATE CARGO OPERATIONS
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.DRNumber = Me.Number
                            Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoDischargingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.DRNumber = Me.Number
                            Exp = New clsExportLogger("_clsExCargoOperation", DRItems.DRItemsCollection.ElementAt(I).Value.CargoLoadingOperation.CargosOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "L", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        'UPDATE FUEL OPERATIONS
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.DRNumber = Me.Number
                            Exp = New clsExportLogger("_clsExFuelOperation", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsOperations.FuelsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        'UPDATE FUEL DELIVERIES
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.DRNumber = Me.Number
                            Exp = New clsExportLogger("_clsExFuelDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        'UPDATE FUEL SURVEYS
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.DRNumber = Me.Number
                            Exp = New clsExportLogger("_clsExFuelSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.FuelsSurveys.FuelsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                            Exp.UpdateNewEntry(False)
                        Next

                        'UPDATE OIL OPERATIONS
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.DRNumber = Me.Number
                            Exp = New clsExportLogger("_clsExOilOperation", DRItems.DRItemsCollection.ElementAt(I).Value.OilsOperations.OilsOperations.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "C", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        'UPDATE OIL DELIVERIES
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.DRNumber = Me.Number
                            Exp = New clsExportLogger("_clsExOilDelivery", DRItems.DRItemsCollection.ElementAt(I).Value.OilsDeliveries.OilsDeliveries.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "D", "", "")
                            Exp.UpdateNewEntry(False)
                        Next
                        'UPDATE OIL SURVEYS
                        For J = 0 To DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.Count - 1
                            DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.DRNumber = Me.Number
                            Exp = New clsExportLogger("_clsExOilSurvey", DRItems.DRItemsCollection.ElementAt(I).Value.OilsSurveys.OilsSurveys.ElementAt(J).Value.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "S", "", "")
                            Exp.UpdateNewEntry(False)
                        Next

                        ' Saved after its sub-records are restamped.
                        DRItems.DRItemsCollection.ElementAt(I).Value.UpdateEdit(False, "", True)

                        ' From DBMainVersion 4 the detail row is refreshed for the kept item.
                        If Vessel.VesselStatus.DBMainVersion >= 4 Then
                            Dim DRR As clsDRItem = DRItems.DRItemsCollection.ElementAt(I).Value
                            Dim oEngineeringReportDetailItem As New cls_EngineeringReportDetailItem(DRR, DRHeader.Status)

                            oEngineeringReportDetailItem.UpdateEdit(False, "")
                        End If

                        ' Logged with the unchanged Count and the A-suffixed owner number.
                        procSplitLogItem(DRItems.DRItemsCollection.ElementAt(I).Value.ItemStamp, DRItems.DRItemsCollection.ElementAt(I).Value.OwnerNumber, DRItems.DRItemsCollection.ElementAt(I).Value.Count)
                    End If
                Next

            End If

            ' Fresh clsDR objects are built from each header's ItemStamp only after all item
            ' writes, and they, not Me and X, feed the engineering report rows below.
            Dim ARep As New clsDR(DRHeader.ItemStamp, VesselPrefix, IsTimetableVessel, ConnectionString, False, False)
            Dim BRep As New clsDR(X.DRHeader.ItemStamp, X.VesselPrefix, X.IsTimetableVessel, ConnectionString, False, False)

            ' From DBMainVersion 4 the old report's engineering row is updated in place.
            If Vessel.VesselStatus.DBMainVersion >= 4 Then
                Dim oEngineeringReportReportItem As New cls_EngineeringReportReportItem(ARep)
                oEngineeringReportReportItem.UpdateEdit(False, "")

            End If

            ' The new report has no engineering row yet, so it goes through UpdateNew instead of
            ' UpdateEdit.
            If Vessel.VesselStatus.DBMainVersion >= 4 Then
                Dim oEngineeringReportReportItem As New cls_EngineeringReportReportItem(BRep)
                oEngineeringReportReportItem.UpdateNew(False, "")

            End If

            ' Reached only when every step above completed without throwing.
            Split = 1
        Catch ex As Exception
            ' Any exception in the Try ends here. Work already saved by earlier calls is not
            ' undone in this block, and the exception is neither rethrown nor logged.
            Split = -1
        End Try

    End Function

#End Region
End Class
