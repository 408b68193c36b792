' Restores a soft-deleted DRItems row: it checks that a row with this item's ItemStamp exists,
' sets IsDeleted to false, closes the connection and writes an export-log entry. Unless the call
' comes from an export, it then copies this item's voyage numbers, port name and end time into
' each entry of its child collections, and restores each child that is not new through that
' child's own UpdateUnDelete. The steps run in a fixed order: existence check, update, close, log,
' cascade. The result is the number of rows updated, -3 if no row matched, -4 if there is no
' connection string, and 0 after an exception.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient


Partial Public Class clsDRItem
    Implements IDisposable

    ''' <summary>
    ''' IsFromExport skips the child cascade but not the log entry, and SyncFileName is passed only
    ''' to the export logger.
    ''' </summary>
    Public Function UpdateUnDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' With an empty connection string no database work is tried and -4 is returned.
        If ConnectionString <> "" Then
            Dim ConString As String = ConnectionString
            Dim cn As New SqlConnection(ConString)
            ' This query only tests whether the row exists; the columns it returns are never read.
            Dim sSQL As String = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
            Dim cmd As New SqlCommand(sSQL, cn)
            cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                cn.Open()
                ' The reader is closed before cmd2 runs because a SqlConnection normally refuses a
                ' second command while a data reader is still open on it.
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                If dr.Read() Then

                    dr.Close()

                    sSQL = "UPDATE DRItems SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim cmd2 As New SqlCommand(sSQL, cn)
                    ' The field is cleared before it becomes the parameter, so the in-memory
                    ' object and the stored row agree once the update succeeds.
                    _IsDeleted = False
                    cmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmd2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    ' iResult counts every row with this ItemStamp, so duplicate stamps are all
                    ' restored and counted.
                    Dim iResult As Integer = cmd2.ExecuteNonQuery()

                    ' The connection is closed here, so nothing below it uses cn.
                    cn.Close()

                    ' The logger records this ItemStamp with the "U" code and the given
                    ' SyncFileName, even when IsFromExport is true.
                    Dim expLogger As New clsExportLogger("_clsExDRItem", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    expLogger.UpdateNewEntry(False)

                    ' An export-driven restore only touches this row; children keep their stored
                    ' voyage numbers, places and times.
                    If Not IsFromExport Then
                        ' Each of the following loops walks one child collection by index, and
                        ' ElementAt(r).Value gives the child object at position r.
                        For r As Integer = 0 To FuelsOperations.FuelsOperations.Count - 1
                            FuelsOperations.FuelsOperations.ElementAt(r).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            FuelsOperations.FuelsOperations.ElementAt(r).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            ' An empty HourEnd leaves each child's time of day unchanged; only the
                            ' voyage numbers are copied.
                            If HourEnd <> "" Then
                                Dim DAux As Date = FuelsOperations.FuelsOperations.ElementAt(r).Value.OperationDate
                                ' Subtracting TimeOfDay moves the date to midnight of the same
                                ' day, so the two Add calls below set an absolute time rather than
                                ' shifting the existing one.
                                DAux = DAux.Add(-DAux.TimeOfDay)
                                ' With Option Strict Off, the two-character substrings are
                                ' converted to numbers implicitly. For HourEnd "14:30", characters
                                ' 0-1 give 14 hours and characters 3-4 give 30 minutes, so a child
                                ' stamped 09:15 becomes 14:30 on the same day. If HourEnd is
                                ' shorter than five characters, Substring throws, and the
                                ' exception ends in the Catch below.
                                DAux = DAux.AddHours(HourEnd.Substring(0, 2))
                                DAux = DAux.AddMinutes(HourEnd.Substring(3, 2))
                                FuelsOperations.FuelsOperations.ElementAt(r).Value.OperationDate = DAux
                            End If

                            ' Children still flagged IsNew are not written to the database; they
                            ' only receive the copied voyage numbers and time.
                            If Not FuelsOperations.FuelsOperations.ElementAt(r).Value.IsNew Then
                                FuelsOperations.FuelsOperations.ElementAt(r).Value.UpdateUnDelete(False, "")

                                ' The flags are reset after the child call whatever it returned,
                                ' so the in-memory state shows the child as existing and restored.
                                FuelsOperations.FuelsOperations.ElementAt(r).Value.IsNew = False
                                FuelsOperations.FuelsOperations.ElementAt(r).Value.IsDeleted = False
                            End If

                        Next

                        ' Deliveries follow the same steps as the fuel operations above: copy
                        ' voyage numbers, replace the time of day, restore if not new.
                        For r As Integer = 0 To FuelsDeliveries.FuelsDeliveries.Count - 1
                            FuelsDeliveries.FuelsDeliveries.ElementAt(r).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            FuelsDeliveries.FuelsDeliveries.ElementAt(r).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            If HourEnd <> "" Then
                                Dim DAux As Date = FuelsDeliveries.FuelsDeliveries.ElementAt(r).Value.OperationDate
                                DAux = DAux.Add(-DAux.TimeOfDay)
                                DAux = DAux.AddHours(HourEnd.Substring(0, 2))
                                DAux = DAux.AddMinutes(HourEnd.Substring(3, 2))
                                FuelsDeliveries.FuelsDeliveries.ElementAt(r).Value.OperationDate = DAux
                            End If

                            If Not FuelsDeliveries.FuelsDeliveries.ElementAt(r).Value.IsNew Then
                                FuelsDeliveries.FuelsDeliveries.ElementAt(r).Value.UpdateUnDelete(False, "")

                                FuelsDeliveries.FuelsDeliveries.ElementAt(r).Value.IsNew = False
                                FuelsDeliveries.FuelsDeliveries.ElementAt(r).Value.IsDeleted = False
                            End If

                        Next

                        ' Surveys follow the same steps, and each child's OperationDate keeps its
                        ' date while taking the HourEnd time.
                        For r As Integer = 0 To FuelsSurveys.FuelsSurveys.Count - 1
                            FuelsSurveys.FuelsSurveys.ElementAt(r).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            FuelsSurveys.FuelsSurveys.ElementAt(r).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            If HourEnd <> "" Then
                                Dim DAux As Date = FuelsSurveys.FuelsSurveys.ElementAt(r).Value.OperationDate
                                DAux = DAux.Add(-DAux.TimeOfDay)
                                DAux = DAux.AddHours(HourEnd.Substring(0, 2))
                                DAux = DAux.AddMinutes(HourEnd.Substring(3, 2))
                                FuelsSurveys.FuelsSurveys.ElementAt(r).Value.OperationDate = DAux
                            End If

                            If Not FuelsSurveys.FuelsSurveys.ElementAt(r).Value.IsNew Then
                                FuelsSurveys.FuelsSurveys.ElementAt(r).Value.UpdateUnDelete(False, "")

                                FuelsSurveys.FuelsSurveys.ElementAt(r).Value.IsNew = False
                                FuelsSurveys.FuelsSurveys.ElementAt(r).Value.IsDeleted = False
                            End If

                        Next

                        ' Oil operations get the same propagation and restore as the fuel
                        ' collections.
                        For r As Integer = 0 To OilsOperations.OilsOperations.Count - 1
                            OilsOperations.OilsOperations.ElementAt(r).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            OilsOperations.OilsOperations.ElementAt(r).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            If HourEnd <> "" Then
                                Dim DAux As Date = OilsOperations.OilsOperations.ElementAt(r).Value.OperationDate
                                DAux = DAux.Add(-DAux.TimeOfDay)
                                DAux = DAux.AddHours(HourEnd.Substring(0, 2))
                                DAux = DAux.AddMinutes(HourEnd.Substring(3, 2))
                                OilsOperations.OilsOperations.ElementAt(r).Value.OperationDate = DAux
                            End If

                            If Not OilsOperations.OilsOperations.ElementAt(r).Value.IsNew Then
                                OilsOperations.OilsOperations.ElementAt(r).Value.UpdateUnDelete(False, "")

                                OilsOperations.OilsOperations.ElementAt(r).Value.IsNew = False
                                OilsOperations.OilsOperations.ElementAt(r).Value.IsDeleted = False
                            End If

                        Next

                        ' Oil deliveries follow the same pattern.
                        For r As Integer = 0 To OilsDeliveries.OilsDeliveries.Count - 1
                            OilsDeliveries.OilsDeliveries.ElementAt(r).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            OilsDeliveries.OilsDeliveries.ElementAt(r).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            If HourEnd <> "" Then
                                Dim DAux As Date = OilsDeliveries.OilsDeliveries.ElementAt(r).Value.OperationDate
                                DAux = DAux.Add(-DAux.TimeOfDay)
                                DAux = DAux.AddHours(HourEnd.Substring(0, 2))
                                DAux = DAux.AddMinutes(HourEnd.Substring(3, 2))
                                OilsDeliveries.OilsDeliveries.ElementAt(r).Value.OperationDate = DAux
                            End If

                            If Not OilsDeliveries.OilsDeliveries.ElementAt(r).Value.IsNew Then
                                OilsDeliveries.OilsDeliveries.ElementAt(r).Value.UpdateUnDelete(False, "")

                                OilsDeliveries.OilsDeliveries.ElementAt(r).Value.IsNew = False
                                OilsDeliveries.OilsDeliveries.ElementAt(r).Value.IsDeleted = False
                            End If

                        Next

                        ' Oil surveys are the last collection handled with the plain pattern; the
                        ' cargo collections below also set a place.
                        For r As Integer = 0 To OilsSurveys.OilsSurveys.Count - 1
                            OilsSurveys.OilsSurveys.ElementAt(r).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            OilsSurveys.OilsSurveys.ElementAt(r).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            If HourEnd <> "" Then
                                Dim DAux As Date = OilsSurveys.OilsSurveys.ElementAt(r).Value.OperationDate
                                DAux = DAux.Add(-DAux.TimeOfDay)
                                DAux = DAux.AddHours(HourEnd.Substring(0, 2))
                                DAux = DAux.AddMinutes(HourEnd.Substring(3, 2))
                                OilsSurveys.OilsSurveys.ElementAt(r).Value.OperationDate = DAux
                            End If

                            If Not OilsSurveys.OilsSurveys.ElementAt(r).Value.IsNew Then
                                OilsSurveys.OilsSurveys.ElementAt(r).Value.UpdateUnDelete(False, "")

                                OilsSurveys.OilsSurveys.ElementAt(r).Value.IsNew = False
                                OilsSurveys.OilsSurveys.ElementAt(r).Value.IsDeleted = False
                            End If

                        Next

                        ' Cargo discharging entries also receive this item's PortName as
                        ' OperationPlace, whether or not they are new.
                        For r As Integer = 0 To CargoDischargingOperation.CargosOperations.Count - 1
                            CargoDischargingOperation.CargosOperations.ElementAt(r).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            CargoDischargingOperation.CargosOperations.ElementAt(r).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            CargoDischargingOperation.CargosOperations.ElementAt(r).Value.OperationPlace = PortName

                            If HourEnd <> "" Then
                                Dim DAux As Date = CargoDischargingOperation.CargosOperations.ElementAt(r).Value.OperationDate
                                DAux = DAux.Add(-DAux.TimeOfDay)
                                DAux = DAux.AddHours(HourEnd.Substring(0, 2))
                                DAux = DAux.AddMinutes(HourEnd.Substring(3, 2))
                                CargoDischargingOperation.CargosOperations.ElementAt(r).Value.OperationDate = DAux
                            End If

                            If Not CargoDischargingOperation.CargosOperations.ElementAt(r).Value.IsNew Then
                                CargoDischargingOperation.CargosOperations.ElementAt(r).Value.UpdateUnDelete(False, "")

                                CargoDischargingOperation.CargosOperations.ElementAt(r).Value.IsNew = False
                                CargoDischargingOperation.CargosOperations.ElementAt(r).Value.IsDeleted = False
                            End If

                        Next

                        ' Cargo loading entries receive the same PortName and time treatment as
                        ' the discharging entries.
                        For r As Integer = 0 To CargoLoadingOperation.CargosOperations.Count - 1
                            CargoLoadingOperation.CargosOperations.ElementAt(r).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            CargoLoadingOperation.CargosOperations.ElementAt(r).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            CargoLoadingOperation.CargosOperations.ElementAt(r).Value.OperationPlace = PortName

                            If HourEnd <> "" Then
                                Dim DAux As Date = CargoLoadingOperation.CargosOperations.ElementAt(r).Value.OperationDate
                                DAux = DAux.Add(-DAux.TimeOfDay)
                                DAux = DAux.AddHours(HourEnd.Substring(0, 2))
                                DAux = DAux.AddMinutes(HourEnd.Substring(3, 2))
                                CargoLoadingOperation.CargosOperations.ElementAt(r).Value.OperationDate = DAux
                            End If

                            If Not CargoLoadingOperation.CargosOperations.ElementAt(r).Value.IsNew Then
                                CargoLoadingOperation.CargosOperations.ElementAt(r).Value.UpdateUnDelete(False, "")

                                CargoLoadingOperation.CargosOperations.ElementAt(r).Value.IsNew = False
                                CargoLoadingOperation.CargosOperations.ElementAt(r).Value.IsDeleted = False
                            End If

                        Next

                        ' Stoppages keep their time in StoppageDate and their place in
                        ' StoppagePlace, so these fields get the end time and the port name
                        ' instead.
                        For r As Integer = 0 To Stoppages.DRStoppages.Count - 1
                            Stoppages.DRStoppages.ElementAt(r).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            Stoppages.DRStoppages.ElementAt(r).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            Stoppages.DRStoppages.ElementAt(r).Value.StoppagePlace = PortName

                            If HourEnd <> "" Then
                                Dim DAux As Date = Stoppages.DRStoppages.ElementAt(r).Value.StoppageDate
                                DAux = DAux.Add(-DAux.TimeOfDay)
                                DAux = DAux.AddHours(HourEnd.Substring(0, 2))
                                DAux = DAux.AddMinutes(HourEnd.Substring(3, 2))
                                Stoppages.DRStoppages.ElementAt(r).Value.StoppageDate = DAux
                            End If

                            If Not Stoppages.DRStoppages.ElementAt(r).Value.IsNew Then
                                Stoppages.DRStoppages.ElementAt(r).Value.UpdateUnDelete(False, "")

                                Stoppages.DRStoppages.ElementAt(r).Value.IsNew = False
                                Stoppages.DRStoppages.ElementAt(r).Value.IsDeleted = False
                            End If

                        Next

                    End If

                    ' The count from the parent update is returned only after every child
                    ' collection has been handled, and child results have no effect on it.
                    Return iResult
                End If
                ' When Read finds no matching row, the reader and connection are closed and
                ' nothing is logged or cascaded.
                dr.Close()
                cn.Close()

                ' -3 tells the caller that no row with this ItemStamp exists.
                Return -3

            Catch ex As Exception
                ' Any exception in the Try ends up here, including one thrown by a child's
                ' UpdateUnDelete or by the HourEnd parsing. Close is harmless if the connection is
                ' already closed. After the message box, the function leaves without a Return, so
                ' it yields the Integer default 0.
                cn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            ' -4 is kept apart from -3 so callers can tell a missing connection string from a
            ' missing row.
            Return -4
        End If
    End Function

End Class
