' Saves one engineering report item as a new row in ERReportItems, but only when no row with the
' same item stamp exists yet. UpdateNew first looks the stamp up, then builds a positional INSERT
' from every field of the item, and finally records the new row through clsExportLogger. The
' lookup, the insert and the close steps all share one SqlConnection. The lookup's reader must be
' closed before the insert uses that connection. The integer result is a status code that tells
' the caller which of these paths ran.
Imports System
Imports System.Data
Imports System.Math
Imports Microsoft.VisualBasic
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports DevExpress
Imports DevExpress.XtraEditors

Partial Public Class cls_EngineeringReportReportItem
    Implements IDisposable

    ''' <summary>
    ''' Inserts the item only if its stamp is new, and reports the outcome as a number instead of
    ''' throwing. It returns the ExecuteNonQuery count on success, -1 when the stamp already exists
    ''' and -4 when no connection string is set. It returns 0 when an exception is caught, because
    ''' that path shows a message and reaches End Function without a Return, which leaves the
    ''' Integer default. IsFromExport and SyncFileName play no part in the insert; they are only
    ''' passed on to the export logger.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        ' An empty connection string skips every query and opens no connection, which leads to the
        ' -4 result at the end of the method.
        If _ConnectionString <> "" Then
            Dim Query As String
            Dim MyConnString As String = _ConnectionString
            ' One connection serves both the lookup and the insert. Each exit path closes it
            ' explicitly rather than through a Using block, so any new exit path must close it as
            ' well.
            Dim SqlConnectionOpenZALVINIA As New SqlConnection(MyConnString)

            ' The lookup only needs to know whether any row carries this stamp, so it selects the
            ' key column alone. The stamp is passed as a parameter, not joined into the query
            ' text.
            Query = "SELECT ERR_ItemStamp FROM ERReportItems WHERE ERR_ItemStamp=@ERR_ItemStamp"
            Dim CommandCheckItem As New SqlCommand(Query, SqlConnectionOpenZALVINIA)
            CommandCheckItem.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)
            Try
                ' The connection is opened inside the Try, so a failure to connect also ends in
                ' the Catch and yields 0.
                SqlConnectionOpenZALVINIA.Open()
                Dim ReaderCheckItem As SqlDataReader
                ReaderCheckItem = CommandCheckItem.ExecuteReader()

                ' Read returns False when the lookup found no row, and only that case goes on to
                ' insert. A stamp that is already stored goes to the Else branch.
                If ReaderCheckItem.Read = False Then
                    ' The reader must be closed before the insert runs. An open SqlDataReader
                    ' keeps its connection busy, so a second command on the same connection would
                    ' throw unless multiple active result sets are enabled.
                    ReaderCheckItem.Close()
                    ' The INSERT names no columns, so the server matches the placeholders to the
                    ' table's columns by position. Their order here must follow the column order
                    ' of ERReportItems exactly, and any column added to or reordered in the table
                    ' needs the same change in this list.
                    Query = "INSERT INTO ERReportItems VALUES (@ERR_ItemStamp, @ERR_IsDeleted, @ERR_IsCompleted, @ERR_DRNumber, @ERR_OwnerVoyageNumber, @ERR_ChartererVoyageNumber, @ERR_HireStatus, @ERR_DRDate, @ERR_DRTypes, @ERR_TotalHoursSea, @ERR_TotalHoursSeaME, @ERR_TotalHoursManouvering, @ERR_TotalHoursManouveringME, @ERR_TotalHoursAnchor, @ERR_TotalHoursAnchorME, @ERR_TotalHoursPort, @ERR_TotalHoursPortME, @ERR_TotalDistanceSea, @ERR_TotalDistanceManouvering, @ERR_TotalDistanceAnchor, @ERR_TotalDistancePort, @ERR_CPPTechnicalDistance, @ERR_CPPRevolutions, @ERR_CPPFuelIndex, @ERR_CPPSlip, @ERR_CPPRunHoursSea, @ERR_ME1RunHours, @ERR_ME1Revolutions, @ERR_ME1FuelIndex, @ERR_ME1Slip, @ERR_ME2RunHours, @ERR_ME2Revolutions, @ERR_ME2FuelIndex, @ERR_ME2Slip, @ERR_ME3RunHours, @ERR_ME3Revolutions, @ERR_ME3FuelIndex, @ERR_ME3Slip, @ERR_ME4RunHours, @ERR_ME4Revolutions, @ERR_ME4FuelIndex, @ERR_ME4Slip, @ERR_SGRunHours, @ERR_SGPowerConsumed, @ERR_AE1RunHours, @ERR_AE1PowerConsumed, @ERR_AE2RunHours, @ERR_AE2PowerConsumed, @ERR_AE3RunHours, @ERR_AE3PowerConsumed, @ERR_AE4RunHours, @ERR_AE4PowerConsumed, @ERR_WeatherWind, @ERR_WeatherWindForce, @ERR_WeatherHullDirection, @ERR_WeatherSeaState, @ERR_WeatherFactor"

                    ' This second part continues the values list with the fuel and lubricant
                    ' quantities and closes it. LS700, LS05080 and LS05700 sit at the very end, so
                    ' they fill the last three columns of the table.
                    Query = Query & ", @ERR_HSFO180, @ERR_HSFO380, @ERR_LSFO180, @ERR_LSFO380, @ERR_MDO, @ERR_MDOCB, @ERR_MGO, @ERR_LS080, @ERR_OLENGCYL, @ERR_OLENGCYLLSFO, @ERR_OLENGSYS, @ERR_OLENGSYSAUX, @ERR_OLOTHERS, @ERR_OLGEARML100, @ERR_OLGEARML150, @ERR_OLGEARML220, @ERR_OLGEARML320, @ERR_OLGEARML460, @ERR_OLGEARSC220, @ERR_OLGEARSC320, @ERR_OLSTTUBBIO220, @ERR_OLTURBML1, @ERR_OLTURBML2, @ERR_OLTURBSC1, @ERR_OLHYDRML015, @ERR_OLHYDRML032, @ERR_OLHYDRML046, @ERR_OLHYDRML068, @ERR_OLHYDRML100, @ERR_OLCOMPML1, @ERR_OLCOMPML2, @ERR_OLCOMPSC1, @ERR_OLCOMPSC2, @ERR_OLREFRML1, @ERR_OLREFRML2, @ERR_OLREFRSC1, @ERR_OLREFRSC2, @ERR_OLTHERMA, @ERR_OLGREASE1, @ERR_OLGREASE2, @ERR_OLGREASE3, @ERR_OLSTTUBBIO100, @ERR_OLSTTUBBIO068, @ERR_OLGEARML068, @ERR_OLBOWTHBIO046, @ERR_OLGEARML680, @ERR_OLGEARML1000, @ERR_LS700, @ERR_LS05080, @ERR_LS05700)"
                    Dim Command As New SqlCommand(Query, SqlConnectionOpenZALVINIA)
                    ' Each placeholder gets a parameter of the same name, and SQL Server binds
                    ' them by name. The order of these AddWithValue calls therefore does not need
                    ' to match the VALUES list, but every placeholder must have a parameter or the
                    ' command fails.
                    Command.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)
                    Command.Parameters.AddWithValue("@ERR_IsDeleted", _IsDeleted)
                    Command.Parameters.AddWithValue("@ERR_IsCompleted", _IsCompleted)
                    Command.Parameters.AddWithValue("@ERR_DRNumber", _DRNumber)
                    Command.Parameters.AddWithValue("@ERR_OwnerVoyageNumber", _OwnerVoyageNumber)
                    Command.Parameters.AddWithValue("@ERR_ChartererVoyageNumber", _ChartererVoyageNumber)
                    Command.Parameters.AddWithValue("@ERR_HireStatus", _HireStatus)
                    Command.Parameters.AddWithValue("@ERR_DRDate", _DRDate)
                    Command.Parameters.AddWithValue("@ERR_DRTypes", _DRTypes)
                    Command.Parameters.AddWithValue("@ERR_TotalHoursSea", _TotalHoursSea)
                    Command.Parameters.AddWithValue("@ERR_TotalHoursSeaME", _TotalHoursSeaME)
                    Command.Parameters.AddWithValue("@ERR_TotalHoursManouvering", _TotalHoursManouvering)
                    Command.Parameters.AddWithValue("@ERR_TotalHoursManouveringME", _TotalHoursManouveringME)
                    Command.Parameters.AddWithValue("@ERR_TotalHoursAnchor", _TotalHoursAnchor)
                    Command.Parameters.AddWithValue("@ERR_TotalHoursAnchorME", _TotalHoursAnchorME)
                    Command.Parameters.AddWithValue("@ERR_TotalHoursPort", _TotalHoursPort)
                    Command.Parameters.AddWithValue("@ERR_TotalHoursPortME", _TotalHoursPortME)
                    Command.Parameters.AddWithValue("@ERR_TotalDistanceSea", _TotalDistanceSea)
                    Command.Parameters.AddWithValue("@ERR_TotalDistanceManouvering", _TotalDistanceManouvering)
                    Command.Parameters.AddWithValue("@ERR_TotalDistanceAnchor", _TotalDistanceAnchor)
                    Command.Parameters.AddWithValue("@ERR_TotalDistancePort", _TotalDistancePort)
                    Command.Parameters.AddWithValue("@ERR_CPPTechnicalDistance", _CPPTechnicalDistance)
                    Command.Parameters.AddWithValue("@ERR_CPPRevolutions", _CPPRevolutions)
                    Command.Parameters.AddWithValue("@ERR_CPPFuelIndex", _CPPFuelIndex)
                    Command.Parameters.AddWithValue("@ERR_CPPSlip", _CPPSlip)
                    Command.Parameters.AddWithValue("@ERR_CPPRunHoursSea", _CPPRunHoursSea)
                    Command.Parameters.AddWithValue("@ERR_ME1RunHours", _ME1RunHours)
                    Command.Parameters.AddWithValue("@ERR_ME1Revolutions", _ME1Revolutions)
                    Command.Parameters.AddWithValue("@ERR_ME1FuelIndex", _ME1FuelIndex)
                    Command.Parameters.AddWithValue("@ERR_ME1Slip", _ME1Slip)
                    Command.Parameters.AddWithValue("@ERR_ME2RunHours", _ME2RunHours)
                    Command.Parameters.AddWithValue("@ERR_ME2Revolutions", _ME2Revolutions)
                    Command.Parameters.AddWithValue("@ERR_ME2FuelIndex", _ME2FuelIndex)
                    Command.Parameters.AddWithValue("@ERR_ME2Slip", _ME2Slip)
                    Command.Parameters.AddWithValue("@ERR_ME3RunHours", _ME3RunHours)
                    Command.Parameters.AddWithValue("@ERR_ME3Revolutions", _ME3Revolutions)
                    Command.Parameters.AddWithValue("@ERR_ME3FuelIndex", _ME3FuelIndex)
                    Command.Parameters.AddWithValue("@ERR_ME3Slip", _ME3Slip)
                    Command.Parameters.AddWithValue("@ERR_ME4RunHours", _ME4RunHours)
                    Command.Parameters.AddWithValue("@ERR_ME4Revolutions", _ME4Revolutions)
                    Command.Parameters.AddWithValue("@ERR_ME4FuelIndex", _ME4FuelIndex)
                    Command.Parameters.AddWithValue("@ERR_ME4Slip", _ME4Slip)
                    Command.Parameters.AddWithValue("@ERR_SGRunHours", _SGRunHours)
                    Command.Parameters.AddWithValue("@ERR_SGPowerConsumed", _SGPowerConsumed)
                    Command.Parameters.AddWithValue("@ERR_AE1RunHours", _AE1RunHours)
                    Command.Parameters.AddWithValue("@ERR_AE1PowerConsumed", _AE1PowerConsumed)
                    Command.Parameters.AddWithValue("@ERR_AE2RunHours", _AE2RunHours)
                    Command.Parameters.AddWithValue("@ERR_AE2PowerConsumed", _AE2PowerConsumed)
                    Command.Parameters.AddWithValue("@ERR_AE3RunHours", _AE3RunHours)
                    Command.Parameters.AddWithValue("@ERR_AE3PowerConsumed", _AE3PowerConsumed)
                    Command.Parameters.AddWithValue("@ERR_AE4RunHours", _AE4RunHours)
                    Command.Parameters.AddWithValue("@ERR_AE4PowerConsumed", _AE4PowerConsumed)
                    Command.Parameters.AddWithValue("@ERR_WeatherWind", _WeatherWind)
                    Command.Parameters.AddWithValue("@ERR_WeatherWindForce", _WeatherWindForce)
                    Command.Parameters.AddWithValue("@ERR_WeatherHullDirection", _WeatherHullDirection)
                    Command.Parameters.AddWithValue("@ERR_WeatherSeaState", _WeatherSeaState)
                    Command.Parameters.AddWithValue("@ERR_WeatherFactor", _WeatherFactor)
                    Command.Parameters.AddWithValue("@ERR_HSFO180", _HSFO180)
                    Command.Parameters.AddWithValue("@ERR_HSFO380", _HSFO380)
                    Command.Parameters.AddWithValue("@ERR_LSFO180", _LSFO180)
                    Command.Parameters.AddWithValue("@ERR_LSFO380", _LSFO380)
                    Command.Parameters.AddWithValue("@ERR_MDO", _MDO)
                    Command.Parameters.AddWithValue("@ERR_MDOCB", _MDOCB)
                    Command.Parameters.AddWithValue("@ERR_MGO", _MGO)
                    Command.Parameters.AddWithValue("@ERR_LS080", _LS080)
                    ' These three are added here, right after LS080, while their placeholders
                    ' close the VALUES list. Because parameters bind by name, each one still
                    ' reaches its own column.
                    Command.Parameters.AddWithValue("@ERR_LS700", _LS700)
                    Command.Parameters.AddWithValue("@ERR_LS05080", _LS05080)
                    Command.Parameters.AddWithValue("@ERR_LS05700", _LS05700)
                    Command.Parameters.AddWithValue("@ERR_OLENGCYL", _OLENGCYL)
                    Command.Parameters.AddWithValue("@ERR_OLENGCYLLSFO", _OLENGCYLLSFO)
                    Command.Parameters.AddWithValue("@ERR_OLENGSYS", _OLENGSYS)
                    Command.Parameters.AddWithValue("@ERR_OLENGSYSAUX", _OLENGSYSAUX)
                    Command.Parameters.AddWithValue("@ERR_OLOTHERS", _OLOTHERS)
                    Command.Parameters.AddWithValue("@ERR_OLGEARML068", _OLGEARML068)
                    Command.Parameters.AddWithValue("@ERR_OLGEARML100", _OLGEARML100)
                    Command.Parameters.AddWithValue("@ERR_OLGEARML150", _OLGEARML150)
                    Command.Parameters.AddWithValue("@ERR_OLGEARML220", _OLGEARML220)
                    Command.Parameters.AddWithValue("@ERR_OLGEARML320", _OLGEARML320)
                    Command.Parameters.AddWithValue("@ERR_OLGEARML460", _OLGEARML460)
                    Command.Parameters.AddWithValue("@ERR_OLGEARML680", _OLGEARML680)
                    Command.Parameters.AddWithValue("@ERR_OLGEARML1000", _OLGEARML1000)
                    Command.Parameters.AddWithValue("@ERR_OLGEARSC220", _OLGEARSC220)
                    Command.Parameters.AddWithValue("@ERR_OLGEARSC320", _OLGEARSC320)
                    Command.Parameters.AddWithValue("@ERR_OLSTTUBBIO220", _OLSTTUBBIO220)
                    Command.Parameters.AddWithValue("@ERR_OLSTTUBBIO100", _OLSTTUBBIO100)
                    Command.Parameters.AddWithValue("@ERR_OLSTTUBBIO068", _OLSTTUBBIO068)
                    Command.Parameters.AddWithValue("@ERR_OLBOWTHBIO046", _OLBOWTHBIO046)
                    Command.Parameters.AddWithValue("@ERR_OLTURBML1", _OLTURBML1)
                    Command.Parameters.AddWithValue("@ERR_OLTURBML2", _OLTURBML2)
                    Command.Parameters.AddWithValue("@ERR_OLTURBSC1", _OLTURBSC1)
                    Command.Parameters.AddWithValue("@ERR_OLHYDRML015", _OLHYDRML015)
                    Command.Parameters.AddWithValue("@ERR_OLHYDRML032", _OLHYDRML032)
                    Command.Parameters.AddWithValue("@ERR_OLHYDRML046", _OLHYDRML046)
                    Command.Parameters.AddWithValue("@ERR_OLHYDRML068", _OLHYDRML068)
                    Command.Parameters.AddWithValue("@ERR_OLHYDRML100", _OLHYDRML100)
                    Command.Parameters.AddWithValue("@ERR_OLCOMPML1", _OLCOMPML1)
                    Command.Parameters.AddWithValue("@ERR_OLCOMPML2", _OLCOMPML2)
                    Command.Parameters.AddWithValue("@ERR_OLCOMPSC1", _OLCOMPSC1)
                    Command.Parameters.AddWithValue("@ERR_OLCOMPSC2", _OLCOMPSC2)
                    Command.Parameters.AddWithValue("@ERR_OLREFRML1", _OLREFRML1)
                    Command.Parameters.AddWithValue("@ERR_OLREFRML2", _OLREFRML2)
                    Command.Parameters.AddWithValue("@ERR_OLREFRSC1", _OLREFRSC1)
                    Command.Parameters.AddWithValue("@ERR_OLREFRSC2", _OLREFRSC2)
                    Command.Parameters.AddWithValue("@ERR_OLTHERMA", _OLTHERMA)
                    Command.Parameters.AddWithValue("@ERR_OLGREASE1", _OLGREASE1)
                    Command.Parameters.AddWithValue("@ERR_OLGREASE2", _OLGREASE2)
                    Command.Parameters.AddWithValue("@ERR_OLGREASE3", _OLGREASE3)

                    ' X is the affected-row count reported by the server, normally 1 for this
                    ' single-row insert. It becomes the method's return value once logging is
                    ' done.
                    Dim X As Integer = Command.ExecuteNonQuery()

                    ' The connection is closed before logging, because clsExportLogger is given
                    ' the connection string rather than this connection.
                    SqlConnectionOpenZALVINIA.Close()

                    '############################################################
                    '###                 ADD NEW ENTRY IN EXPORT LOG          ###
                    '############################################################
                    Dim ExportLogger As New clsExportLogger("_clsExERReportItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ' The log entry is written only after the insert has run, using flag N and
                    ' this item's stamp. If the logger throws, the Catch below handles it, and the
                    ' method returns 0 even though the row was already inserted.
                    ExportLogger.UpdateNewEntry(IsFromExport)

                    Return X
                Else
                    ' The reader is closed before the connection so that both are released on the
                    ' duplicate path. On this path nothing is written and no log entry is made.
                    ReaderCheckItem.Close()
                    SqlConnectionOpenZALVINIA.Close()
                    Return -1   'USED WHEN PRIMARY KEY CONSTRAINT IS VIOLATED
                End If

            Catch ex As Exception
                ' Close may run here after the insert path already closed the connection. Closing
                ' a closed SqlConnection does nothing, so this line is harmless on every route
                ' into the Catch.
                SqlConnectionOpenZALVINIA.Close()
                ' Only the exception's message is shown to the user. Execution then leaves the Try
                ' and reaches End Function without a Return, so the caller receives 0 and cannot
                ' tell which step failed.
                XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        Else
            ' -4 differs from the other codes, so a caller can tell a missing connection string
            ' apart from a duplicate stamp or a caught error.
            Return -4 '  THERE IS NO ANY CONNECTION STRING, NOTHING SHOULD HAPPEN
        End If

    End Function


End Class
