' Fills existing Excel workbooks with MRV event data through late-bound COM automation, and
' handles the dialog's export buttons and vessel-type selector. Each export function opens the
' workbook at the given path, writes one record per row from row 2 onward on a named sheet, saves
' in place and quits Excel, returning 1 on success or 0 if anything throws. The button handlers
' ask for confirmation, take a path from the shared save dialog, call an export routine and report
' the outcome from its return value. Row data is read from the MRVEventsLogReport and MRVReport
' objects.
Imports DevExpress.Utils.About
Imports System.IO

Partial Public Class dlgMRVReport
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Opens the workbook rather than creating one, so the path must name an existing file with a
    ''' sheet called "DRIEVENTS"; if not, Open or the sheet lookup throws and the function returns
    ''' 0.
    ''' </summary>
    Private Function funExportMRVEventsLogReport(ByVal nMRVEventsListPathFile As String) As Integer

        'Creates a document containing the DRI and its events list in Excel.
        'Returns 1 if the document was created successfully, 0 otherwise.

        Dim xlApp As Object
        Dim xlWorkBook As Object
        Dim xlWorkSheet As Object
        ' Rebuilt for every cell as a column letter followed by the row number, for example "C5".
        Dim CellName As String = ""

        Try

            xlApp = CreateObject("Excel.Application")
            xlWorkBook = xlApp.Workbooks.Open(nMRVEventsListPathFile)
            xlWorkSheet = xlWorkBook.Worksheets("DRIEVENTS")

            ' Entry i is written to worksheet row i + 2, so row 1 is never touched; the first
            ' entry fills A2 to L2 and the tenth fills row 11. An empty list skips the loop, and
            ' the workbook is still saved and 1 returned.
            For i As Integer = 0 To MRVEventsLogReport.LogDRIEvents.Count - 1

                CellName = "A" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).DRIItemStamp

                CellName = "B" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).DRNumber

                CellName = "C" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).DRNumberNext

                CellName = "D" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).DRICount

                CellName = "E" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).DRIType

                CellName = "F" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).DRITypeNext

                CellName = "G" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).EventType

                CellName = "H" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).EventDNV

                CellName = "I" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).EventCount

                CellName = "J" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).VoyageFrom

                CellName = "K" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).VoyageTo

                CellName = "L" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVEventsLogReport.LogDRIEvents(i).Remarks

            Next

            ' Save writes back to the same file that was opened, so whatever else the chosen
            ' workbook held stays in place.
            xlWorkBook.Save()

            xlWorkSheet = Nothing

            ' Quit ends the Excel instance started above; clearing the references and forcing a
            ' collection lets the runtime release the COM wrappers that keep the process alive.
            xlApp.Quit()
            xlApp = Nothing
            GC.Collect()

            Return 1

        Catch ex As Exception

            xlWorkSheet = Nothing

            ' Quit is wrapped on its own because xlApp is still Nothing when CreateObject itself
            ' failed; any error here is swallowed so the function still returns 0.
            Try
                xlApp.Quit()
            Catch
            End Try
            xlApp = Nothing
            GC.Collect()

            Return 0

        End Try

    End Function

    Private Function funExportMRVEvents(ByVal nMRVEventsListPathFile As String) As Integer

        'Creates a document containing the events list in Excel
        'Returns 1 if the document was created successfully, 0 otherwise
        Dim xlApp As Object
        Dim xlWorkBook As Object
        Dim xlWorkSheet As Object
        Dim CellName As String = ""

        Try

            xlApp = CreateObject("Excel.Application")
            xlWorkBook = xlApp.Workbooks.Open(nMRVEventsListPathFile)
            xlWorkSheet = xlWorkBook.Worksheets("EVENTS")

            For i As Integer = 0 To MRVReport.MRVEventsList.Count - 1

                'Columns list:
                '1 = RowCount
                '2 = DRItemDate
                '3 = DRItemNumber
                '4 = DRItemType
                '5 = PortName
                '6 = PortCode
                '7 = IsEUPort
                '8 = EventType
                '9 = EventCount

                CellName = "A" + (i + 2).ToString
                ' Column A receives the entry's Count value, which the column list above names
                ' RowCount.
                xlWorkSheet.Range(CellName).Value = MRVReport.MRVEventsList(i).Count

                CellName = "B" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVReport.MRVEventsList(i).DRItemDate

                CellName = "C" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVReport.MRVEventsList(i).DRItemNumber

                CellName = "D" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVReport.MRVEventsList(i).DRItemType

                CellName = "E" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVReport.MRVEventsList(i).PortName

                CellName = "F" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVReport.MRVEventsList(i).PortCode

                CellName = "G" + (i + 2).ToString
                ' The EU-port flag is stored as the text "T" when true and "N" otherwise, not as a
                ' boolean cell value.
                If (MRVReport.MRVEventsList(i).IsEUPort = True) Then

                    xlWorkSheet.Range(CellName).Value = "T"

                Else

                    xlWorkSheet.Range(CellName).Value = "N"


                End If

                CellName = "H" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVReport.MRVEventsList(i).EventType

                CellName = "I" + (i + 2).ToString
                xlWorkSheet.Range(CellName).Value = MRVReport.MRVEventsList(i).EventCount

            Next

            xlWorkBook.Save()

            xlWorkSheet = Nothing

            xlApp.Quit()
            xlApp = Nothing
            GC.Collect()

            Return 1

        Catch ex As Exception

            xlWorkSheet = Nothing

            Try
                xlApp.Quit()
            Catch
            End Try
            xlApp = Nothing
            GC.Collect()

            Return 0

        End Try

    End Function

    ''' <summary>
    ''' Multipurpose and general cargo ships force the monitoring-data box checked and locked;
    ''' ro-pax ships clear it and unlock it. Any other text leaves the box's state and enabled flag
    ''' as they were.
    ''' </summary>
    Private Sub cmbVesselType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVesselType.SelectedIndexChanged

        Select Case cmbVesselType.Text

            Case "Multipurpose ship"

                chkEncloseMonitoringData.Checked = True
                chkEncloseMonitoringData.Enabled = False

            Case "Ro-pax ship"

                chkEncloseMonitoringData.Checked = False
                chkEncloseMonitoringData.Enabled = True

            Case "General cargo ship"

                chkEncloseMonitoringData.Checked = True
                chkEncloseMonitoringData.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Declining the question shows the not-exported message with an information icon, while
    ''' cancelling the file dialog shows it as an error.
    ''' </summary>
    Private Sub cbtExportMRVLogTable_Click(sender As Object, e As EventArgs) Handles cbtExportMRVLogTable.Click

        If (DevExpress.XtraEditors.XtraMessageBox.Show("Export MRV log list to table?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then

            Dim nMRVLogPathFile As String = ""

            ' Reset to the desktop on every click, since the same save dialog is also used by the
            ' events-list button.
            dlgSaveConfiguration.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            If (dlgSaveConfiguration.ShowDialog() = DialogResult.OK) Then

                nMRVLogPathFile = dlgSaveConfiguration.FileName

                ' A return of 1 gives the success message; any other value is reported as not
                ' exported.
                Dim nRes As Integer = funExportMRVEventsLogReportToTable(nMRVLogPathFile)

                If (nRes = 1) Then

                    DevExpress.XtraEditors.XtraMessageBox.Show("MRV log list file exported.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else

                    DevExpress.XtraEditors.XtraMessageBox.Show("MRV log list file not exported.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            Else

                DevExpress.XtraEditors.XtraMessageBox.Show("MRV log list file not exported.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("MRV log list file not exported.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub
    ''' <summary>
    ''' Confirms, asks for a file and reports in the same way as the log-table button, but calls
    ''' funExportMRVEventsLogReport, which fills the "DRIEVENTS" sheet of the chosen file.
    ''' </summary>
    Private Sub cbtExportEventsList_Click(sender As Object, e As EventArgs) Handles cbtExportEventsList.Click

        If (DevExpress.XtraEditors.XtraMessageBox.Show("Export MRV events list?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then

            Dim nMRVLogPathFile As String = ""

            dlgSaveConfiguration.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            If (dlgSaveConfiguration.ShowDialog() = DialogResult.OK) Then

                nMRVLogPathFile = dlgSaveConfiguration.FileName

                ' The chosen path must name an existing workbook that has a "DRIEVENTS" sheet,
                ' because the export opens the file rather than creating it; otherwise it returns
                ' 0 and the error message follows.
                Dim nRes As Integer = funExportMRVEventsLogReport(nMRVLogPathFile)

                If (nRes = 1) Then

                    DevExpress.XtraEditors.XtraMessageBox.Show("MRV events list file exported.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else

                    DevExpress.XtraEditors.XtraMessageBox.Show("MRV events list file not exported.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            Else

                DevExpress.XtraEditors.XtraMessageBox.Show("MRV events list file not exported.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("MRV events list file not exported.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

End Class
