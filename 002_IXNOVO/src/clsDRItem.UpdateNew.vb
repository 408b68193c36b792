' Saves a daily-report item as a new DRItems row, but only when no row with the same OwnerNumber
' and Count exists yet, and then records the insert with an export logger. When the call is not
' driven by an export import, the item also updates its fuel, oil, cargo and stoppage children:
' each child gets the item's voyage numbers and end date and time, and the children flagged as new
' are saved through their own UpdateNew. The return code gives the outcome: the insert's row
' count, -1 for an existing row, -4 without a connection string, and 0 when an exception was
' caught and shown.
Imports System.IO
Imports Newtonsoft.Json
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class clsDRItem
    Implements IDisposable

    ''' <summary>
    ''' On success the function returns the row count from the INSERT. IsFromExport goes to the
    ''' export logger, and when True it also skips the child handling. SyncFileName is used only by
    ''' the export logger. The result is assigned only on the success, duplicate and no-connection
    ''' paths, so an exception leaves the Integer default of 0.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim ConStr As String

        ' An empty ConnectionString skips all database work and falls through to the -4 result at
        ' the end.
        If ConnectionString <> "" Then

            ConStr = ConnectionString
            ' The connection is opened only inside the Try, so a failure to open is reported by
            ' the Catch instead of reaching the caller.
            Dim Con As New SqlConnection(ConStr)

            '------------------------------
            'write in dedicated sql table |
            '------------------------------

            Dim SqlStr = "SELECT * FROM DRItems WHERE OwnerNumber=@OwnerNumber AND Count=@Count"

            ' OwnerNumber together with Count acts as the key for the duplicate check. The INSERT
            ' below writes the same two fields, so a second call for the same item finds its row
            ' and returns -1 instead of inserting it twice.
            Dim SqlCmd = New SqlCommand(SqlStr, Con)
            SqlCmd.Parameters.AddWithValue("@OwnerNumber", Me._OwnerNumber)
            SqlCmd.Parameters.AddWithValue("@Count", Me._Count)

            Dim sdr As SqlDataReader

            Try
                Con.Open()
                sdr = SqlCmd.ExecuteReader

                ' Read returning False means no matching row exists. The reader is closed first
                ' because SqlClient allows one open reader per connection unless multiple active
                ' result sets are enabled, and the INSERT runs on this same connection.
                If sdr.Read = False Then

                    sdr.Close()

                    ' The INSERT names no columns, so DRItems matches the VALUES list by position.
                    ' This order must follow the table's column order exactly, and adding or
                    ' reordering a column in the table breaks the statement. The order of the
                    ' AddWithValue calls below does not matter, because SqlClient binds parameters
                    ' by name.
                    SqlStr = "INSERT INTO DRItems VALUES (@ItemStamp, @OwnerNumber, @Count, @Type, @OwnerPrefix, @OwnerAccessLevel, @IsCompleted, @IsMACompleted, @IsCECompleted, @IsCOCompleted, @IsDeleted, " +
                             "@DateBegin, @DateEnd, @TimeZone, @HourBegin, @HourEnd, @OwnerVoyageDayNo, @ChartererVoyageDayNo, @WeatherGeneral, @WeatherWind, @WeatherWindForce, @WeatherHullDirection, @WeatherSeaState, " +
                             "@HourEOSP, @HourCOSP, @HourBerthed, @HourUnberthed, @HourNOR, @Distance, @PilotsNo, @TugsNo, @PortName, @NextPortName, @NextPortETA, @NextPortDistance, @AnchorOperation, @HourAnchor, " +
                             "@CommentsMA, @CommentsCE, @CommentsCO, " +
                             "@DateDiscBegin, @DateDiscEnd, @DateLoadBegin, @DateLoadEnd, @HourDiscBegin, @HourDiscEnd, @HourLoadBegin, @HourLoadEnd, @GarbageDischarged, @FWSupplied, @FWOnBoard, " +
                             "@FreeDWT, @FreeVolume, @DraftAFT, @DraftFWD, @ExtraDataMA1, @ExtraDataMA2, @ExtraDataCE1, @ExtraDataCE2, @ExtraDataCO1, @ExtraDataCO2, @DRI_TimeType, @DRI_TotalCargoOnBoard, " +
                             "@DRI_PortPrefix, @DRI_DWTCarried, @DRI_WaterDensity)"

                    Dim InsCmd = New SqlCommand(SqlStr, Con)
                    ' AddWithValue infers each parameter's SQL type from the .NET type of the
                    ' field, so the field types decide how dates, hours and numbers are sent to
                    ' the table.
                    InsCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    InsCmd.Parameters.AddWithValue("@OwnerNumber", _OwnerNumber)
                    InsCmd.Parameters.AddWithValue("@Count", _Count)
                    InsCmd.Parameters.AddWithValue("@Type", _Type)
                    InsCmd.Parameters.AddWithValue("@OwnerPrefix", _OwnerPrefix)
                    InsCmd.Parameters.AddWithValue("@OwnerAccessLevel", _OwnerAccessLevel)
                    InsCmd.Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                    InsCmd.Parameters.AddWithValue("@IsMACompleted", _IsMACompleted)
                    InsCmd.Parameters.AddWithValue("@IsCECompleted", _IsCECompleted)
                    InsCmd.Parameters.AddWithValue("@IsCOCompleted", _IsCOCompleted)
                    InsCmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    InsCmd.Parameters.AddWithValue("@DateBegin", _DateBegin)
                    InsCmd.Parameters.AddWithValue("@DateEnd", _DateEnd)
                    InsCmd.Parameters.AddWithValue("@TimeZone", _TimeZone)
                    InsCmd.Parameters.AddWithValue("@HourBegin", _HourBegin)
                    InsCmd.Parameters.AddWithValue("@HourEnd", _HourEnd)
                    InsCmd.Parameters.AddWithValue("@OwnerVoyageDayNo", _OwnerVoyageDayNo)
                    InsCmd.Parameters.AddWithValue("@ChartererVoyageDayNo", _ChartererVoyageDayNo)
                    InsCmd.Parameters.AddWithValue("@WeatherGeneral", _WeatherGeneral)
                    InsCmd.Parameters.AddWithValue("@WeatherWind", _WeatherWind)
                    InsCmd.Parameters.AddWithValue("@WeatherWindForce", _WeatherWindForce)
                    InsCmd.Parameters.AddWithValue("@WeatherHullDirection", _WeatherHullDirection)
                    InsCmd.Parameters.AddWithValue("@WeatherSeaState", _WeatherSeaState)
                    InsCmd.Parameters.AddWithValue("@HourEOSP", _HourEOSP)
                    InsCmd.Parameters.AddWithValue("@HourCOSP", _HourCOSP)
                    InsCmd.Parameters.AddWithValue("@HourBerthed", _HourBerthed)
                    InsCmd.Parameters.AddWithValue("@HourUnberthed", _HourUnberthed)
                    InsCmd.Parameters.AddWithValue("@HourNOR", _HourNOR)
                    InsCmd.Parameters.AddWithValue("@Distance", _Distance)
                    InsCmd.Parameters.AddWithValue("@PilotsNo", _PilotsNo)
                    InsCmd.Parameters.AddWithValue("@TugsNo", _TugsNo)
                    InsCmd.Parameters.AddWithValue("@PortName", _PortName)
                    ' @DRI_PortPrefix takes its value from _PortCode. It is added out of VALUES
                    ' order, which has no effect because its name decides where it lands.
                    InsCmd.Parameters.AddWithValue("@DRI_PortPrefix", _PortCode)
                    InsCmd.Parameters.AddWithValue("@NextPortName", _NextPortName)
                    InsCmd.Parameters.AddWithValue("@NextPortETA", _NextPortETA)
                    InsCmd.Parameters.AddWithValue("@NextPortDistance", _NextPortDistance)
                    InsCmd.Parameters.AddWithValue("@AnchorOperation", _AnchorOperation)
                    InsCmd.Parameters.AddWithValue("@HourAnchor", _HourAnchor)
                    InsCmd.Parameters.AddWithValue("@CommentsMA", _CommentsMA)
                    InsCmd.Parameters.AddWithValue("@CommentsCE", _CommentsCE)
                    InsCmd.Parameters.AddWithValue("@CommentsCO", _CommentsCO)
                    InsCmd.Parameters.AddWithValue("@DateDiscBegin", _DateDiscBegin)
                    InsCmd.Parameters.AddWithValue("@DateDiscEnd", _DateDiscEnd)
                    InsCmd.Parameters.AddWithValue("@DateLoadBegin", _DateLoadBegin)
                    InsCmd.Parameters.AddWithValue("@DateLoadEnd", _DateLoadEnd)
                    InsCmd.Parameters.AddWithValue("@HourDiscBegin", _HourDiscBegin)
                    InsCmd.Parameters.AddWithValue("@HourDiscEnd", _HourDiscEnd)
                    InsCmd.Parameters.AddWithValue("@HourLoadBegin", _HourLoadBegin)
                    InsCmd.Parameters.AddWithValue("@HourLoadEnd", _HourLoadEnd)
                    InsCmd.Parameters.AddWithValue("@GarbageDischarged", _GarbageDischarged)
                    InsCmd.Parameters.AddWithValue("@FWSupplied", _FWSupplied)
                    InsCmd.Parameters.AddWithValue("@FWOnBoard", _FWOnBoard)
                    ' These DRI_ parameters are also bound by name. _TotalCargoOnBoard,
                    ' _DWTCarried and _WaterDensity fill columns near the end of the VALUES list.
                    InsCmd.Parameters.AddWithValue("@DRI_TotalCargoOnBoard", _TotalCargoOnBoard)
                    InsCmd.Parameters.AddWithValue("@DRI_DWTCarried", _DWTCarried)
                    InsCmd.Parameters.AddWithValue("@DRI_WaterDensity", _WaterDensity)
                    InsCmd.Parameters.AddWithValue("@FreeDWT", _FreeDWT)
                    InsCmd.Parameters.AddWithValue("@FreeVolume", _FreeVolume)
                    InsCmd.Parameters.AddWithValue("@DraftAFT", _DraftAFT)
                    InsCmd.Parameters.AddWithValue("@DraftFWD", _DraftFWD)
                    InsCmd.Parameters.AddWithValue("@ExtraDataMA1", _ExtraDataMA1)
                    InsCmd.Parameters.AddWithValue("@ExtraDataMA2", _ExtraDataMA2)
                    InsCmd.Parameters.AddWithValue("@ExtraDataCE1", _ExtraDataCE1)
                    InsCmd.Parameters.AddWithValue("@ExtraDataCE2", _ExtraDataCE2)
                    InsCmd.Parameters.AddWithValue("@ExtraDataCO1", _ExtraDataCO1)
                    InsCmd.Parameters.AddWithValue("@ExtraDataCO2", _ExtraDataCO2)
                    ' @DRI_TimeType, the last parameter added, comes from _TimeType and fills the
                    ' column that follows the ExtraData values.
                    InsCmd.Parameters.AddWithValue("@DRI_TimeType", _TimeType)
                    ' InsResult holds the affected row count. It becomes the function result only
                    ' after the children are processed.
                    Dim InsResult = InsCmd.ExecuteNonQuery

                    ' The connection is closed right after the insert, before the logger and child
                    ' saves run. The logger receives the connection string, not this connection.
                    Con.Close()

                    ' The logger is created only after a successful insert, so duplicates and
                    ' failed inserts leave no export entry. IsFromExport is passed on unchanged to
                    ' UpdateNewEntry.
                    Dim NewExportEntry = New clsExportLogger("_clsExDRItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    NewExportEntry.UpdateNewEntry(IsFromExport)

#Region "Inserting Remaining DRI Data (besides first level (DRI))"
                    If IsFromExport = False Then ' if it is from export then the export file already contain the file (no need to put it again)
                        ' Each collection below follows one pattern. It is walked by position with
                        ' ElementAt, and each pair's Value is the child object. Each child first
                        ' takes this item's OwnerVoyageNumber, ChartererVoyageNumber and DateEnd,
                        ' so even children that are not saved here carry the parent's voyage and
                        ' day.
                        For i = 0 To FuelsOperations.FuelsOperations.Count - 1
                            FuelsOperations.FuelsOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            FuelsOperations.FuelsOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            FuelsOperations.FuelsOperations.ElementAt(i).Value.OperationDate = DateEnd

                            ' When HourEnd is set, the child's date is moved to that time of day.
                            ' Subtracting TimeOfDay gives midnight, then characters 0-1 are added
                            ' as hours and characters 3-4 as minutes. For example, HourEnd "14:30"
                            ' turns DateEnd into the same day at 14:30. The substrings are
                            ' converted to numbers implicitly, so HourEnd needs at least five
                            ' characters with digits in those places. Otherwise the exception goes
                            ' to the Catch after the parent row is already in DRItems.
                            If HourEnd <> "" Then
                                With FuelsOperations.FuelsOperations.ElementAt(i).Value
                                    Dim TDTEMP = .OperationDate
                                    TDTEMP = TDTEMP.Add(-TDTEMP.TimeOfDay())
                                    TDTEMP = TDTEMP.AddHours(HourEnd.Substring(0, 2))
                                    TDTEMP = TDTEMP.AddMinutes(HourEnd.Substring(3, 2))
                                    .OperationDate = TDTEMP
                                End With

                            End If
                            ' Only children flagged IsNew are saved, and the flag is cleared right
                            ' after, so a later call does not insert them again. Each child's
                            ' UpdateNew is called with IsFromExport False and no sync file name,
                            ' and its return value is not used.
                            If FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = True Then
                                FuelsOperations.FuelsOperations.ElementAt(i).Value.UpdateNew(False, "")
                                FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False
                            End If
                        Next

                        ' Fuel deliveries get the same voyage numbers, date, time and new-only
                        ' save as fuel operations.
                        For i = 0 To FuelsDeliveries.FuelsDeliveries.Count - 1
                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OperationDate = DateEnd

                            If HourEnd <> "" Then
                                With FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value
                                    Dim TDTEMP = .OperationDate
                                    TDTEMP = TDTEMP.Add(-TDTEMP.TimeOfDay())
                                    TDTEMP = TDTEMP.AddHours(HourEnd.Substring(0, 2))
                                    TDTEMP = TDTEMP.AddMinutes(HourEnd.Substring(3, 2))
                                    .OperationDate = TDTEMP
                                End With

                            End If
                            If FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = True Then
                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateNew(False, "")
                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False
                            End If
                        Next

                        ' Fuel surveys follow the same steps. Their OperationDate also ends up on
                        ' DateEnd at the HourEnd time.
                        For i = 0 To FuelsSurveys.FuelsSurveys.Count - 1
                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OperationDate = DateEnd
                            If HourEnd <> "" Then
                                With FuelsSurveys.FuelsSurveys.ElementAt(i).Value
                                    Dim TDTEMP = .OperationDate
                                    TDTEMP = TDTEMP.Add(-TDTEMP.TimeOfDay())
                                    TDTEMP = TDTEMP.AddHours(HourEnd.Substring(0, 2))
                                    TDTEMP = TDTEMP.AddMinutes(HourEnd.Substring(3, 2))
                                    .OperationDate = TDTEMP
                                End With
                            End If
                            If FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = True Then
                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateNew(False, "")
                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False
                            End If
                        Next

                        ' Oil operations repeat the fuel pattern and get no place value, unlike
                        ' the cargo entries further down.
                        For i = 0 To OilsOperations.OilsOperations.Count - 1
                            OilsOperations.OilsOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            OilsOperations.OilsOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            OilsOperations.OilsOperations.ElementAt(i).Value.OperationDate = DateEnd
                            If HourEnd <> "" Then
                                With OilsOperations.OilsOperations.ElementAt(i).Value
                                    Dim TDTEMP = .OperationDate
                                    TDTEMP = TDTEMP.Add(-TDTEMP.TimeOfDay())
                                    TDTEMP = TDTEMP.AddHours(HourEnd.Substring(0, 2))
                                    TDTEMP = TDTEMP.AddMinutes(HourEnd.Substring(3, 2))
                                    .OperationDate = TDTEMP
                                End With

                            End If
                            If OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = True Then
                                OilsOperations.OilsOperations.ElementAt(i).Value.UpdateNew(False, "")
                                OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False
                            End If
                        Next

                        ' Oil deliveries are handled the same way as oil operations.
                        For i = 0 To OilsDeliveries.OilsDeliveries.Count - 1
                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OperationDate = DateEnd
                            If HourEnd <> "" Then
                                With OilsDeliveries.OilsDeliveries.ElementAt(i).Value
                                    Dim TDTEMP = .OperationDate
                                    TDTEMP = TDTEMP.Add(-TDTEMP.TimeOfDay())
                                    TDTEMP = TDTEMP.AddHours(HourEnd.Substring(0, 2))
                                    TDTEMP = TDTEMP.AddMinutes(HourEnd.Substring(3, 2))
                                    .OperationDate = TDTEMP
                                End With
                            End If
                            If OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = True Then
                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateNew(False, "")
                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False
                            End If
                        Next

                        ' Oil surveys complete the fuel and oil groups with the same date, time
                        ' and save steps.
                        For i = 0 To OilsSurveys.OilsSurveys.Count - 1
                            OilsSurveys.OilsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            OilsSurveys.OilsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            OilsSurveys.OilsSurveys.ElementAt(i).Value.OperationDate = DateEnd
                            If HourEnd <> "" Then
                                With OilsSurveys.OilsSurveys.ElementAt(i).Value
                                    Dim TDTEMP = .OperationDate
                                    TDTEMP = TDTEMP.Add(-TDTEMP.TimeOfDay())
                                    TDTEMP = TDTEMP.AddHours(HourEnd.Substring(0, 2))
                                    TDTEMP = TDTEMP.AddMinutes(HourEnd.Substring(3, 2))
                                    .OperationDate = TDTEMP
                                End With
                            End If

                            If OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = True Then
                                OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateNew(False, "")
                                OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False
                            End If
                        Next

                        ' Cargo operations, unlike fuel and oil entries, also take PortName as
                        ' their OperationPlace. This holds for both discharging and loading.
                        For i = 0 To CargoDischargingOperation.CargosOperations.Count - 1
                            CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            CargoDischargingOperation.CargosOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = PortName
                            CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OperationDate = DateEnd

                            If HourEnd <> "" Then
                                With CargoDischargingOperation.CargosOperations.ElementAt(i).Value
                                    Dim TDTEMP = .OperationDate
                                    TDTEMP = TDTEMP.Add(-TDTEMP.TimeOfDay())
                                    TDTEMP = TDTEMP.AddHours(HourEnd.Substring(0, 2))
                                    TDTEMP = TDTEMP.AddMinutes(HourEnd.Substring(3, 2))
                                    .OperationDate = TDTEMP
                                End With
                            End If
                            If CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = True Then
                                CargoDischargingOperation.CargosOperations.ElementAt(i).Value.UpdateNew(False, "")
                                CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                            End If

                        Next

                        ' Loading operations have the same CargosOperations shape as discharging
                        ' ones but sit in a separate collection, so both loops are needed.
                        For i = 0 To CargoLoadingOperation.CargosOperations.Count - 1
                            CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            CargoLoadingOperation.CargosOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = PortName
                            CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OperationDate = DateEnd
                            If HourEnd <> "" Then
                                With CargoLoadingOperation.CargosOperations.ElementAt(i).Value
                                    Dim TDTEMP = .OperationDate
                                    TDTEMP = TDTEMP.Add(-TDTEMP.TimeOfDay())
                                    TDTEMP = TDTEMP.AddHours(HourEnd.Substring(0, 2))
                                    TDTEMP = TDTEMP.AddMinutes(HourEnd.Substring(3, 2))
                                    .OperationDate = TDTEMP
                                End With
                            End If
                            If CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = True Then
                                CargoLoadingOperation.CargosOperations.ElementAt(i).Value.UpdateNew(False, "")
                                CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                            End If
                        Next

                        ' Stoppages use their own field names. StoppagePlace gets PortName, and
                        ' StoppageDate gets DateEnd and then the HourEnd time, just as
                        ' OperationDate does above.
                        For i = 0 To Stoppages.DRStoppages.Count - 1
                            Stoppages.DRStoppages.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            Stoppages.DRStoppages.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            Stoppages.DRStoppages.ElementAt(i).Value.StoppagePlace = PortName
                            Stoppages.DRStoppages.ElementAt(i).Value.StoppageDate = DateEnd
                            If HourEnd <> "" Then
                                With Stoppages.DRStoppages.ElementAt(i).Value
                                    Dim TDTEMP = .StoppageDate
                                    TDTEMP = TDTEMP.Add(-TDTEMP.TimeOfDay())
                                    TDTEMP = TDTEMP.AddHours(HourEnd.Substring(0, 2))
                                    TDTEMP = TDTEMP.AddMinutes(HourEnd.Substring(3, 2))
                                    .StoppageDate = TDTEMP
                                End With

                            End If
                            If Stoppages.DRStoppages.ElementAt(i).Value.IsNew = True Then
                                Stoppages.DRStoppages.ElementAt(i).Value.UpdateNew(False, "")
                                Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False
                            End If
                        Next
                    End If
#End Region

                    ' The insert's row count is returned only after every child has been handled.
                    ' Exit Function skips the close and the -1 below, since the connection was
                    ' already closed after the insert.
                    UpdateNew = InsResult
                    Exit Function

                Else
                    ' This path runs when a row with the same OwnerNumber and Count already
                    ' exists. Nothing is inserted, no export entry is written and no child is
                    ' touched.
                    sdr.Close()
                End If
                Con.Close()
                ' -1 tells the caller that the item was already stored.
                UpdateNew = -1

            Catch ex As Exception

                ' The Catch covers the lookup, the insert, the logger and every child save. An
                ' error after the insert therefore still leaves the new row in DRItems, while the
                ' function returns 0. The connection is disposed here because the normal close
                ' calls were skipped. The error text is shown in a DevExpress message box
                ' captioned with the method name.
                Con.Dispose()
                XtraMessageBox.Show(ex.Message.ToString, "clsDRItem_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        Else
            ' -4 tells the caller that no connection string was set, so no SQL was run.
            UpdateNew = -4
        End If


    End Function


End Class
