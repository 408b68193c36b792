' Writes an in-memory report item back to the ERReportItems table in three ways: a full overwrite
' of its columns, a soft delete, and the reversal of that delete. Each method takes the same path.
' It refuses an empty connection string and opens its own SqlConnection. A SELECT confirms that a
' row carries _ItemStamp, then a parameterised UPDATE keyed on that stamp runs on the same
' connection, which is then closed. Finally the stamp and a one-letter change code go to
' clsExportLogger. All three read the shared fields _ConnectionString and _ItemStamp, so both
' should be set before calling, and the delete pair also writes _IsDeleted.
Imports System.Data.SqlClient
Partial Public Class cls_EngineeringReportReportItem
    Implements IDisposable



    ''' <summary>
    ''' Writes every field except IsDeleted over the existing row. It returns the rows affected, -2
    ''' when no row has this stamp, -4 when there is no connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' VB's string = operator treats Nothing the same as "", so a connection string that was
        ' never assigned also takes the -4 branch at the bottom instead of throwing here.
        If Not _ConnectionString = "" Then
            ' A new connection per call means the three methods never share an open connection.
            ' The constructor parses the connection string and sits before the Try, so a malformed
            ' string throws to the caller instead of reaching the message box.
            Dim sqlConnection1 As New SqlConnection(_ConnectionString)
            ' The existence check is a separate query, so a missing row gives -2 instead of an
            ' insert.
            Dim str = "SELECT ERR_ItemStamp FROM ERReportItems WHERE ERR_ItemStamp=@ERR_ItemStamp"
            ' The SELECT is only a presence test: the value it returns is never read, and only
            ' whether a first row exists decides between updating and returning -2.
            Dim cmd As New SqlCommand(str, sqlConnection1)
            ' AddWithValue infers the SQL type from the runtime type of _ItemStamp, so the WHERE
            ' comparison uses whatever type that field holds; the same inference applies to every
            ' parameter added below.
            cmd.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)

            Try
                ' Open sits inside the Try, so an unreachable server or rejected credentials end
                ' in the message box and a return of 0, not -4.
                sqlConnection1.Open()
                Dim reader As SqlDataReader = cmd.ExecuteReader()
                ' Read advances to the first result row and is False on an empty result, which is
                ' the only test made for the row's existence.
                If reader.Read Then
                    ' The reader is closed before cmd2 runs because a connection without MARS
                    ' allows only one open reader at a time.
                    reader.Close()
                    'edit entry
                    str = "UPDATE ERReportItems SET ERR_ItemStamp=@ERR_ItemStamp, " &
                    "ERR_IsCompleted=@ERR_IsCompleted, " &
                    "ERR_DRNumber=@ERR_DRNumber, " &
                    "ERR_OwnerVoyageNumber=@ERR_OwnerVoyageNumber, " &
                    "ERR_ChartererVoyageNumber=@ERR_ChartererVoyageNumber, " &
                    "ERR_HireStatus=@ERR_HireStatus, " &
                    "ERR_DRDate=@ERR_DRDate, " &
                    "ERR_DRTypes=@ERR_DRTypes, " &
                    "ERR_TotalHoursSea=@ERR_TotalHoursSea, " &
                    "ERR_TotalHoursSeaME=@ERR_TotalHoursSeaME, " &
                    "ERR_TotalHoursManouvering=@ERR_TotalHoursManouvering, " &
                    "ERR_TotalHoursManouveringME=@ERR_TotalHoursManouveringME, " &
                    "ERR_TotalHoursAnchor=@ERR_TotalHoursAnchor, " &
                    "ERR_TotalHoursAnchorME=@ERR_TotalHoursAnchorME, " &
                    "ERR_TotalHoursPort=@ERR_TotalHoursPort, " &
                    "ERR_TotalHoursPortME=@ERR_TotalHoursPortME, " &
                    "ERR_TotalDistanceSea=@ERR_TotalDistanceSea, " &
                    "ERR_TotalDistanceManouvering=@ERR_TotalDistanceManouvering, " &
                    "ERR_TotalDistanceAnchor=@ERR_TotalDistanceAnchor, " &
                    "ERR_TotalDistancePort=@ERR_TotalDistancePort, " &
                    "ERR_CPPTechnicalDistance=@ERR_CPPTechnicalDistance, " &
                    "ERR_CPPRevolutions=@ERR_CPPRevolutions, " &
                    "ERR_CPPFuelIndex=@ERR_CPPFuelIndex, " &
                    "ERR_CPPSlip=@ERR_CPPSlip, " &
                    "ERR_CPPRunHoursSea=@ERR_CPPRunHoursSea, " &
                    "ERR_ME1RunHours=@ERR_ME1RunHours, " &
                    "ERR_ME1Revolutions=@ERR_ME1Revolutions, " &
                    "ERR_ME1FuelIndex=@ERR_ME1FuelIndex, " &
                    "ERR_ME1Slip=@ERR_ME1Slip, " &
                    "ERR_ME2RunHours=@ERR_ME2RunHours, " &
                    "ERR_ME2Revolutions=@ERR_ME2Revolutions, " &
                    "ERR_ME2FuelIndex=@ERR_ME2FuelIndex, " &
                    "ERR_ME2Slip=@ERR_ME2Slip, " &
                    "ERR_ME3RunHours=@ERR_ME3RunHours, " &
                    "ERR_ME3Revolutions=@ERR_ME3Revolutions, " &
                    "ERR_ME3FuelIndex=@ERR_ME3FuelIndex, " &
                    "ERR_ME3Slip=@ERR_ME3Slip, " &
                    "ERR_ME4RunHours=@ERR_ME4RunHours, " &
                    "ERR_ME4Revolutions=@ERR_ME4Revolutions, " &
                    "ERR_ME4FuelIndex=@ERR_ME4FuelIndex, " &
                    "ERR_ME4Slip=@ERR_ME4Slip, " &
                    "ERR_SGRunHours=@ERR_SGRunHours, " &
                    "ERR_SGPowerConsumed=@ERR_SGPowerConsumed, " &
                    "ERR_AE1RunHours=@ERR_AE1RunHours, " &
                    "ERR_AE1PowerConsumed=@ERR_AE1PowerConsumed, " &
                    "ERR_AE2RunHours=@ERR_AE2RunHours, " &
                    "ERR_AE2PowerConsumed=@ERR_AE2PowerConsumed, " &
                    "ERR_AE3RunHours=@ERR_AE3RunHours, " &
                    "ERR_AE3PowerConsumed=@ERR_AE3PowerConsumed, " &
                    "ERR_AE4RunHours=@ERR_AE4RunHours, " &
                    "ERR_AE4PowerConsumed=@ERR_AE4PowerConsumed, " &
                    "ERR_WeatherWind=@ERR_WeatherWind, " &
                    "ERR_WeatherWindForce=@ERR_WeatherWindForce, " &
                    "ERR_WeatherHullDirection=@ERR_WeatherHullDirection, " &
                    "ERR_WeatherSeaState=@ERR_WeatherSeaState, " &
                    "ERR_WeatherFactor=@ERR_WeatherFactor"
                    ' The SET order here differs from the order the parameters are added below.
                    ' SqlClient binds by name, so order does not matter, but every @name here
                    ' needs a matching AddWithValue or the command fails.
                    str &= ", ERR_HSFO180=@ERR_HSFO180, " &
                        "ERR_HSFO380=@ERR_HSFO380, " &
                        "ERR_LSFO180=@ERR_LSFO180, " &
                        "ERR_LSFO380=@ERR_LSFO380, " &
                        "ERR_MDO=@ERR_MDO, " &
                        "ERR_MDOCB=@ERR_MDOCB, " &
                        "ERR_MGO=@ERR_MGO, " &
                        "ERR_LS080=@ERR_LS080, " &
                        "ERR_LS700=@ERR_LS700, " &
                        "ERR_LS05080=@ERR_LS05080, " &
                        "ERR_LS05700=@ERR_LS05700, " &
                        "ERR_OLENGCYL=@ERR_OLENGCYL, " &
                        "ERR_OLENGCYLLSFO=@ERR_OLENGCYLLSFO, " &
                        "ERR_OLENGSYS=@ERR_OLENGSYS, " &
                        "ERR_OLENGSYSAUX=@ERR_OLENGSYSAUX, " &
                        "ERR_OLOTHERS=@ERR_OLOTHERS, " &
                        "ERR_OLGEARML100=@ERR_OLGEARML100, " &
                        "ERR_OLGEARML150=@ERR_OLGEARML150, " &
                        "ERR_OLGEARML220=@ERR_OLGEARML220, " &
                        "ERR_OLGEARML320=@ERR_OLGEARML320, " &
                        "ERR_OLGEARML460=@ERR_OLGEARML460, " &
                        "ERR_OLGEARSC220=@ERR_OLGEARSC220, " &
                        "ERR_OLGEARSC320=@ERR_OLGEARSC320, " &
                        "ERR_OLSTTUBBIO220=@ERR_OLSTTUBBIO220, " &
                        "ERR_OLTURBML1=@ERR_OLTURBML1, " &
                        "ERR_OLTURBML2=@ERR_OLTURBML2, " &
                        "ERR_OLTURBSC1=@ERR_OLTURBSC1, " &
                        "ERR_OLHYDRML015=@ERR_OLHYDRML015, " &
                        "ERR_OLHYDRML032=@ERR_OLHYDRML032, " &
                        "ERR_OLHYDRML046=@ERR_OLHYDRML046, " &
                        "ERR_OLHYDRML068=@ERR_OLHYDRML068, " &
                        "ERR_OLHYDRML100=@ERR_OLHYDRML100, " &
                        "ERR_OLCOMPML1=@ERR_OLCOMPML1, " &
                        "ERR_OLCOMPML2=@ERR_OLCOMPML2, " &
                        "ERR_OLCOMPSC1=@ERR_OLCOMPSC1, " &
                        "ERR_OLCOMPSC2=@ERR_OLCOMPSC2, " &
                        "ERR_OLREFRML1=@ERR_OLREFRML1, " &
                        "ERR_OLREFRML2=@ERR_OLREFRML2, " &
                        "ERR_OLREFRSC1=@ERR_OLREFRSC1, " &
                        "ERR_OLREFRSC2=@ERR_OLREFRSC2, " &
                        "ERR_OLTHERMA=@ERR_OLTHERMA, " &
                        "ERR_OLGREASE1=@ERR_OLGREASE1, " &
                        "ERR_OLGREASE2=@ERR_OLGREASE2, " &
                        "ERR_OLGREASE3=@ERR_OLGREASE3, " &
                        "ERR_OLSTTUBBIO100=@ERR_OLSTTUBBIO100, " &
                        "ERR_OLSTTUBBIO068=@ERR_OLSTTUBBIO068, " &
                        "ERR_OLGEARML068=@ERR_OLGEARML068, " &
                        "ERR_OLBOWTHBIO046=@ERR_OLBOWTHBIO046, " &
                        "ERR_OLGEARML680=@ERR_OLGEARML680, " &
                        "ERR_OLGEARML1000=@ERR_OLGEARML1000" &
                      " WHERE ERR_ItemStamp=@ERR_ItemStamp"

                    ' cmd2 reuses the connection still open from the SELECT. No transaction wraps
                    ' the two statements, so each runs and commits on its own.
                    Dim cmd2 As New SqlCommand(str, sqlConnection1)
                    ' The stamp appears in both SET and WHERE with the same value, so the key
                    ' column is rewritten to itself and never changes; this method cannot move an
                    ' item to a new stamp.
                    cmd2.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)
                    ' A Boolean is inferred as bit, so _IsCompleted arrives as 1 or 0.
                    cmd2.Parameters.AddWithValue("@ERR_IsCompleted", _IsCompleted)
                    ' A string field that is Nothing gives a parameter with a null Value.
                    ' SqlClient treats that as not supplied and throws, whereas an empty string is
                    ' sent as ''.
                    cmd2.Parameters.AddWithValue("@ERR_DRNumber", _DRNumber)
                    cmd2.Parameters.AddWithValue("@ERR_OwnerVoyageNumber", _OwnerVoyageNumber)
                    cmd2.Parameters.AddWithValue("@ERR_ChartererVoyageNumber", _ChartererVoyageNumber)
                    cmd2.Parameters.AddWithValue("@ERR_HireStatus", _HireStatus)
                    ' An unset _DRDate is DateTime.MinValue, which is below the range of
                    ' SqlDbType.DateTime, so the update throws.
                    cmd2.Parameters.AddWithValue("@ERR_DRDate", _DRDate)
                    cmd2.Parameters.AddWithValue("@ERR_DRTypes", _DRTypes)
                    ' Each numeric field is sent with the SQL type matching its .NET type, for
                    ' example Double as float and Decimal as decimal, so changing a field's
                    ' declared type changes what reaches the column.
                    cmd2.Parameters.AddWithValue("@ERR_TotalHoursSea", _TotalHoursSea)
                    cmd2.Parameters.AddWithValue("@ERR_TotalHoursSeaME", _TotalHoursSeaME)
                    cmd2.Parameters.AddWithValue("@ERR_TotalHoursManouvering", _TotalHoursManouvering)
                    cmd2.Parameters.AddWithValue("@ERR_TotalHoursManouveringME", _TotalHoursManouveringME)
                    cmd2.Parameters.AddWithValue("@ERR_TotalHoursAnchor", _TotalHoursAnchor)
                    cmd2.Parameters.AddWithValue("@ERR_TotalHoursAnchorME", _TotalHoursAnchorME)
                    cmd2.Parameters.AddWithValue("@ERR_TotalHoursPort", _TotalHoursPort)
                    cmd2.Parameters.AddWithValue("@ERR_TotalHoursPortME", _TotalHoursPortME)
                    cmd2.Parameters.AddWithValue("@ERR_TotalDistanceSea", _TotalDistanceSea)
                    cmd2.Parameters.AddWithValue("@ERR_TotalDistanceManouvering", _TotalDistanceManouvering)
                    cmd2.Parameters.AddWithValue("@ERR_TotalDistanceAnchor", _TotalDistanceAnchor)
                    cmd2.Parameters.AddWithValue("@ERR_TotalDistancePort", _TotalDistancePort)
                    cmd2.Parameters.AddWithValue("@ERR_CPPTechnicalDistance", _CPPTechnicalDistance)
                    cmd2.Parameters.AddWithValue("@ERR_CPPRevolutions", _CPPRevolutions)
                    cmd2.Parameters.AddWithValue("@ERR_CPPFuelIndex", _CPPFuelIndex)
                    cmd2.Parameters.AddWithValue("@ERR_CPPSlip", _CPPSlip)
                    cmd2.Parameters.AddWithValue("@ERR_CPPRunHoursSea", _CPPRunHoursSea)
                    ' The four ME blocks repeat the same four measurements per engine number;
                    ' another engine would need its columns in the SET text and matching
                    ' parameters here.
                    cmd2.Parameters.AddWithValue("@ERR_ME1RunHours", _ME1RunHours)
                    cmd2.Parameters.AddWithValue("@ERR_ME1Revolutions", _ME1Revolutions)
                    cmd2.Parameters.AddWithValue("@ERR_ME1FuelIndex", _ME1FuelIndex)
                    cmd2.Parameters.AddWithValue("@ERR_ME1Slip", _ME1Slip)
                    cmd2.Parameters.AddWithValue("@ERR_ME2RunHours", _ME2RunHours)
                    cmd2.Parameters.AddWithValue("@ERR_ME2Revolutions", _ME2Revolutions)
                    cmd2.Parameters.AddWithValue("@ERR_ME2FuelIndex", _ME2FuelIndex)
                    cmd2.Parameters.AddWithValue("@ERR_ME2Slip", _ME2Slip)
                    cmd2.Parameters.AddWithValue("@ERR_ME3RunHours", _ME3RunHours)
                    cmd2.Parameters.AddWithValue("@ERR_ME3Revolutions", _ME3Revolutions)
                    cmd2.Parameters.AddWithValue("@ERR_ME3FuelIndex", _ME3FuelIndex)
                    cmd2.Parameters.AddWithValue("@ERR_ME3Slip", _ME3Slip)
                    cmd2.Parameters.AddWithValue("@ERR_ME4RunHours", _ME4RunHours)
                    cmd2.Parameters.AddWithValue("@ERR_ME4Revolutions", _ME4Revolutions)
                    cmd2.Parameters.AddWithValue("@ERR_ME4FuelIndex", _ME4FuelIndex)
                    cmd2.Parameters.AddWithValue("@ERR_ME4Slip", _ME4Slip)
                    cmd2.Parameters.AddWithValue("@ERR_SGRunHours", _SGRunHours)
                    cmd2.Parameters.AddWithValue("@ERR_SGPowerConsumed", _SGPowerConsumed)
                    ' The auxiliary entries pair run hours with power consumed, one pair per
                    ' numbered unit, in the same shape as the SG pair just above.
                    cmd2.Parameters.AddWithValue("@ERR_AE1RunHours", _AE1RunHours)
                    cmd2.Parameters.AddWithValue("@ERR_AE1PowerConsumed", _AE1PowerConsumed)
                    cmd2.Parameters.AddWithValue("@ERR_AE2RunHours", _AE2RunHours)
                    cmd2.Parameters.AddWithValue("@ERR_AE2PowerConsumed", _AE2PowerConsumed)
                    cmd2.Parameters.AddWithValue("@ERR_AE3RunHours", _AE3RunHours)
                    cmd2.Parameters.AddWithValue("@ERR_AE3PowerConsumed", _AE3PowerConsumed)
                    cmd2.Parameters.AddWithValue("@ERR_AE4RunHours", _AE4RunHours)
                    cmd2.Parameters.AddWithValue("@ERR_AE4PowerConsumed", _AE4PowerConsumed)
                    ' The five weather values close the first SET block; the parameters after them
                    ' belong to the block appended with str &=.
                    cmd2.Parameters.AddWithValue("@ERR_WeatherWind", _WeatherWind)
                    cmd2.Parameters.AddWithValue("@ERR_WeatherWindForce", _WeatherWindForce)
                    cmd2.Parameters.AddWithValue("@ERR_WeatherHullDirection", _WeatherHullDirection)
                    cmd2.Parameters.AddWithValue("@ERR_WeatherSeaState", _WeatherSeaState)
                    cmd2.Parameters.AddWithValue("@ERR_WeatherFactor", _WeatherFactor)
                    ' From here the parameters match the second SET block, whose leading comma
                    ' joins it to the first; without that comma the UPDATE text would not parse.
                    cmd2.Parameters.AddWithValue("@ERR_HSFO180", _HSFO180)
                    cmd2.Parameters.AddWithValue("@ERR_HSFO380", _HSFO380)
                    cmd2.Parameters.AddWithValue("@ERR_LSFO180", _LSFO180)
                    cmd2.Parameters.AddWithValue("@ERR_LSFO380", _LSFO380)
                    cmd2.Parameters.AddWithValue("@ERR_MDO", _MDO)
                    cmd2.Parameters.AddWithValue("@ERR_MDOCB", _MDOCB)
                    cmd2.Parameters.AddWithValue("@ERR_MGO", _MGO)
                    cmd2.Parameters.AddWithValue("@ERR_LS080", _LS080)
                    cmd2.Parameters.AddWithValue("@ERR_LS700", _LS700)
                    cmd2.Parameters.AddWithValue("@ERR_LS05080", _LS05080)
                    cmd2.Parameters.AddWithValue("@ERR_LS05700", _LS05700)
                    cmd2.Parameters.AddWithValue("@ERR_OLENGCYL", _OLENGCYL)
                    cmd2.Parameters.AddWithValue("@ERR_OLENGCYLLSFO", _OLENGCYLLSFO)
                    cmd2.Parameters.AddWithValue("@ERR_OLENGSYS", _OLENGSYS)
                    cmd2.Parameters.AddWithValue("@ERR_OLENGSYSAUX", _OLENGSYSAUX)
                    cmd2.Parameters.AddWithValue("@ERR_OLOTHERS", _OLOTHERS)
                    ' As an example of the differing order, OLGEARML068, OLGEARML680 and
                    ' OLGEARML1000 sit among the gear entries here but at the end of the SET text;
                    ' each still reaches its own column because the names match.
                    cmd2.Parameters.AddWithValue("@ERR_OLGEARML068", _OLGEARML068)
                    cmd2.Parameters.AddWithValue("@ERR_OLGEARML100", _OLGEARML100)
                    cmd2.Parameters.AddWithValue("@ERR_OLGEARML150", _OLGEARML150)
                    cmd2.Parameters.AddWithValue("@ERR_OLGEARML220", _OLGEARML220)
                    cmd2.Parameters.AddWithValue("@ERR_OLGEARML320", _OLGEARML320)
                    cmd2.Parameters.AddWithValue("@ERR_OLGEARML460", _OLGEARML460)
                    cmd2.Parameters.AddWithValue("@ERR_OLGEARML680", _OLGEARML680)
                    cmd2.Parameters.AddWithValue("@ERR_OLGEARML1000", _OLGEARML1000)
                    cmd2.Parameters.AddWithValue("@ERR_OLGEARSC220", _OLGEARSC220)
                    cmd2.Parameters.AddWithValue("@ERR_OLGEARSC320", _OLGEARSC320)
                    cmd2.Parameters.AddWithValue("@ERR_OLSTTUBBIO220", _OLSTTUBBIO220)
                    cmd2.Parameters.AddWithValue("@ERR_OLSTTUBBIO100", _OLSTTUBBIO100)
                    cmd2.Parameters.AddWithValue("@ERR_OLSTTUBBIO068", _OLSTTUBBIO068)
                    cmd2.Parameters.AddWithValue("@ERR_OLBOWTHBIO046", _OLBOWTHBIO046)
                    cmd2.Parameters.AddWithValue("@ERR_OLTURBML1", _OLTURBML1)
                    cmd2.Parameters.AddWithValue("@ERR_OLTURBML2", _OLTURBML2)
                    cmd2.Parameters.AddWithValue("@ERR_OLTURBSC1", _OLTURBSC1)
                    cmd2.Parameters.AddWithValue("@ERR_OLHYDRML015", _OLHYDRML015)
                    cmd2.Parameters.AddWithValue("@ERR_OLHYDRML032", _OLHYDRML032)
                    cmd2.Parameters.AddWithValue("@ERR_OLHYDRML046", _OLHYDRML046)
                    cmd2.Parameters.AddWithValue("@ERR_OLHYDRML068", _OLHYDRML068)
                    cmd2.Parameters.AddWithValue("@ERR_OLHYDRML100", _OLHYDRML100)
                    cmd2.Parameters.AddWithValue("@ERR_OLCOMPML1", _OLCOMPML1)
                    cmd2.Parameters.AddWithValue("@ERR_OLCOMPML2", _OLCOMPML2)
                    cmd2.Parameters.AddWithValue("@ERR_OLCOMPSC1", _OLCOMPSC1)
                    cmd2.Parameters.AddWithValue("@ERR_OLCOMPSC2", _OLCOMPSC2)
                    cmd2.Parameters.AddWithValue("@ERR_OLREFRML1", _OLREFRML1)
                    cmd2.Parameters.AddWithValue("@ERR_OLREFRML2", _OLREFRML2)
                    cmd2.Parameters.AddWithValue("@ERR_OLREFRSC1", _OLREFRSC1)
                    cmd2.Parameters.AddWithValue("@ERR_OLREFRSC2", _OLREFRSC2)
                    cmd2.Parameters.AddWithValue("@ERR_OLTHERMA", _OLTHERMA)
                    cmd2.Parameters.AddWithValue("@ERR_OLGREASE1", _OLGREASE1)
                    cmd2.Parameters.AddWithValue("@ERR_OLGREASE2", _OLGREASE2)
                    cmd2.Parameters.AddWithValue("@ERR_OLGREASE3", _OLGREASE3)

                    ' ret is the number of rows matched by ERR_ItemStamp. If several rows share
                    ' the stamp, all are overwritten and counted.
                    Dim ret = cmd2.ExecuteNonQuery
                    ' The connection is closed before logging. The logger is handed only the
                    ' connection string, not this connection object.
                    sqlConnection1.Close()
                    ' When IsFromExport is True, an edit writes no log entry. Delete and undelete
                    ' always log and pass the flag on to the logger instead.
                    If IsFromExport = False Then
                        ' The change code E separates this entry from the D and U codes used by
                        ' UpdateDelete and UpdateUnDelete; SyncFileName is forwarded unchanged
                        ' from the caller.
                        Dim eLog As New clsExportLogger("_clsExERReportItem", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                        ' IsFromExport is always False inside this branch, so UpdateNewEntry here
                        ' always receives False. If the logger throws, the row is already updated,
                        ' but control goes to the Catch and the caller gets 0.
                        eLog.UpdateNewEntry(IsFromExport)
                    End If
                    ' With a single matching row ret is 1. If the row vanished between the SELECT
                    ' and the UPDATE, ret is 0, the same value the Catch path produces.
                    Return ret
                Else
                    ' The reader is closed before the connection, so nothing stays open on the
                    ' not-found path.
                    reader.Close()
                    sqlConnection1.Close()
                    ' -2 is specific to an edit on a missing row. The delete pair report the same
                    ' situation as -3, so callers must check the code per method.
                    Return -2
                End If
            Catch ex As Exception
                ' After the message box there is no Return, so the caller receives 0, the default
                ' Integer. Any failure from connecting through logging lands here.
                sqlConnection1.Close()
                ' Show is modal, so the method does not return until the user dismisses the box,
                ' and a UI must be available to display it.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        Else
            ' No SQL is attempted and no message is shown on this path.
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft delete that sets ERR_IsDeleted to True and leaves the row in place. It returns the rows
    ''' affected, -3 when no row has this stamp, -4 when there is no connection string, and 0 after
    ''' an exception.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' Same guard as UpdateEdit: an empty connection string returns -4 without touching the
        ' database.
        If Not _ConnectionString = "" Then
            Dim sqlConnection1 As New SqlConnection(_ConnectionString)
            Dim str = "SELECT ERR_ItemStamp FROM ERReportItems WHERE ERR_ItemStamp=@ERR_ItemStamp"
            Dim cmd As New SqlCommand(str, sqlConnection1)
            ' Only the stamp is bound for the lookup; none of the data fields are read by the
            ' delete.
            cmd.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)

            Try
                sqlConnection1.Open()
                Dim reader As SqlDataReader = cmd.ExecuteReader()
                ' An item already marked deleted still passes this check, because the SELECT does
                ' not filter on ERR_IsDeleted. The update then writes True again and a second D
                ' entry is logged.
                If reader.Read Then
                    reader.Close()
                    'edit entry
                    str = "UPDATE ERReportItems SET ERR_IsDeleted=@ERR_IsDeleted WHERE ERR_ItemStamp=@ERR_ItemStamp"

                    Dim cmd2 As New SqlCommand(str, sqlConnection1)
                    ' The field is set before the update runs, so the object holds True even if
                    ' ExecuteNonQuery throws.
                    _IsDeleted = True
                    cmd2.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)
                    ' The value is read from the field set just above, so this parameter is always
                    ' True, sent as bit 1.
                    cmd2.Parameters.AddWithValue("@ERR_IsDeleted", _IsDeleted)


                    ' Only ERR_IsDeleted is written and every other column keeps its stored value,
                    ' the reverse of UpdateEdit, which writes everything except this column. For
                    ' one matching row ret is 1.
                    Dim ret = cmd2.ExecuteNonQuery
                    sqlConnection1.Close()
                    ' Unlike UpdateEdit, this logs even when IsFromExport is True and leaves that
                    ' decision to UpdateNewEntry. The logger is created only after a successful
                    ' update.
                    Dim eLog As New clsExportLogger("_clsExERReportItem", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ' A failure inside the logger is caught below, so the caller sees 0 although
                    ' the row has already been marked deleted.
                    eLog.UpdateNewEntry(IsFromExport)

                    ' Because ret is returned only after logging, a positive result means both the
                    ' update and the log call finished without throwing.
                    Return ret
                Else
                    reader.Close()
                    sqlConnection1.Close()
                    ' Here -3, not -2, marks the missing row.
                    Return -3
                End If
            Catch ex As Exception
                ' No Return follows, so the caller gets 0, and the logger is never reached when
                ' the update failed.
                sqlConnection1.Close()
                ' As in UpdateEdit, only ex.Message is shown, without the exception type or stack
                ' trace.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Mirror of UpdateDelete that sets ERR_IsDeleted back to False. It uses the same return codes,
    ''' including -3 for a missing row.
    ''' </summary>
    Public Function UpdateUnDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' The flow matches UpdateDelete step for step; only the value written to _IsDeleted and
        ' the change code differ.
        If Not _ConnectionString = "" Then
            Dim sqlConnection1 As New SqlConnection(_ConnectionString)
            Dim str = "SELECT ERR_ItemStamp FROM ERReportItems WHERE ERR_ItemStamp=@ERR_ItemStamp"
            Dim cmd As New SqlCommand(str, sqlConnection1)
            cmd.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)

            Try
                sqlConnection1.Open()
                Dim reader As SqlDataReader = cmd.ExecuteReader()
                ' A row that is not deleted still passes and is rewritten to False, and a U entry
                ' is logged even though nothing changed.
                If reader.Read Then
                    reader.Close()
                    'edit entry
                    str = "UPDATE ERReportItems SET ERR_IsDeleted=@ERR_IsDeleted WHERE ERR_ItemStamp=@ERR_ItemStamp"

                    Dim cmd2 As New SqlCommand(str, sqlConnection1)
                    ' The field is set before the update runs, so the object holds False even if
                    ' the update throws.
                    _IsDeleted = False
                    cmd2.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)
                    ' This parameter is always False, sent as bit 0, taken from the field set just
                    ' above.
                    cmd2.Parameters.AddWithValue("@ERR_IsDeleted", _IsDeleted)


                    ' ret counts matched rows, not rows whose value changed, so undeleting an
                    ' active item still returns 1.
                    Dim ret = cmd2.ExecuteNonQuery
                    sqlConnection1.Close()
                    ' Logs with its own change code, always, with IsFromExport passed through as
                    ' in UpdateDelete.
                    Dim eLog As New clsExportLogger("_clsExERReportItem", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ' If UpdateNewEntry throws, the row is already restored, but the caller
                    ' receives 0 from the Catch.
                    eLog.UpdateNewEntry(IsFromExport)

                    Return ret
                Else
                    reader.Close()
                    sqlConnection1.Close()
                    ' This is the same -3 as UpdateDelete, so a caller handling both can share one
                    ' branch for a missing row.
                    Return -3
                End If
            Catch ex As Exception
                ' No Return follows, so the caller gets 0, and no log entry is written.
                sqlConnection1.Close()
                ' The box blocks until dismissed, and the method then returns 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        Else
            ' As in the other two methods, -4 comes back with no database access.
            Return -4
        End If
    End Function
End Class
