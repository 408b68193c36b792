' The form scales its fonts and nudges some controls when the screen is not at 96 DPI, loads the
' vessel, and then fills the grid through procRefreshData. procRefreshData builds a new
' clsDRCalendar from the connection string, the filter type and the vessel's timetable flag, and
' binds its item list to dbgDRCalendar. The two check buttons switch the grid's main view between
' agviewMain and agviewDetails and expand or collapse the main view's groups. When the view
' changes, the locate helpers put the focus back on the row whose DRCalendarItemStamp matches the
' stamp kept for that view. procRefreshDates reads the earliest and latest DateDREnd of
' non-deleted DRHeaders into datInitialDateTime and datFinalDateTime.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors


Partial Public Class dlgDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Load Form Routines"

    ''' <summary>
    ''' The order matters here: DPI scaling first, then the vessel load, then the saved form size,
    ''' then the data. procRefreshData reads Vessel.VesselStatus, so Vessel must be loaded before it
    ''' runs.
    ''' </summary>
    Private Sub dlgDRCalendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' The Graphics object is only needed to read the form's DpiX; it is disposed right
            ' after the scaling block.
            Dim g As Graphics = Me.CreateGraphics()


            ' At exactly 96 DPI the whole block is skipped, so no font or position changes.
            If g.DpiX <> 96 Then
                ' Form font is scaled by 96/DpiX, for example 9 pt at 120 DPI becomes 9 * 96 / 120
                ' = 7.2 pt.
                Dim scaleSizeFont As Single = Me.Font.Size * 96 / g.DpiX
                Me.Font = New Font(Me.Font.FontFamily, scaleSizeFont)
                ' The popup report menu is not a child control, so its font is scaled on its own
                ' with the same 96/DpiX factor.
                Me.popmnuReports.Font = New Font(Me.popmnuReports.Font.FontFamily, Me.popmnuReports.Font.Size * 96 / g.DpiX)


                ' Groupboxs fixed top
                Me.gboxFilterType.Top = gboxFilterType.Top + CInt(8 * g.DpiX / 96)

                ' SpeedButtons fixed left
                ' SpeedButtons fixed top
                Me.cbtHelp.Left = Me.cbtHelp.Left + CInt(24 * g.DpiX / 96)
                Me.cbtHelp.Top = Me.cbtHelp.Top + CInt(4 * g.DpiX / 96)
                ' cbtPrint gets the same shift as cbtHelp so the two buttons keep their spacing;
                ' at 120 DPI that is 24 * 120 / 96 = 30 pixels right and 4 * 120 / 96 = 5 pixels
                ' down.
                Me.cbtPrint.Left = Me.cbtPrint.Left + CInt(24 * g.DpiX / 96)
                Me.cbtPrint.Top = Me.cbtPrint.Top + CInt(4 * g.DpiX / 96)

                ' From here on fonts use a factor of 100/DpiX instead of 96/DpiX, so at 120 DPI a
                ' 9 pt font becomes 9 * 100 / 120 = 7.5 pt, slightly larger than the form's 7.2
                ' pt.
                Me.chkbtnViewType.Font = New Font(Me.chkbtnViewType.Font.FontFamily, Me.chkbtnViewType.Font.Size * 100 / g.DpiX)
                Me.chkbtnViewType.Left = Me.chkbtnViewType.Left + CInt(24 * g.DpiX / 96)
                Me.chkbtnViewType.Top = Me.chkbtnViewType.Top + CInt(4 * g.DpiX / 96)
                Me.chkbtnViewExpand.Font = New Font(Me.chkbtnViewExpand.Font.FontFamily, Me.chkbtnViewExpand.Font.Size * 100 / g.DpiX)
                Me.chkbtnViewExpand.Left = Me.chkbtnViewExpand.Left + CInt(24 * g.DpiX / 96)
                Me.chkbtnViewExpand.Top = Me.chkbtnViewExpand.Top + CInt(4 * g.DpiX / 96)

                ' -----------------
                ' Cambia la posizione delle voci di menu di Pariale di Ormeggio
                Me.cbtPortPartlyReport.Font = New Font(cbtPortPartlyReport.Font.FontFamily, Me.cbtPortPartlyReport.Font.Size * 100 / g.DpiX)
                ' Report buttons move down by 8 * DpiX / 96, which is 10 pixels at 120 DPI.
                Me.cbtPortPartlyReport.Top = cbtPortPartlyReport.Top + CInt(8 * g.DpiX / 96)

                Me.cbtPortFullReport.Font = New Font(cbtPortFullReport.Font.FontFamily, Me.cbtPortFullReport.Font.Size * 100 / g.DpiX)
                Me.cbtPortFullReport.Top = cbtPortFullReport.Top + CInt(8 * g.DpiX / 96)

                ' Cambia la posizione delle voci di menu di Operatins Daily Report
                Me.cbtOperatingReport.Font = New Font(cbtOperatingReport.Font.FontFamily, Me.cbtOperatingReport.Font.Size * 100 / g.DpiX)
                Me.cbtOperatingReport.Top = cbtOperatingReport.Top + CInt(8 * g.DpiX / 96)

                ' settings RadioGropup font
                Me.rbtgroupFilter.Font = New Font(rbtgroupFilter.Font.FontFamily, rbtgroupFilter.Font.Size * 100 / g.DpiX)

                ' The grid control's own font is scaled, then the banded view's group row and band
                ' panel appearances below it.
                Me.dbgDRCalendar.Font = New Font(dbgDRCalendar.Font.FontFamily, Me.dbgDRCalendar.Font.Size * 100 / g.DpiX)
                Me.agviewMain.Appearance.GroupRow.Font = New Font(Me.agviewMain.Appearance.GroupRow.Font.FontFamily, Me.agviewMain.Appearance.GroupRow.Font.Size * 100 / g.DpiX)
                Me.agviewMain.Appearance.BandPanel.Font = New Font(Me.agviewMain.Appearance.BandPanel.Font.FontFamily, Me.agviewMain.Appearance.BandPanel.Font.Size * 100 / g.DpiX)

                ' Each column's header font and cell font are rebuilt separately. New Font(family,
                ' size) gives a regular style, so the cells meant to be underlined or bold pass
                ' that style explicitly; any other style set at design time on the remaining cells
                ' is lost.
                Me.colNumberFromTo1.AppearanceHeader.Font = New Font(Me.colNumberFromTo1.AppearanceHeader.Font.FontFamily, Me.colNumberFromTo1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                ' Number cells are given an underline, the same style as the year-month and voyage
                ' cells further down.
                Me.colNumberFromTo1.AppearanceCell.Font = New Font(Me.colNumberFromTo1.AppearanceCell.Font.FontFamily, Me.colNumberFromTo1.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Underline)
                Me.colStatus1.AppearanceHeader.Font = New Font(Me.colStatus1.AppearanceHeader.Font.FontFamily, Me.colStatus1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colStatus1.AppearanceCell.Font = New Font(Me.colStatus1.AppearanceCell.Font.FontFamily, Me.colStatus1.AppearanceCell.Font.Size * 100 / g.DpiX)
                Me.colType1.AppearanceHeader.Font = New Font(Me.colType1.AppearanceHeader.Font.FontFamily, Me.colType1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colType1.AppearanceCell.Font = New Font(Me.colType1.AppearanceCell.Font.FontFamily, Me.colType1.AppearanceCell.Font.Size * 100 / g.DpiX)
                Me.colPortName1.AppearanceHeader.Font = New Font(Me.colPortName1.AppearanceHeader.Font.FontFamily, Me.colPortName1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colPortName1.AppearanceCell.Font = New Font(Me.colPortName1.AppearanceCell.Font.FontFamily, Me.colPortName1.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Bold)
                Me.colDateBegin1.AppearanceHeader.Font = New Font(Me.colDateBegin1.AppearanceHeader.Font.FontFamily, Me.colDateBegin1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colDateBegin1.AppearanceCell.Font = New Font(Me.colDateBegin1.AppearanceCell.Font.FontFamily, Me.colDateBegin1.AppearanceCell.Font.Size * 100 / g.DpiX)
                Me.colDateEnd1.AppearanceHeader.Font = New Font(Me.colDateEnd1.AppearanceHeader.Font.FontFamily, Me.colDateEnd1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colDateEnd1.AppearanceCell.Font = New Font(Me.colDateEnd1.AppearanceCell.Font.FontFamily, Me.colDateEnd1.AppearanceCell.Font.Size * 100 / g.DpiX)
                Me.colHourBegin1.AppearanceHeader.Font = New Font(Me.colHourBegin1.AppearanceHeader.Font.FontFamily, Me.colHourBegin1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colHourBegin1.AppearanceCell.Font = New Font(Me.colHourBegin1.AppearanceCell.Font.FontFamily, Me.colHourBegin1.AppearanceCell.Font.Size * 100 / g.DpiX)
                Me.colHourBeginTimeType.AppearanceHeader.Font = New Font(Me.colHourBeginTimeType.AppearanceHeader.Font.FontFamily, Me.colHourBeginTimeType.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colHourBeginTimeType.AppearanceCell.Font = New Font(Me.colHourBeginTimeType.AppearanceCell.Font.FontFamily, Me.colHourBeginTimeType.AppearanceCell.Font.Size * 100 / g.DpiX)
                Me.colHourEnd1.AppearanceHeader.Font = New Font(Me.colHourEnd1.AppearanceHeader.Font.FontFamily, Me.colHourEnd1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colHourEnd1.AppearanceCell.Font = New Font(Me.colHourEnd1.AppearanceCell.Font.FontFamily, Me.colHourEnd1.AppearanceCell.Font.Size * 100 / g.DpiX)
                Me.colHourEndTimeType.AppearanceHeader.Font = New Font(Me.colHourEndTimeType.AppearanceHeader.Font.FontFamily, Me.colHourEndTimeType.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colHourEndTimeType.AppearanceCell.Font = New Font(Me.colHourEndTimeType.AppearanceCell.Font.FontFamily, Me.colHourEndTimeType.AppearanceCell.Font.Size * 100 / g.DpiX)
                Me.colYearMonth1.AppearanceHeader.Font = New Font(Me.colYearMonth1.AppearanceHeader.Font.FontFamily, Me.colYearMonth1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colYearMonth1.AppearanceCell.Font = New Font(Me.colYearMonth1.AppearanceCell.Font.FontFamily, Me.colYearMonth1.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Underline)
                Me.colVoyageNumber1.AppearanceHeader.Font = New Font(Me.colVoyageNumber1.AppearanceHeader.Font.FontFamily, Me.colVoyageNumber1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colVoyageNumber1.AppearanceCell.Font = New Font(Me.colVoyageNumber1.AppearanceCell.Font.FontFamily, Me.colVoyageNumber1.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Underline)
                Me.colMasterName1.AppearanceHeader.Font = New Font(Me.colMasterName1.AppearanceHeader.Font.FontFamily, Me.colMasterName1.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colMasterName1.AppearanceCell.Font = New Font(Me.colMasterName1.AppearanceCell.Font.FontFamily, Me.colMasterName1.AppearanceCell.Font.Size * 100 / g.DpiX)
                ' Every CV column's cell font is rebuilt as bold, while its header stays regular.
                Me.colPortNameCV.AppearanceHeader.Font = New Font(Me.colPortNameCV.AppearanceHeader.Font.FontFamily, Me.colPortNameCV.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colPortNameCV.AppearanceCell.Font = New Font(Me.colPortNameCV.AppearanceCell.Font.FontFamily, Me.colPortNameCV.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Bold)
                Me.colFuelsDeliveriesCV.AppearanceHeader.Font = New Font(Me.colFuelsDeliveriesCV.AppearanceHeader.Font.FontFamily, Me.colFuelsDeliveriesCV.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colFuelsDeliveriesCV.AppearanceCell.Font = New Font(Me.colFuelsDeliveriesCV.AppearanceCell.Font.FontFamily, Me.colFuelsDeliveriesCV.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Bold)
                Me.colFuelsSurveysCV.AppearanceHeader.Font = New Font(Me.colFuelsSurveysCV.AppearanceHeader.Font.FontFamily, Me.colFuelsSurveysCV.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colFuelsSurveysCV.AppearanceCell.Font = New Font(Me.colFuelsSurveysCV.AppearanceCell.Font.FontFamily, Me.colFuelsSurveysCV.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Bold)
                Me.colOilsDeliveriesCV.AppearanceHeader.Font = New Font(Me.colOilsDeliveriesCV.AppearanceHeader.Font.FontFamily, Me.colOilsDeliveriesCV.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colOilsDeliveriesCV.AppearanceCell.Font = New Font(Me.colOilsDeliveriesCV.AppearanceCell.Font.FontFamily, Me.colOilsDeliveriesCV.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Bold)
                Me.colOilsSurveysCV.AppearanceHeader.Font = New Font(Me.colOilsSurveysCV.AppearanceHeader.Font.FontFamily, Me.colOilsSurveysCV.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colOilsSurveysCV.AppearanceCell.Font = New Font(Me.colOilsSurveysCV.AppearanceCell.Font.FontFamily, Me.colOilsSurveysCV.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Bold)
                Me.colCargoLoadedCV.AppearanceHeader.Font = New Font(Me.colCargoLoadedCV.AppearanceHeader.Font.FontFamily, Me.colCargoLoadedCV.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colCargoLoadedCV.AppearanceCell.Font = New Font(Me.colCargoLoadedCV.AppearanceCell.Font.FontFamily, Me.colCargoLoadedCV.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Bold)
                Me.colCargoDischargedCV.AppearanceHeader.Font = New Font(Me.colCargoDischargedCV.AppearanceHeader.Font.FontFamily, Me.colCargoDischargedCV.AppearanceHeader.Font.Size * 100 / g.DpiX)
                Me.colCargoDischargedCV.AppearanceCell.Font = New Font(Me.colCargoDischargedCV.AppearanceCell.Font.FontFamily, Me.colCargoDischargedCV.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            End If

            ' Disposing only after the last DpiX read keeps g valid for the whole scaling block.
            g.Dispose()

            Vessel.LoadByItemStamp(flgVesselItemStamp)

            Call modCom.GetFormSize(Me, False)

            ' The first load uses the form's current flagFilterType; later refreshes can pass
            ' another filter.
            Call procRefreshData(Me.flagFilterType)
    End Sub

    ''' <summary>
    ''' Each call replaces DRCalendar with a fresh clsDRCalendar, so any earlier list is dropped,
    ''' and the vessel's timetable flag is read again every time.
    ''' </summary>
    Private Sub procRefreshData(ByVal FilterType As String)

        DRCalendar = New clsDRCalendar(ConnectionString, FilterType, Vessel.VesselStatus.IsTimetableVessel)

        ' The grid is rebound only when the list has at least one item and the first one is not
        ' Nothing. AndAlso makes the Count check run before the index, so an empty list never
        ' reaches item 0. If the check fails, the grid keeps whatever DataSource it had before.
        If DRCalendar.DRCalendarItemList.Count > 0 AndAlso Not IsNothing(DRCalendar.DRCalendarItemList(0)) Then
            ' lista di oggetti inerenti la TableView - vista Master/Details
            dbgDRCalendar.DataSource = DRCalendar.DRCalendarItemList
            ' refresh
            dbgDRCalendar.MainView.RefreshData()
        End If

    End Sub

    ''' <summary>
    ''' Reads the date range of the daily reports directly from the vessel database rather than from
    ''' DRCalendar.
    ''' </summary>
    Private Sub procRefreshDates()
        Dim sqlSQLConnection As SqlClient.SqlConnection
        Dim sqlSQLCommand As SqlClient.SqlCommand
        Dim sqlSQLDataReader As SqlClient.SqlDataReader
        Dim strSQLString As String

        ' With no connection string the dates keep their current values.
        If Vessel.DatabaseConnectionString = "" Then Exit Sub

        sqlSQLConnection = New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

        ' MIN and MAX with no GROUP BY return a single row, so the read loop below runs once.
        strSQLString = "SELECT MIN (DateDREnd) AS MinDate, MAX(DateDREnd) AS MaxDate " &
                        "FROM DRHeaders " &
                        "WHERE IsDeleted='False'"

        sqlSQLCommand = New SqlClient.SqlCommand(strSQLString, sqlSQLConnection)

        Try
            sqlSQLConnection.Open()

            sqlSQLDataReader = sqlSQLCommand.ExecuteReader
            Do While sqlSQLDataReader.Read
                ' If no non-deleted rows exist, both aggregates come back as DBNull. CDate then
                ' throws, the catch shows the message, and both dates stay as they were. MaxDate
                ' is assigned first, so a failure on MinDate leaves only the final date updated.
                datFinalDateTime = CDate(sqlSQLDataReader.Item("MaxDate"))
                datInitialDateTime = CDate(sqlSQLDataReader.Item("MinDate"))
            Loop
            sqlSQLDataReader.Close()

        Catch ex As Exception
            ' Errors are only shown to the user, not rethrown. The connection is still closed
            ' after the Try block on both paths.
            Call DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sqlSQLConnection.Close()

    End Sub

    ''' <summary>
    ''' Finds the main view's row whose DRCalendarItemStamp display text equals the given stamp,
    ''' searching from row 0. A miss returns Integer.MinValue (the grid's invalid row handle), which
    ''' is turned into -1. If the lookup throws, for example when the column is absent, the
    ''' exception is swallowed and 0 is returned, which focuses the first row.
    ''' </summary>
    Private Function funLocateFocusedRowHandleMain(ByVal SelectedItemStamp As String) As Integer
        Dim RowHandle As Integer = 0
        Dim ColItemStamp As DevExpress.XtraGrid.Columns.GridColumn
        ColItemStamp = Me.agviewMain.Columns("DRCalendarItemStamp")
        Try
            RowHandle = Me.agviewMain.LocateByDisplayText(0, ColItemStamp, SelectedItemStamp)
        Catch ex As Exception

        End Try

        ' For example, a stamp not shown in the view yields Integer.MinValue and the caller gets
        ' -1.
        If RowHandle = Integer.MinValue Then
            Return -1
        Else : Return RowHandle
        End If
    End Function

    ''' <summary>
    ''' This is the same lookup as funLocateFocusedRowHandleMain but on agviewDetails, with the same
    ''' -1 for a miss and 0 after a swallowed exception.
    ''' </summary>
    Private Function funLocateFocusedRowHandleDetails(ByVal SelectedItemStamp As String) As Integer
        Dim RowHandle As Integer = 0
        Dim ColItemStamp As DevExpress.XtraGrid.Columns.GridColumn
        ColItemStamp = Me.agviewDetails.Columns("DRCalendarItemStamp")
        Try
            RowHandle = Me.agviewDetails.LocateByDisplayText(0, ColItemStamp, SelectedItemStamp)
        Catch ex As Exception

        End Try

        If RowHandle = Integer.MinValue Then
            Return -1
        Else : Return RowHandle
        End If
    End Function


#End Region


    ''' <summary>
    ''' Unchecked shows the grouped main view with the filter box; checked shows the details view.
    ''' Each view is refocused from its own remembered stamp.
    ''' </summary>
    Private Sub chkbtnViewType_CheckedChanged(sender As Object, e As EventArgs) Handles chkbtnViewType.CheckedChanged
        If chkbtnViewType.Checked = False Then
            Me.gboxFilterType.Visible = True
            Me.dbgDRCalendar.MainView = Me.agviewMain
            ' The main view is refocused from strSelectedItemStampCV, while the details view
            ' further down uses strSelectedItemStampMV.
            Me.agviewMain.FocusedRowHandle = funLocateFocusedRowHandleMain(Me.strSelectedItemStampCV)
            ' The expand state is applied again because the groups of a view just set as MainView
            ' do not reflect chkbtnViewExpand on their own.
            If chkbtnViewExpand.Checked = False Then
                Me.agviewMain.CollapseAllGroups()
            Else : Me.agviewMain.ExpandAllGroups()
            End If
        Else
            ' The filter box is hidden because it only applies to the main view.
            Me.gboxFilterType.Visible = False
            Me.dbgDRCalendar.MainView = Me.agviewDetails
            Me.agviewDetails.FocusedRowHandle = funLocateFocusedRowHandleDetails(Me.strSelectedItemStampMV)
        End If

    End Sub

    ''' <summary>
    ''' Only agviewMain is expanded or collapsed, even while the details view is shown. Switching
    ''' back to the main view applies the current state again.
    ''' </summary>
    Private Sub chkbtnViewExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkbtnViewExpand.CheckedChanged
        If chkbtnViewExpand.Checked = False Then
            Me.agviewMain.CollapseAllGroups()
        Else : Me.agviewMain.ExpandAllGroups()
        End If
    End Sub

End Class
