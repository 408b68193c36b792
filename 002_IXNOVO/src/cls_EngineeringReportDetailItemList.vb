' Reads engineering report detail rows from the ERDetailItems table for a date range and holds
' them as a bindable list of cls_EngineeringReportDetailItem objects. One constructor copies every
' column of each row into a new item itself. Another reads only the item stamps and lets each item
' and its matching clsDRItem load themselves, then brings the item's deleted flag in line with the
' DR item's before deciding whether to keep it. Both constructors open, use and close their own
' connection, so a finished list holds no database resources. Database errors are shown to the
' user in a message box.
Imports System.ComponentModel

''' <summary>
''' A BindingList, so the loaded items can be bound directly to grids and editors; the list is
''' filled only inside its constructors, and the parameterless one leaves it empty for the caller to
''' fill.
''' </summary>
Public Class cls_EngineeringReportDetailItemList
    Inherits BindingList(Of cls_EngineeringReportDetailItem)
    Implements IDisposable

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Builds the list from full rows: each row returned by the query becomes one item whose
    ''' properties are copied column by column from the reader, in the query's order.
    ''' </summary>
    Public Sub New(DateInitial As Date, DateFinal As Date, DatabaseConnectionString As String)
        MyBase.New()
        ' An empty connection string yields an empty list without touching the database.
        If DatabaseConnectionString = "" Then Exit Sub
        Dim connection As New SqlClient.SqlConnection(DatabaseConnectionString)
        ' BETWEEN includes both ends of the range, and rows flagged as deleted are left out.
        ' Sorting by DR number and then by item count keeps the items of one report together and
        ' in count order. If ERD_DRItemDate stores a time of day, a DateFinal at midnight excludes
        ' the later rows of that final day.
        Dim str As String = "SELECT * FROM ERDetailItems WHERE ERD_DRItemDate BETWEEN @DateInitial AND @DateFinal AND ERD_IsDeleted='False' ORDER BY ERD_DRNumber ASC, ERD_DRItemCount ASC"
        Dim command As New SqlClient.SqlCommand(str, connection)
        command.Parameters.AddWithValue("@DateInitial", DateInitial)
        command.Parameters.AddWithValue("@DateFinal", DateFinal)
        ' Any exception while opening or reading stops the loop. Items already added stay in the
        ' list, and the caller gets no exception, only the message box.
        Try
            connection.Open()
            Dim reader As SqlClient.SqlDataReader = command.ExecuteReader
            While reader.Read
                Dim nERDetailItem As New cls_EngineeringReportDetailItem
                ' Each item keeps the connection string of the list that loaded it.
                nERDetailItem.ConnectionString = DatabaseConnectionString
                ' Text columns go through ToString, so a NULL there becomes an empty string. The
                ' other columns are assigned as returned by the reader, leaving any conversion to
                ' the type of the receiving property.
                nERDetailItem.ItemStamp = reader("ERD_ItemStamp").ToString
                nERDetailItem.IsDeleted = reader("ERD_IsDeleted")
                nERDetailItem.DRNumber = reader("ERD_DRNumber").ToString
                nERDetailItem.DRItemCount = reader("ERD_DRItemCount")
                nERDetailItem.DRItemNumber = reader("ERD_DRItemNumber").ToString
                nERDetailItem.HireStatus = reader("ERD_HireStatus").ToString
                nERDetailItem.DRItemDate = reader("ERD_DRItemDate")
                nERDetailItem.DRItemType = reader("ERD_DRItemType").ToString
                nERDetailItem.TotalDuration = reader("ERD_TotalDuration")
                nERDetailItem.TotalRunHoursME = reader("ERD_TotalRunHoursME")
                nERDetailItem.TotalRunHoursAE = reader("ERD_TotalRunHoursAE")
                nERDetailItem.TotalDistance = reader("ERD_TotalDistance")
                nERDetailItem.WeatherWind = reader("ERD_WeatherWind").ToString
                nERDetailItem.WeatherWindForce = reader("ERD_WeatherWindForce")
                nERDetailItem.WeatherHullDirection = reader("ERD_WeatherHullDirection").ToString
                nERDetailItem.WeatherSeaState = reader("ERD_WeatherSeaState")
                nERDetailItem.WeatherFactor = reader("ERD_WeatherFactor")
                nERDetailItem.DraftFWD = reader("ERD_DraftFWD")
                nERDetailItem.DraftAFT = reader("ERD_DraftAFT")
                nERDetailItem.CPPTechnicalDistance = reader("ERD_CPPTechnicalDistance")
                nERDetailItem.CPPRevolutions = reader("ERD_CPPRevolutions")
                nERDetailItem.CPPFuelIndex = reader("ERD_CPPFuelIndex")
                nERDetailItem.CPPSlip = reader("ERD_CPPSlip")
                nERDetailItem.ME1RunHours = reader("ERD_ME1RunHours")
                nERDetailItem.ME1Revolutions = reader("ERD_ME1Revolutions")
                nERDetailItem.ME1FuelIndex = reader("ERD_ME1FuelIndex")
                nERDetailItem.ME1Slip = reader("ERD_ME1Slip")
                nERDetailItem.ME2RunHours = reader("ERD_ME2RunHours")
                nERDetailItem.ME2Revolutions = reader("ERD_ME2Revolutions")
                nERDetailItem.ME2FuelIndex = reader("ERD_ME2FuelIndex")
                nERDetailItem.ME2Slip = reader("ERD_ME2Slip")
                nERDetailItem.ME3RunHours = reader("ERD_ME3RunHours")
                nERDetailItem.ME3Revolutions = reader("ERD_ME3Revolutions")
                nERDetailItem.ME3FuelIndex = reader("ERD_ME3FuelIndex")
                nERDetailItem.ME3Slip = reader("ERD_ME3Slip")
                nERDetailItem.ME4RunHours = reader("ERD_ME4RunHours")
                nERDetailItem.ME4Revolutions = reader("ERD_ME4Revolutions")
                nERDetailItem.ME4FuelIndex = reader("ERD_ME4FuelIndex")
                nERDetailItem.ME4Slip = reader("ERD_ME4Slip")
                nERDetailItem.SGRunHours = reader("ERD_SGRunHours")
                nERDetailItem.SGPowerConsumed = reader("ERD_SGPowerConsumed")
                nERDetailItem.AE1RunHours = reader("ERD_AE1RunHours")
                nERDetailItem.AE1PowerConsumed = reader("ERD_AE1PowerConsumed")
                nERDetailItem.AE2RunHours = reader("ERD_AE2RunHours")
                nERDetailItem.AE2PowerConsumed = reader("ERD_AE2PowerConsumed")
                nERDetailItem.AE3RunHours = reader("ERD_AE3RunHours")
                nERDetailItem.AE3PowerConsumed = reader("ERD_AE3PowerConsumed")
                nERDetailItem.AE4RunHours = reader("ERD_AE4RunHours")
                nERDetailItem.AE4PowerConsumed = reader("ERD_AE4PowerConsumed")
                nERDetailItem.HSFO180 = reader("ERD_HSFO180")
                nERDetailItem.HSFO380 = reader("ERD_HSFO380")
                nERDetailItem.LSFO180 = reader("ERD_LSFO180")
                nERDetailItem.LSFO380 = reader("ERD_LSFO380")
                nERDetailItem.MDO = reader("ERD_MDO")
                nERDetailItem.MDOCB = reader("ERD_MDOCB")
                nERDetailItem.MGO = reader("ERD_MGO")
                nERDetailItem.LS080 = reader("ERD_LS080")
                nERDetailItem.LS700 = reader("ERD_LS700")
                nERDetailItem.LS05080 = reader("ERD_LS05080")
                nERDetailItem.LS05700 = reader("ERD_LS05700")
                nERDetailItem.HSFO180_ME = reader("ERD_HSFO180_ME")
                nERDetailItem.HSFO380_ME = reader("ERD_HSFO380_ME")
                nERDetailItem.LSFO180_ME = reader("ERD_LSFO180_ME")
                nERDetailItem.LSFO380_ME = reader("ERD_LSFO380_ME")
                nERDetailItem.MDO_ME = reader("ERD_MDO_ME")
                nERDetailItem.MDOCB_ME = reader("ERD_MDOCB_ME")
                nERDetailItem.MGO_ME = reader("ERD_MGO_ME")
                nERDetailItem.LS080_ME = reader("ERD_LS080_ME")
                nERDetailItem.LS700_ME = reader("ERD_LS700_ME")
                nERDetailItem.LS05080_ME = reader("ERD_LS05080_ME")
                nERDetailItem.LS05700_ME = reader("ERD_LS05700_ME")
                nERDetailItem.HSFO180_AE = reader("ERD_HSFO180_AE")
                nERDetailItem.HSFO380_AE = reader("ERD_HSFO380_AE")
                nERDetailItem.LSFO180_AE = reader("ERD_LSFO180_AE")
                nERDetailItem.LSFO380_AE = reader("ERD_LSFO380_AE")
                nERDetailItem.MDO_AE = reader("ERD_MDO_AE")
                nERDetailItem.MDOCB_AE = reader("ERD_MDOCB_AE")
                nERDetailItem.MGO_AE = reader("ERD_MGO_AE")
                nERDetailItem.LS080_AE = reader("ERD_LS080_AE")
                nERDetailItem.LS700_AE = reader("ERD_LS700_AE")
                nERDetailItem.LS05080_AE = reader("ERD_LS05080_AE")
                nERDetailItem.LS05700_AE = reader("ERD_LS05700_AE")
                nERDetailItem.HSFO180_OT = reader("ERD_HSFO180_OT")
                nERDetailItem.HSFO380_OT = reader("ERD_HSFO380_OT")
                nERDetailItem.LSFO180_OT = reader("ERD_LSFO180_OT")
                nERDetailItem.LSFO380_OT = reader("ERD_LSFO380_OT")
                nERDetailItem.MDO_OT = reader("ERD_MDO_OT")
                nERDetailItem.MDOCB_OT = reader("ERD_MDOCB_OT")
                nERDetailItem.MGO_OT = reader("ERD_MGO_OT")
                nERDetailItem.LS080_OT = reader("ERD_LS080_OT")
                nERDetailItem.LS700_OT = reader("ERD_LS700_OT")
                nERDetailItem.LS05080_OT = reader("ERD_LS05080_OT")
                nERDetailItem.LS05700_OT = reader("ERD_LS05700_OT")
                nERDetailItem.OLENGCYL = reader("ERD_OLENGCYL")
                nERDetailItem.OLENGCYLLSFO = reader("ERD_OLENGCYLLSFO")
                nERDetailItem.OLENGSYS = reader("ERD_OLENGSYS")
                nERDetailItem.OLENGSYSAUX = reader("ERD_OLENGSYSAUX")
                nERDetailItem.OLOTHERS = reader("ERD_OLOTHERS")
                nERDetailItem.OLGEARML068 = reader("ERD_OLGEARML068")
                nERDetailItem.OLGEARML100 = reader("ERD_OLGEARML100")
                nERDetailItem.OLGEARML150 = reader("ERD_OLGEARML150")
                nERDetailItem.OLGEARML220 = reader("ERD_OLGEARML220")
                nERDetailItem.OLGEARML320 = reader("ERD_OLGEARML320")
                nERDetailItem.OLGEARML460 = reader("ERD_OLGEARML460")
                nERDetailItem.OLGEARML680 = reader("ERD_OLGEARML680")
                nERDetailItem.OLGEARML1000 = reader("ERD_OLGEARML1000")
                nERDetailItem.OLGEARSC220 = reader("ERD_OLGEARSC220")
                nERDetailItem.OLGEARSC320 = reader("ERD_OLGEARSC320")
                nERDetailItem.OLSTTUBBIO220 = reader("ERD_OLSTTUBBIO220")
                nERDetailItem.OLSTTUBBIO100 = reader("ERD_OLSTTUBBIO100")
                nERDetailItem.OLSTTUBBIO068 = reader("ERD_OLSTTUBBIO068")
                nERDetailItem.OLBOWTHBIO046 = reader("ERD_OLBOWTHBIO046")
                nERDetailItem.OLTURBML1 = reader("ERD_OLTURBML1")
                nERDetailItem.OLTURBML2 = reader("ERD_OLTURBML2")
                nERDetailItem.OLTURBSC1 = reader("ERD_OLTURBSC1")
                nERDetailItem.OLHYDRML015 = reader("ERD_OLHYDRML015")
                nERDetailItem.OLHYDRML032 = reader("ERD_OLHYDRML032")
                nERDetailItem.OLHYDRML046 = reader("ERD_OLHYDRML046")
                nERDetailItem.OLHYDRML068 = reader("ERD_OLHYDRML068")
                nERDetailItem.OLHYDRML100 = reader("ERD_OLHYDRML100")
                nERDetailItem.OLCOMPML1 = reader("ERD_OLCOMPML1")
                nERDetailItem.OLCOMPML2 = reader("ERD_OLCOMPML2")
                nERDetailItem.OLCOMPSC1 = reader("ERD_OLCOMPSC1")
                nERDetailItem.OLCOMPSC2 = reader("ERD_OLCOMPSC2")
                nERDetailItem.OLREFRML1 = reader("ERD_OLREFRML1")
                nERDetailItem.OLREFRML2 = reader("ERD_OLREFRML2")
                nERDetailItem.OLREFRSC1 = reader("ERD_OLREFRSC1")
                nERDetailItem.OLREFRSC2 = reader("ERD_OLREFRSC2")
                nERDetailItem.OLTHERMA = reader("ERD_OLTHERMA")
                nERDetailItem.OLGREASE1 = reader("ERD_OLGREASE1")
                nERDetailItem.OLGREASE2 = reader("ERD_OLGREASE2")
                nERDetailItem.OLGREASE3 = reader("ERD_OLGREASE3")
                ' Every row read is added; this constructor does no check of the DR item's state,
                ' unlike the four-argument one.
                Me.Add(nERDetailItem)
            End While
            reader.Close()
            connection.Close()
        Catch ex As Exception
            connection.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "cls_EngineeringReportDetailItemList", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the list from item stamps only. For each stamp it constructs the detail item and the
    ''' matching clsDRItem, makes the detail item's deleted state follow the DR item's, and keeps
    ''' the item only if it ends up not deleted.
    ''' </summary>
    Public Sub New(nDateInitial As Date, nDateFinal As Date, nConnectionString As String, nVerifyDeleted As Boolean)
        MyBase.New()
        ' An empty connection string yields an empty list without touching the database.
        If nConnectionString = "" Then Exit Sub
        Dim connection As New SqlClient.SqlConnection(nConnectionString)
        ' Same filter and order as the full-row query, but only the stamp is read; each item's
        ' remaining data comes from its own constructor.
        Dim str As String = "SELECT ERD_ItemStamp FROM ERDetailItems WHERE ERD_DRItemDate BETWEEN @DateInitial AND @DateFinal AND ERD_IsDeleted='False' ORDER BY ERD_DRNumber ASC, ERD_DRItemCount ASC"
        Dim command As New SqlClient.SqlCommand(str, connection)
        command.Parameters.AddWithValue("@DateInitial", nDateInitial)
        command.Parameters.AddWithValue("@DateFinal", nDateFinal)
        Try
            connection.Open()
            Dim reader As SqlClient.SqlDataReader = command.ExecuteReader
            While reader.Read
                Dim nERDetailItem As New cls_EngineeringReportDetailItem(reader("ERD_ItemStamp").ToString, nConnectionString)
                Dim nDRItem As New clsDRItem(reader("ERD_ItemStamp").ToString, nConnectionString, False, False)
                ' The DR item is the reference here: when the two flags differ, the detail item is
                ' changed to match, and nothing is written when they already agree.
                If nERDetailItem.IsDeleted <> nDRItem.IsDeleted Then
                    Select Case nDRItem.IsDeleted
                        Case True
                            'erdetitm esta activo, item esta borrado
                            nERDetailItem.IsDeleted = nDRItem.IsDeleted
                            ' Example: a row still active in ERDetailItems whose DR item is now
                            ' deleted gets IsDeleted True, is marked deleted through UpdateDelete,
                            ' and is then skipped by the check below.
                            nERDetailItem.UpdateDelete(False, "")
                        Case False
                            'erdetitm esta borrado, el item activo
                            nERDetailItem.IsDeleted = nDRItem.IsDeleted
                            ' The reverse case: the detail item is restored through UpdateUnDelete
                            ' so that it matches the active DR item, and it stays in the list.
                            nERDetailItem.UpdateUnDelete(False, "")
                    End Select
                End If
                ' The check uses the flag after any alignment above, so a detail item whose DR
                ' item is deleted never reaches the list.
                If nERDetailItem.IsDeleted = False Then
                    Me.Add(nERDetailItem)
                End If
            End While
            reader.Close()
            connection.Close()
        Catch ex As Exception
            connection.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "cls_EngineeringReportDetailItemList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw
        End Try
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call; later calls find it already True.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' Only records that disposal happened; the list holds nothing to release, because each
    ''' constructor closes its own connection.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this object.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
