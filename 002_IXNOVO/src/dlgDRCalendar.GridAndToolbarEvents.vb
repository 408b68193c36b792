' Drives the grids and toolbar of the calendar dialog. It draws icons in the Type column and
' tracks the focused calendar item in the main and detail views. It enables the report buttons and
' menu items for that item, and routes cell clicks to a vessel-form filter, a report popup menu or
' an Excel export of an engineering report. The focused-row handlers fill SelectedRow and the
' stamp fields, and the VoyageNumber and YearMonth click paths read SelectedRow, so they depend on
' a row having been focused first. flagFilterType, set by the filter radio group, decides which
' reports a port row allows. Each export first builds EngineeringReport, which funExportToExcel
' then reads.
Option Explicit On

Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Partial Public Class dlgDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declaration"

#End Region
#Region "Methods"

#End Region

#Region "Events Root Form"
#End Region
#Region "Events agviewMain"
    ''' <summary>
    ''' Only the Type column gets extra painting: "Anchor" draws image 2 and "Port" draws image 3 of
    ''' imlImages, 69 pixels right of the cell's left edge at its top. Any other value draws nothing
    ''' extra.
    ''' </summary>
    Private Sub agviewMain_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles agviewMain.CustomDrawCell
        If e.Column.FieldName = "Type" Then
            Select Case e.CellValue.ToString
                Case "Anchor"
                    e.Graphics.DrawImage(imlImages.Images(2), e.Bounds.Location.X + 69, e.Bounds.Location.Y)
                Case "Port"
                    e.Graphics.DrawImage(imlImages.Images(3), e.Bounds.Location.X + 69, e.Bounds.Location.Y)
            End Select
        End If
    End Sub

    Private Sub agviewMain_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles agviewMain.FocusedRowChanged
        Try
            ' GetDataSourceRowIndex maps the view's row handle to the list index, so sorting or
            ' grouping does not pick the wrong item. With no valid row the lookup throws, and the
            ' Catch clears SelectedRow and disables the report buttons. The stamp keeps the last
            ' row, which the details view is positioned on when it is shown.
            SelectedRow = DRCalendar.DRCalendarItemList(agviewMain.GetDataSourceRowIndex(e.FocusedRowHandle))
            strSelectedItemStampMV = SelectedRow.DRCalendarItemStamp
            ' Rows without a port name get all six report controls disabled. For port rows the
            ' filter decides: N, F and O enable only the partly-port report, while C enables the
            ' full-port and operating reports instead. A flag outside these four leaves the
            ' controls as they were.
            If SelectedRow.PortName <> "" Then
                Select Case flagFilterType
                    Case "N"
                        cbtPortPartlyReport.Enabled = True
                        cbtPortFullReport.Enabled = False
                        cbtOperatingReport.Enabled = False
                        mnuPortPartlyReport.Enabled = True
                        mnuPortFullReport.Enabled = False
                        mnuOperatingReport.Enabled = False
                    Case "F"
                        cbtPortPartlyReport.Enabled = True
                        cbtPortFullReport.Enabled = False
                        cbtOperatingReport.Enabled = False
                        mnuPortPartlyReport.Enabled = True
                        mnuPortFullReport.Enabled = False
                        mnuOperatingReport.Enabled = False
                    Case "O"
                        cbtPortPartlyReport.Enabled = True
                        cbtPortFullReport.Enabled = False
                        cbtOperatingReport.Enabled = False
                        mnuPortPartlyReport.Enabled = True
                        mnuPortFullReport.Enabled = False
                        mnuOperatingReport.Enabled = False
                    Case "C"
                        cbtPortPartlyReport.Enabled = False
                        cbtPortFullReport.Enabled = True
                        cbtOperatingReport.Enabled = True
                        mnuPortPartlyReport.Enabled = False
                        mnuPortFullReport.Enabled = True
                        mnuOperatingReport.Enabled = True
                End Select
            Else
                cbtPortFullReport.Enabled = False
                cbtPortPartlyReport.Enabled = False
                cbtOperatingReport.Enabled = False
                mnuPortFullReport.Enabled = False
                mnuPortPartlyReport.Enabled = False
                mnuOperatingReport.Enabled = False
            End If
        Catch ex As Exception
            ' Any exception in the block above ends here, so the selection and every report
            ' control are reset together.
            procClearSelectedRow()
        End Try
    End Sub
    ''' <summary>
    ''' With no valid row focused, nothing is selected and no report can be opened.
    ''' </summary>
    Private Sub procClearSelectedRow()
        SelectedRow = Nothing
        cbtPortFullReport.Enabled = False
        cbtPortPartlyReport.Enabled = False
        cbtOperatingReport.Enabled = False
        mnuPortFullReport.Enabled = False
        mnuPortPartlyReport.Enabled = False
        mnuOperatingReport.Enabled = False
    End Sub
    ''' <summary>
    ''' Clicks are routed by the clicked column's field name; clicks on other columns do nothing.
    ''' </summary>
    Private Sub agviewMain_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles agviewMain.RowCellClick

        Dim CVFrmVessel As frmVessel

        Select Case e.Column.FieldName

            Case "NumberFromTo"
                ' The dialog's Owner must be a frmVessel, or CType throws.
                CVFrmVessel = CType(Owner, frmVessel)
                Dim strVoyageNumberStart As String
                Dim strVoyageNumberEnd As String
                Dim strPortCode As String
                Dim strStatus As String
                ' The cell text is read as two 11-character voyage numbers, one at each end. For a
                ' 25-character value, the start is characters 0 to 10 and the end is characters 14
                ' to 24. Text shorter than 11 characters makes Substring throw.
                strVoyageNumberStart = e.CellValue.ToString.Substring(0, 11)
                strVoyageNumberEnd = e.CellValue.ToString.Substring(e.CellValue.ToString.Length - 11, 11)
                strPortCode = ""
                strStatus = ""

                ' The vessel form is filtered by this voyage range only: port code and status are
                ' passed empty, and the date range is the vessel form's own.
                CVFrmVessel.FilterBy(strVoyageNumberStart, strVoyageNumberEnd, strPortCode, strStatus, CVFrmVessel.datInitialDateTime, CVFrmVessel.datFinalDateTime)

            Case "PortName"
                If e.CellValue.ToString <> "" Then
                    ' The report popup opens at the screen cursor position, and only for cells
                    ' that hold a port name.
                    Me.popmnuReports.Show(Cursor.Position.X, Cursor.Position.Y)
                End If

            Case "VoyageNumber"
                If XtraMessageBox.Show("Generate Engineering report for selected voyage?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim Voyage As clsDRCalendarItem
                    XtraMessageBox.Show("Exporting to Ms Excel - please wait. It can take several minutes - depends on date range.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Both On hire branches below pass the form-level date fields, and they read
                    ' them after this call.
                    procRefreshDates()
                    ' Voyage is the row last stored by the focused-row handlers. If none is
                    ' stored, reading Voyage.Status throws.
                    Voyage = SelectedRow
                    ' The hire status decides where the voyage number goes in the report
                    ' constructor. "On hire" fills arguments five and six, and "On hire T/C out"
                    ' fills arguments seven and eight. Any other status sends no voyage number and
                    ' uses the voyage's own begin and end dates.
                    Select Case Voyage.Status
                        Case "On hire"
                            EngineeringReport = New clsEngineeringReport(datInitialDateTime, datFinalDateTime, "", "", Voyage.VoyageNumber, Voyage.VoyageNumber, "", "", Vessel.VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, Vessel.DatabaseConnectionString)
                            ' funExportToExcel returns 0 on any failure, and only then is this
                            ' error shown.
                            If funExportToExcel() = 0 Then XtraMessageBox.Show("Data not exported to Ms Excel. Check if Ms Excel is already installed on curent machine", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Case "On hire T/C out"
                            EngineeringReport = New clsEngineeringReport(datInitialDateTime, datFinalDateTime, "", "", "", "", Voyage.VoyageNumber, Voyage.VoyageNumber, Vessel.VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, Vessel.DatabaseConnectionString)
                            If funExportToExcel() = 0 Then XtraMessageBox.Show("Data not exported to Ms Excel. Check if Ms Excel is already installed on curent machine", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Case Else
                            EngineeringReport = New clsEngineeringReport(Voyage.DateBegin, Voyage.DateEnd, "", "", "", "", "", "", Vessel.VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, Vessel.DatabaseConnectionString)
                            If funExportToExcel() = 0 Then XtraMessageBox.Show("Data not exported to Ms Excel. Check if Ms Excel is already installed on curent machine", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Select
                    Voyage = Nothing
                End If

            Case "YearMonth"

                If XtraMessageBox.Show("Generate Engineering report for selected month?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    XtraMessageBox.Show("Exporting to Ms Excel - please wait. It can take several minutes - depends on date range.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' These locals shadow the form-level fields of the same names, so a month
                    ' export leaves the dialog's date range unchanged.
                    Dim datInitialDateTime As DateTime
                    Dim datFinalDateTime As DateTime
                    ' The month around DateEnd is built by day arithmetic, keeping DateEnd's time
                    ' of day. For DateEnd on 17 March, AddDays(-17 + 1) gives 1 March and
                    ' AddDays(-17 + 31) gives 31 March.
                    datInitialDateTime = SelectedRow.DateEnd.AddDays(-SelectedRow.DateEnd.Day + 1)
                    datFinalDateTime = SelectedRow.DateEnd.AddDays(-SelectedRow.DateEnd.Day + DateTime.DaysInMonth(SelectedRow.DateEnd.Year, SelectedRow.DateEnd.Month))
                    EngineeringReport = New clsEngineeringReport(datInitialDateTime, datFinalDateTime, "", "", "", "", "", "", Vessel.VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, Vessel.DatabaseConnectionString)
                    If funExportToExcel() = 0 Then XtraMessageBox.Show("Data not exported to Ms Excel. Check if Ms Excel is already installed on curent machine", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

        End Select
    End Sub
#End Region
#Region "Events agviewDetails"
    ''' <summary>
    ''' Works like the main view's handler, but stores the stamp in strSelectedItemStampCV rather
    ''' than strSelectedItemStampMV.
    ''' </summary>
    Private Sub agviewDetails_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles agviewDetails.FocusedRowChanged
        Try
            SelectedRow = DRCalendar.DRCalendarItemList(agviewDetails.GetDataSourceRowIndex(e.FocusedRowHandle))
            strSelectedItemStampCV = SelectedRow.DRCalendarItemStamp
            If SelectedRow.PortName <> "" Then
                Select Case flagFilterType
                    Case "N"
                        cbtPortPartlyReport.Enabled = True
                        cbtPortFullReport.Enabled = False
                        cbtOperatingReport.Enabled = False
                        mnuPortPartlyReport.Enabled = True
                        mnuPortFullReport.Enabled = False
                        mnuOperatingReport.Enabled = False
                    Case "F"
                        cbtPortPartlyReport.Enabled = True
                        cbtPortFullReport.Enabled = False
                        cbtOperatingReport.Enabled = False
                        mnuPortPartlyReport.Enabled = True
                        mnuPortFullReport.Enabled = False
                        mnuOperatingReport.Enabled = False
                    Case "O"
                        cbtPortPartlyReport.Enabled = True
                        cbtPortFullReport.Enabled = False
                        cbtOperatingReport.Enabled = False
                        mnuPortPartlyReport.Enabled = True
                        mnuPortFullReport.Enabled = False
                        mnuOperatingReport.Enabled = False
                    Case "C"
                        cbtPortPartlyReport.Enabled = False
                        cbtPortFullReport.Enabled = True
                        cbtOperatingReport.Enabled = True
                        mnuPortPartlyReport.Enabled = False
                        mnuPortFullReport.Enabled = True
                        mnuOperatingReport.Enabled = True
                End Select
            Else
                cbtPortFullReport.Enabled = False
                cbtPortPartlyReport.Enabled = False
                cbtOperatingReport.Enabled = False
                mnuPortFullReport.Enabled = False
                mnuPortPartlyReport.Enabled = False
                mnuOperatingReport.Enabled = False

            End If
        Catch ex As Exception
            procClearSelectedRow()
        End Try

    End Sub

    ''' <summary>
    ''' Moving between records in the layout view also updates the selection. A failed lookup is
    ''' ignored here: SelectedRow keeps its old value and the buttons are left as they are.
    ''' </summary>
    Private Sub agviewDetails_VisibleRecordIndexChanged(sender As Object, e As DevExpress.XtraGrid.Views.Layout.Events.LayoutViewVisibleRecordIndexChangedEventArgs) Handles agviewDetails.VisibleRecordIndexChanged
        Try
            SelectedRow = DRCalendar.DRCalendarItemList(agviewDetails.GetDataSourceRowIndex(e.VisibleRecordIndex))
            strSelectedItemStampCV = SelectedRow.DRCalendarItemStamp
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Events Toolbar"

    Private Sub cbtPrint_Click(sender As Object, e As EventArgs) Handles cbtPrint.Click
        ' The current cursor is saved so it can be restored once the preview has opened.
        Dim Watch As Cursor
        Watch = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' The document must be created before its page settings are changed and before preview.
        ' AutoFitToPagesWidth = 1 scales the calendar to one page wide.
        PrintableComponentCalendar.CreateDocument()
        PrintableComponentCalendar.PrintingSystem.Document.AutoFitToPagesWidth = 1
        ' The ribbon preview takes its look and feel from frmZALVINIA's default settings.
        PrintableComponentCalendar.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

        Cursor.Current = Watch
    End Sub
    ''' <summary>
    ''' Indexes 0 to 3 map to the filter flags N, F, O and C. Each case reloads the data through
    ''' procRefreshData before setting the controls, which follow the same per-filter rules as the
    ''' focused-row handlers.
    ''' </summary>
    Private Sub rbtgroupFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupFilter.SelectedIndexChanged
        Select Case rbtgroupFilter.SelectedIndex
            Case 0
                ' The flag is stored before the reload, so the focused-row handlers that run
                ' during it see the new filter.
                flagFilterType = "N"
                procRefreshData(flagFilterType)
                cbtOperatingReport.Enabled = True
                agviewMain.Columns("PortName").AppearanceCell.ForeColor = Color.Blue
                cbtPortPartlyReport.Enabled = True
                cbtPortFullReport.Enabled = False
                cbtOperatingReport.Enabled = False
                mnuPortPartlyReport.Enabled = True
                mnuPortFullReport.Enabled = False
                mnuOperatingReport.Enabled = False
            Case 1
                flagFilterType = "F"
                procRefreshData(flagFilterType)
                agviewMain.Columns("PortName").AppearanceCell.ForeColor = Color.Blue
                cbtPortPartlyReport.Enabled = True
                cbtPortFullReport.Enabled = False
                cbtOperatingReport.Enabled = False
                mnuPortPartlyReport.Enabled = True
                mnuPortFullReport.Enabled = False
                mnuOperatingReport.Enabled = False

            Case 2
                flagFilterType = "O"
                procRefreshData(flagFilterType)
                agviewMain.Columns("PortName").AppearanceCell.ForeColor = Color.Blue
                cbtPortPartlyReport.Enabled = True
                cbtPortFullReport.Enabled = False
                cbtOperatingReport.Enabled = False
                mnuPortPartlyReport.Enabled = True
                mnuPortFullReport.Enabled = False
                mnuOperatingReport.Enabled = False
            Case 3
                flagFilterType = "C"
                procRefreshData(flagFilterType)
                agviewMain.Columns("PortName").AppearanceCell.ForeColor = Color.Blue
                cbtPortPartlyReport.Enabled = False
                cbtPortFullReport.Enabled = True
                cbtOperatingReport.Enabled = True
                mnuPortPartlyReport.Enabled = False
                mnuPortFullReport.Enabled = True
                mnuOperatingReport.Enabled = True
        End Select
        ' The reload may leave a group row focused, with no row selected to report on.
        If SelectedRow Is Nothing Then
            cbtPortFullReport.Enabled = False
            cbtPortPartlyReport.Enabled = False
            cbtOperatingReport.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each toolbar button passes straight to its shared report procedure.
    ''' </summary>
    Private Sub cbtOperatingReport_Click(sender As Object, e As EventArgs) Handles cbtOperatingReport.Click
        procShowOperatingReport()
    End Sub

    Private Sub cbtPortPartlyReport_Click(sender As Object, e As EventArgs) Handles cbtPortPartlyReport.Click
        ' The partly and full port reports share one procedure and differ only in the mode string
        ' passed.
        procShowPortReport("Partly")
    End Sub

    Private Sub cbtPortFullReport_Click(sender As Object, e As EventArgs) Handles cbtPortFullReport.Click
        procShowPortReport("Full")
    End Sub


#End Region

    ''' <summary>
    ''' Writes EngineeringReport to a new Excel workbook saved under vessel path 5: the vessel and
    ''' range, one row per daily report with its hours, distances, engine and weather data, then the
    ''' summed results and consumptions. Returns 1 when the workbook is saved, 0 on any failure.
    ''' </summary>
    Private Function funExportToExcel() As Integer
        ' These names select the EngineeringReport item fields written to each daily-report row,
        ' in this order.
        Dim ItemColumns() As String = {"DRNumber", "DRDate", "HireStatus", "DRTypes", "TotalHoursSea", "TotalHoursManouvering", "TotalHoursAnchor", "TotalHoursPort", "TotalDistanceSea", "TotalDistanceManouvering", "CPPRunHoursSea", "CPPRevolutions", "CPPFuelIndex", "CPPSlip", "ME1RunHours", "ME2RunHours", "SGRunHours", "SGPowerConsumed", "AE1PowerConsumed", "AE2PowerConsumed", "AE3PowerConsumed", "AE4PowerConsumed", "WeatherWind", "WeatherWindForce", "WeatherSeaState", "WeatherFactor"}
        ' The helper's result becomes 1 or 0 for callers, which test for 0 to show the export
        ' error.
        Return If(funEngineeringReportToExcel(Vessel, EngineeringReport.DateBegin, EngineeringReport.DateEnd, "", ItemColumns, EngineeringReport.EngineeringReportItems.Values,
                                              EngineeringReport.EngineeringReportResults, EngineeringReport.EngineeringReportConsumptions), 1, 0)
    End Function

End Class
