' Menu handlers on the calendar dialog build report objects for the currently selected row and
' hand them to export functions that show the report. Both paths reset the export and import port
' collections and fill each with the row's port. They then build an operating report for the row's
' date range and call an export function, showing an error box if it returns False. The port
' report also builds fuel, oil, delivery, survey and stoppage objects before exporting. A wait
' cursor is shown while this runs, and the previous cursor is put back afterwards.
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraGantt
Imports DevExpress.XtraGantt.Base
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports IXNOVO.clsFuelCalculationArgument
Imports IXNOVO.clsFuelCalculation
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraPrinting.Native


Partial Public Class dlgDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub procShowOperatingReport()
        ' The current cursor is saved here so it can be put back once the report has been built.
        Dim savedCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Clearing first means the report covers only the selected row's port, not ports from
        ' earlier calls.
        Me.colExportPortsCollection.Clear()
        Me.colImportPortsCollection.Clear()
        With Me.SelectedRow

            Me.colExportPortsCollection.Add(.PortName)
            Me.colImportPortsCollection.Add(.PortName)

            ' The operating report uses the row's DateBegin and DateEnd, with the other filters
            ' left empty and the "A" argument fixed.
            Me.OperatingReport = New IXNOVO.clsOperatingReport(Me.colExportPortsCollection,
                                                           Me.colImportPortsCollection,
                                                           .DateBegin, .DateEnd, "A", "", "", "", "", "", "", False, Me.ConnectionString)
            If Me.funExportToOperatingReport() = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show report", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End With
        System.Windows.Forms.Cursor.Current = savedCursor
    End Sub


    ''' <summary>
    ''' ReportType comes only from the two menu handlers below, as "Partly" or "Full".
    ''' </summary>
    Private Sub procShowPortReport(ByVal ReportType As String)
        Dim savedCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Me.colExportPortsCollection.Clear()
        Me.colImportPortsCollection.Clear()
        With Me.SelectedRow

            Me.colExportPortsCollection.Add(.PortName)
            Me.colImportPortsCollection.Add(.PortName)

            Me.OperatingReport = New IXNOVO.clsOperatingReport(Me.colExportPortsCollection,
                                                           Me.colImportPortsCollection,
                                                           .DateBegin, .DateEnd, "A", "", "", "", "", "", "", False, Me.ConnectionString)

            ' These objects take DateHourBegin and DateHourEnd, while the operating report above
            ' takes DateBegin and DateEnd.
            Me.FuelsReports = New IXNOVO.clsDRFuelsTotals(.DateHourBegin, .DateHourEnd, Me.ConnectionString)
            Me.OilsReports = New IXNOVO.clsDROilsTotals(.DateHourBegin, .DateHourEnd, Me.ConnectionString)
            Me.FuelsDeliveries = New IXNOVO.clsDRFuelsDeliveries(.DateHourBegin, .DateHourEnd, Me.ConnectionString)
            Me.FuelsSurveys = New IXNOVO.clsDRFuelsSurveys(.DateHourBegin, .DateHourEnd, Me.ConnectionString)
            Me.OilsDeliveries = New IXNOVO.clsDROilsDeliveries(.DateHourBegin, .DateHourEnd, Me.ConnectionString)
            Me.OilsSurveys = New IXNOVO.clsDROilsSurveys(.DateHourBegin, .DateHourEnd, Me.ConnectionString)
            Me.Stoppages = New IXNOVO.clsDRStoppages(.DateHourBegin, .DateHourEnd, Me.ConnectionString)

            ' The export runs only after every report field has been assigned, and a False result
            ' shows the same message as the operating path.
            If Me.funExportToPortReport(ReportType) = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show report", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End With
        System.Windows.Forms.Cursor.Current = savedCursor
    End Sub


    ''' <summary>
    ''' Each menu item maps to one report path, and the port items differ only in the report type
    ''' string.
    ''' </summary>
    Private Sub mnuPortPartlyReport_Click(sender As Object, e As EventArgs) Handles mnuPortPartlyReport.Click
        Me.procShowPortReport("Partly")
    End Sub

    Private Sub mnuPortFullReport_Click(sender As Object, e As EventArgs) Handles mnuPortFullReport.Click
        Me.procShowPortReport("Full")
    End Sub

    Private Sub mnuOperatingReport_Click(sender As Object, e As EventArgs) Handles mnuOperatingReport.Click
        Me.procShowOperatingReport()
    End Sub

End Class
