' Marks one DRItems row as deleted by its ItemStamp instead of removing it, then records the
' deletion through clsExportLogger with the given SyncFileName. Unless IsFromExport is True, it
' then walks every child collection (fuels, oils, cargo operations, stoppages), copies the
' header's voyage numbers, port and end hour onto each child, and soft-deletes each child already
' stored in the database. The return value is the number of rows the UPDATE changed, -3 when no
' row has the stamp, -4 when ConnectionString is empty, and 0 when an exception is caught, since
' that path has no Return.
Imports System.Data.SqlClient
Partial Public Class clsDRItem
    Implements IDisposable
#Region "Members"
#Region "Propperties"

#Region "COLLECTION"

#End Region

#End Region
#End Region

#Region "Methods"

#Region "UpdateDelete"
    ' IMPORTANT '
    ' IsFromExport IF THIS OPTION IS VERIFIED THIS FUNCTION NOT WILL UPDATE HEADER DATA WHO COMES FROM EXPORT '
    ' THIS IS NECESARY DUE AFTER ASING DR NUMBER ON DB WHILE SENDING THE DR '
    ' THE ONLY CASE TO CALL THIS FUNCTION SETTING THIS OPTION IN TRUE IS WHILE RECEIVE EXPORT DATA AFTER FINISH OTHERS RECORDS FROM SAME OPERATION, THIS LAYER MUST BE UPDATED TOO BUT NOT ITS HEADER AS ALTER THIS WILL HAPPEND ONLY '
    ' ONCE, JUST BEFORE TRANSMISSION.'
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        ' An empty connection string returns -4 at once, so nothing is read, updated or logged.
        If Not ConnectionString = "" Then

            Dim myConnString As String = ConnectionString

            Dim SQLConn As New SqlClient.SqlConnection(myConnString)
            Dim SQLString As String
            ' The SELECT only checks that a row with this stamp exists; its columns are never
            ' read. The value is bound as a parameter, not joined into the SQL text.
            SQLString = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
            Dim SQLComm As New SqlClient.SqlCommand(SQLString, SQLConn)
            SQLComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                SQLConn.Open()

                ' The reader is closed right after Read so that the UPDATE can run on the same
                ' connection; a connection cannot run a second command while a reader is still
                ' open on it.
                Dim SQLDRead As SqlClient.SqlDataReader = SQLComm.ExecuteReader()
                If SQLDRead.Read Then
                    SQLDRead.Close()
                    'update
                    SQLString = "UPDATE DRItems SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim SQLCommU As New SqlClient.SqlCommand(SQLString, SQLConn)
                    ' The field is set before it is bound, so the object's state matches the row
                    ' being written. The row itself stays in the table with IsDeleted set.
                    _IsDeleted = True
                    SQLCommU.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    SQLCommU.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                    ' n counts every row with this ItemStamp, so it can be above 1 if the stamp is
                    ' not unique. n is returned at the end whatever happens to the children.
                    Dim n As Integer = SQLCommU.ExecuteNonQuery
                    ' The connection is closed here, before logging and child processing. Nothing
                    ' after this point in the method uses it.
                    SQLConn.Close()

                    ' The deletion is logged under "_clsExDRItem" with action code "D" and the
                    ' SyncFileName given by the caller. This happens on both the export and the
                    ' non-export path, but only when a row was found.
                    Dim ll As New clsExportLogger("_clsExDRItem", _ItemStamp, "D", My.Forms.frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    ll.UpdateNewEntry(False)
                    ' With IsFromExport True, every loop below is skipped. Child objects keep
                    ' their current voyage numbers, dates and flags, and only the header row is
                    ' soft-deleted.
                    If Not IsFromExport Then

                        ' Each collection is read by position with ElementAt(i).Value, so the same
                        ' pattern works on its key/value store. An empty collection gives a loop
                        ' from 0 to -1, which runs no iterations.
                        For i = 0 To FuelsOperations.FuelsOperations.Count - 1

                            FuelsOperations.FuelsOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            FuelsOperations.FuelsOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            ' HourEnd is read as "HH:mm": characters 0–1 are the hours and
                            ' characters 3–4 are the minutes, and each string is converted
                            ' implicitly to a number. If HourEnd is shorter than 5 characters or
                            ' not numeric, an exception is thrown after the header has already
                            ' been updated and logged.
                            If Not HourEnd = "" Then
                                ' WE APPEND HOUR ON OPERATIONDATE WHEN INSERTING ELEMENTS, SO APPLY IT FOR EXPORT DATA '
                                With (FuelsOperations.FuelsOperations.ElementAt(i).Value)
                                    ' Subtracting TimeOfDay moves the date to midnight of the same
                                    ' day; the hours and minutes are then added. For example,
                                    ' 14:05 with HourEnd "09:30" becomes 00:00, then 09:00, then
                                    ' 09:30.
                                    .OperationDate = .OperationDate.Add(-.OperationDate.TimeOfDay)
                                    .OperationDate = .OperationDate.AddHours(HourEnd.Substring(0, 2))
                                    .OperationDate = .OperationDate.AddMinutes(HourEnd.Substring(3, 2))
                                End With
                            End If

                            ' Only children that are already stored (IsNew False) get a database
                            ' soft-delete. New children still receive the copied voyage numbers
                            ' and hour, but are never written.
                            If FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False Then

                                ' The child is always called with IsFromExport False and no sync
                                ' file name. Its flags are set only after the call returns.
                                FuelsOperations.FuelsOperations.ElementAt(i).Value.UpdateDelete(False, "")
                                FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False
                                FuelsOperations.FuelsOperations.ElementAt(i).Value.IsDeleted = True
                            End If
                        Next
                        ' The fuel deliveries follow the same steps as the fuel operations: copy
                        ' the voyage numbers, reset the time to HourEnd, and soft-delete the child
                        ' if it is stored.
                        For i = 0 To FuelsDeliveries.FuelsDeliveries.Count - 1
                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            If Not HourEnd = "" Then
                                ' WE APPEND HOUR ON OPERATIONDATE WHEN INSERTING ELEMENTS, SO APPLY IT FOR EXPORT DATA '
                                With (FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value)
                                    .OperationDate = .OperationDate.Add(-.OperationDate.TimeOfDay)
                                    .OperationDate = .OperationDate.AddHours(HourEnd.Substring(0, 2))
                                    .OperationDate = .OperationDate.AddMinutes(HourEnd.Substring(3, 2))
                                End With
                            End If

                            If FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False Then
                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateDelete(False, "")
                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False
                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsDeleted = True
                            End If
                        Next

                        ' The fuel surveys get the same per-child treatment as the other fuel
                        ' collections.
                        For i = 0 To FuelsSurveys.FuelsSurveys.Count - 1
                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            If Not HourEnd = "" Then
                                ' WE APPEND HOUR ON OPERATIONDATE WHEN INSERTING ELEMENTS, SO APPLY IT FOR EXPORT DATA '
                                With (FuelsSurveys.FuelsSurveys.ElementAt(i).Value)
                                    .OperationDate = .OperationDate.Add(-.OperationDate.TimeOfDay)
                                    .OperationDate = .OperationDate.AddHours(HourEnd.Substring(0, 2))
                                    .OperationDate = .OperationDate.AddMinutes(HourEnd.Substring(3, 2))
                                End With
                            End If

                            If FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False Then
                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateDelete(False, "")
                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False
                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsDeleted = True
                            End If
                        Next

                        ' The oil operations repeat the fuel pattern on their own collection.
                        For i = 0 To OilsOperations.OilsOperations.Count - 1

                            OilsOperations.OilsOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            OilsOperations.OilsOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            If Not HourEnd = "" Then
                                ' WE APPEND HOUR ON OPERATIONDATE WHEN INSERTING ELEMENTS, SO APPLY IT FOR EXPORT DATA '
                                With (OilsOperations.OilsOperations.ElementAt(i).Value)
                                    .OperationDate = .OperationDate.Add(-.OperationDate.TimeOfDay)
                                    .OperationDate = .OperationDate.AddHours(HourEnd.Substring(0, 2))
                                    .OperationDate = .OperationDate.AddMinutes(HourEnd.Substring(3, 2))
                                End With
                            End If

                            If OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False Then

                                OilsOperations.OilsOperations.ElementAt(i).Value.UpdateDelete(False, "")
                                OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False
                                OilsOperations.OilsOperations.ElementAt(i).Value.IsDeleted = True
                            End If
                        Next
                        ' The oil deliveries repeat the same copy, hour-reset and soft-delete
                        ' steps.
                        For i = 0 To OilsDeliveries.OilsDeliveries.Count - 1
                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            If Not HourEnd = "" Then
                                ' WE APPEND HOUR ON OPERATIONDATE WHEN INSERTING ELEMENTS, SO APPLY IT FOR EXPORT DATA '
                                With (OilsDeliveries.OilsDeliveries.ElementAt(i).Value)
                                    .OperationDate = .OperationDate.Add(-.OperationDate.TimeOfDay)
                                    .OperationDate = .OperationDate.AddHours(HourEnd.Substring(0, 2))
                                    .OperationDate = .OperationDate.AddMinutes(HourEnd.Substring(3, 2))
                                End With
                            End If

                            If OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False Then
                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateDelete(False, "")
                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False
                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsDeleted = True
                            End If
                        Next

                        ' The oil surveys are the last of the fuel/oil collections; they are
                        ' handled the same way as the others.
                        For i = 0 To OilsSurveys.OilsSurveys.Count - 1
                            OilsSurveys.OilsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            OilsSurveys.OilsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber

                            If Not HourEnd = "" Then
                                ' WE APPEND HOUR ON OPERATIONDATE WHEN INSERTING ELEMENTS, SO APPLY IT FOR EXPORT DATA '
                                With (OilsSurveys.OilsSurveys.ElementAt(i).Value)
                                    .OperationDate = .OperationDate.Add(-.OperationDate.TimeOfDay)
                                    .OperationDate = .OperationDate.AddHours(HourEnd.Substring(0, 2))
                                    .OperationDate = .OperationDate.AddMinutes(HourEnd.Substring(3, 2))
                                End With
                            End If

                            If OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False Then
                                OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateDelete(False, "")
                                OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False
                                OilsSurveys.OilsSurveys.ElementAt(i).Value.IsDeleted = True
                            End If
                        Next

                        ' The cargo discharging operations also take the header's PortName as
                        ' their OperationPlace, which the fuel and oil collections do not.
                        For i = 0 To CargoDischargingOperation.CargosOperations.Count - 1
                            CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            CargoDischargingOperation.CargosOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = PortName

                            If Not HourEnd = "" Then
                                ' WE APPEND HOUR ON OPERATIONDATE WHEN INSERTING ELEMENTS, SO APPLY IT FOR EXPORT DATA '
                                With (CargoDischargingOperation.CargosOperations.ElementAt(i).Value)
                                    .OperationDate = .OperationDate.Add(-.OperationDate.TimeOfDay)
                                    .OperationDate = .OperationDate.AddHours(HourEnd.Substring(0, 2))
                                    .OperationDate = .OperationDate.AddMinutes(HourEnd.Substring(3, 2))
                                End With
                            End If

                            If CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False Then
                                CargoDischargingOperation.CargosOperations.ElementAt(i).Value.UpdateDelete(False, "")
                                CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                                CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsDeleted = True
                            End If
                        Next
                        ' The cargo loading operations are handled like discharging: voyage
                        ' numbers, PortName as OperationPlace, the hour reset, then a soft-delete
                        ' of stored items.
                        For i = 0 To CargoLoadingOperation.CargosOperations.Count - 1
                            CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            CargoLoadingOperation.CargosOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = PortName

                            If Not HourEnd = "" Then
                                ' WE APPEND HOUR ON OPERATIONDATE WHEN INSERTING ELEMENTS, SO APPLY IT FOR EXPORT DATA '
                                With (CargoLoadingOperation.CargosOperations.ElementAt(i).Value)
                                    .OperationDate = .OperationDate.Add(-.OperationDate.TimeOfDay)
                                    .OperationDate = .OperationDate.AddHours(HourEnd.Substring(0, 2))
                                    .OperationDate = .OperationDate.AddMinutes(HourEnd.Substring(3, 2))
                                End With
                            End If

                            If CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False Then
                                CargoLoadingOperation.CargosOperations.ElementAt(i).Value.UpdateDelete(False, "")
                                CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                                CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsDeleted = True
                            End If
                        Next

                        ' The stoppages use their own date field. Their place comes from PortName
                        ' and their date comes from DateEnd.
                        For i = 0 To Stoppages.DRStoppages.Count - 1
                            Stoppages.DRStoppages.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                            Stoppages.DRStoppages.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                            Stoppages.DRStoppages.ElementAt(i).Value.StoppagePlace = PortName
                            ' StoppageDate is first replaced by DateEnd, so the hour reset below
                            ' keeps DateEnd's day and takes HourEnd's time. When HourEnd is empty,
                            ' the time of day that DateEnd already carries is kept.
                            Stoppages.DRStoppages.ElementAt(i).Value.StoppageDate = DateEnd

                            If Not HourEnd = "" Then
                                ' WE APPEND HOUR ON OPERATIONDATE WHEN INSERTING ELEMENTS, SO APPLY IT FOR EXPORT DATA '
                                With (Stoppages.DRStoppages.ElementAt(i).Value)
                                    ' This is the same midnight-then-add step as for operation
                                    ' dates, applied to StoppageDate.
                                    .StoppageDate = .StoppageDate.Add(-.StoppageDate.TimeOfDay)
                                    .StoppageDate = .StoppageDate.AddHours(HourEnd.Substring(0, 2))
                                    .StoppageDate = .StoppageDate.AddMinutes(HourEnd.Substring(3, 2))
                                End With
                            End If

                            ' As with the other collections, only stoppages that are already
                            ' stored are soft-deleted in the database and then flagged IsDeleted.
                            If Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False Then
                                Stoppages.DRStoppages.ElementAt(i).Value.UpdateDelete(False, "")
                                Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False
                                Stoppages.DRStoppages.ElementAt(i).Value.IsDeleted = True
                            End If
                        Next

                    End If
                    ' The result reflects only the header UPDATE. How the children came out of
                    ' their own UpdateDelete calls is not part of the returned value.
                    Return n
                Else
                    ' The "not found" path closes both the reader and the connection and returns
                    ' -3 without logging anything.
                    SQLDRead.Close()
                    SQLConn.Close()
                    Return -3
                End If
            Catch ex As Exception
                ' Any exception is shown to the user in a message box and is not rethrown. The
                ' function then ends without a Return, so the caller gets 0. This includes
                ' failures that happen after the header UPDATE has already been committed.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Dispose in Finally also runs on the Return paths inside Try, so the connection
                ' is released whether the method returns or fails.
                SQLConn.Dispose()
            End Try
        Else
            Return -4
        End If

    End Function
#End Region

#Region "In Wizard Functions"


#End Region

#End Region

End Class
