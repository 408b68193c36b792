' Builds two MRV CSV exports on the desktop from a single button click: the event log (suffix _la)
' and the bunkering log (suffix _br). The click handler first calls the matching generator, then
' hands a target path to an export function that reads the shared MRVEventsLogReport or
' MRVBunkerLogReport object. Each export function starts Excel through late-bound COM and writes
' one string per row into column A, with a header row first. It then saves the workbook in CSV
' format, quits Excel and returns 1 on success or 0 on any exception.
Imports System.IO
Imports Newtonsoft.Json
Imports System.Text
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.DataAccess.Native.Excel

Partial Public Class dlgMRVReport
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' File names follow the pattern yyyyMMdd_BB-EE_prefix_la.csv, where yyyyMMdd is today and BB
    ''' and EE are the months of datDateBegin and datDateEnd. For example, a January to March period
    ''' gives "_01-03_". The bunkering log is attempted whatever happened with the event log.
    ''' </summary>
    Private Sub cbtExportLogExtract_Click(sender As Object, e As EventArgs) Handles cbtExportLogExtract.Click
        Dim strFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Dim strPathFile As String = ""
        Dim int_Error As Integer = 0

        'Generate log MRV report 
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        ' The code reads 1 as a clean log, 0 as a log that was built but holds errors, and -1 as
        ' generation failure; any other value skips straight to the bunkering step.
        int_Error = funGenerateMRVLogAll()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        ' The splash form is closed before any message box, so the messages are not hidden behind
        ' the wait screen.
        If int_Error = 1 Then
            ' Export logs to Pulpit directory
            strPathFile = strFolder & "\" & Date.Today.Year.ToString("0000") & Date.Today.Month.ToString("00") & Date.Today.Day.ToString("00") & "_" &
                            datDateBegin.Month.ToString("D2") & "-" & datDateEnd.Month.ToString("D2") & "_" & Vessel.VesselPrefix & "_la.csv"
            If funExportMRVLogAll(strPathFile) = 1 Then
                XtraMessageBox.Show("MRV log exported and saved on Pulpit with name:" & vbLf & strPathFile, "Info",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("MRV log not exported.", "Info",
                                    MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
        ElseIf int_Error = 0 Then
            ' File.Create overwrites an existing file of the same name, so running the export
            ' twice on one day for the same months replaces the earlier error list.
            Dim fs As FileStream = File.Create(strFolder & "\" & Date.Today.Year.ToString("0000") & Date.Today.Month.ToString("00") & Date.Today.Day.ToString("00") & "_" &
                                datDateBegin.Month.ToString("D2") & "-" & datDateEnd.Month.ToString("D2") & "_" & Vessel.VesselPrefix & "_la.txt")
            Dim info As Byte() =
            New UTF8Encoding(True).GetBytes(MRVEventsLogReport.ErrorsLog)
            fs.Write(info, 0, info.Length)
            fs.Close()

            ' Even when entries have errors, the CSV is still exported, and the error notice is
            ' shown only after the export result.
            strPathFile = strFolder & "\" & Date.Today.Year.ToString("0000") & Date.Today.Month.ToString("00") & Date.Today.Day.ToString("00") & "_" &
                            datDateBegin.Month.ToString("D2") & "-" & datDateEnd.Month.ToString("D2") & "_" & Vessel.VesselPrefix & "_la.csv"

            ' Export logs to Pulpit directory
            If funExportMRVLogAll(strPathFile) = 1 Then
                XtraMessageBox.Show("MRV log exported and saved on Pulpit with name:" & vbLf & strPathFile, "",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("MRV log not exported.", "",
                        MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If

            ' Only the file name is shown here; the file sits in the desktop folder held in
            ' strFolder.
            XtraMessageBox.Show("There are errors in MRV log entries. See details in " & Date.Today.Year.ToString("0000") & Date.Today.Month.ToString("00") & Date.Today.Day.ToString("00") & "_" &
                                datDateBegin.Month.ToString("D2") & "-" & datDateEnd.Month.ToString("D2") & "_" & Vessel.VesselPrefix & "_la.txt file", "",
                    MessageBoxButtons.OK, MessageBoxIcon.Stop)

        ElseIf int_Error = -1 Then
            ' With -1, no event CSV or error text file is written.
            XtraMessageBox.Show("Unable to generate MRV all log entries.", "",
                    MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If

        ' Generate Bunker event log report
        If funGenerateMRVBunkerLog() = 0 Then
            XtraMessageBox.Show("Unable to export MRV bunkering log.", "",
                        MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        Else
            ' Export logs to Pulpit directory
            strPathFile = strFolder & "\" & Date.Today.Year.ToString("0000") & Date.Today.Month.ToString("00") & Date.Today.Day.ToString("00") & "_" &
                            datDateBegin.Month.ToString("D2") & "-" & datDateEnd.Month.ToString("D2") & "_" & Vessel.VesselPrefix & "_br.csv"
            If funExportMRVBunkeringLog(strPathFile) = 1 Then
                XtraMessageBox.Show("MRV bunkering log exported and saved on Pulpit with name:" & vbLf & strPathFile, "",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("MRV bunkering log not exported.", "",
                                    MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns 1 or 0. The header comes from the first record's BunkerRecordMatrix at A1, and
    ''' record i goes to row i+2. For example, three records give the header in A1 and data in A2 to
    ''' A4. An empty list writes nothing and still saves a blank CSV.
    ''' </summary>
    Private Function funExportMRVBunkeringLog(nMRVBunkerLogPathFile As String) As Integer
        Dim objApp As Object
        Dim objBook As Object

        Dim objSheets As Object

        Dim strRange As String = ""
        Try
            ' Excel must be installed, because CreateObject fails otherwise and the Catch block
            ' returns 0.
            objApp = CreateObject("Excel.Application")
            objBook = objApp.Workbooks.Add
            ' The sheet is fetched by the Polish default name for a new workbook. If no sheet has
            ' that name, the lookup throws and the function returns 0.
            objSheets = objBook.Worksheets("Arkusz1") ' Polish language
            objSheets.Name = Date.Today.Year.ToString("0000") & Date.Today.Month.ToString("00") & Date.Today.Day.ToString("00") & "_" &
                           Vessel.VesselPrefix & "_br"
            ' Each cell value is a single string, so each CSV line is whatever text the record
            ' already holds.
            For ind_event = 0 To MRVBunkerLogReport.Count - 1
                If ind_event = 0 Then
                    strRange = "A1"
                    CType(objSheets.Range(strRange), Object).Value =
                       MRVBunkerLogReport.Item(ind_event).BunkerRecordMatrix

                    strRange = "A" & (ind_event + 2).ToString
                    CType(objSheets.Range(strRange), Object).Value =
                        MRVBunkerLogReport.Item(ind_event).BunkerRecord
                Else
                    strRange = "A" & (ind_event + 2).ToString
                    CType(objSheets.Range(strRange), Object).Value =
                        MRVBunkerLogReport.Item(ind_event).BunkerRecord

                End If
            Next

            ' With alerts off, SaveAs overwrites an existing file of the same name without a
            ' prompt.
            objApp.DisplayAlerts = False
            ' Format code 6 is Excel's CSV file format, which keeps only the active sheet.
            objBook.saveas(nMRVBunkerLogPathFile, 6)

            ' References are cleared and GC.Collect is run after Quit so the COM wrappers are
            ' released and the Excel process can end.
            objSheets = Nothing
            objBook = Nothing
            objApp.Quit()
            objApp = Nothing
            GC.Collect()

            funExportMRVBunkeringLog = 1
        Catch ex As Exception

            objSheets = Nothing
            objBook = Nothing
            ' objApp may be Nothing if CreateObject itself failed, so Quit is wrapped in its own
            ' Try to keep the function returning 0 instead of throwing.
            Try
                objApp.Quit()
            Catch exquit As Exception
            End Try

            objApp = Nothing
            GC.Collect()

            funExportMRVBunkeringLog = 0

        End Try
    End Function
    ''' <summary>
    ''' Merges voyage-leg events and port-stay unberthed events into one list ordered by EventCount.
    ''' A duplicate EventCount makes Add throw, which gives 0. The loops below look events up by key
    ''' from 1 to Count, so the keys must be exactly 1..N; a gap throws and also gives 0.
    ''' </summary>
    Private Function funExportMRVLog(nMRVLogPathFile As String) As Integer
        Dim objApp As Object
        Dim objBook As Object

        Dim objSheets As Object

        Dim strRange As String = ""
        Dim srtList_Log_events As SortedList(Of Integer, clsMRVLogEvent)
        Try
            objApp = CreateObject("Excel.Application")
            objBook = objApp.Workbooks.Add
            objSheets = objBook.Worksheets("Arkusz1") ' Polish language
            objSheets.Name = Date.Today.Year.ToString("0000") & Date.Today.Month.ToString("00") & Date.Today.Day.ToString("00") & "_" &
                           Vessel.VesselPrefix & "_la"
            ' sort events
            srtList_Log_events = New SortedList(Of Integer, clsMRVLogEvent)
            For ind_la = 0 To MRVReport.VoyageLegs.Count - 1
                srtList_Log_events.Add(MRVReport.VoyageLegs.Item(ind_la).EventCount, MRVReport.VoyageLegs.Item(ind_la).MRVLogEvent)
            Next

            For ind_la = 0 To MRVReport.PortStays.Count - 1
                srtList_Log_events.Add(MRVReport.PortStays.Item(ind_la).EventCount, MRVReport.PortStays.Item(ind_la).MRVLogEventUnberthed)
            Next

            ' change event tilte for last pkt
            For ind_event = 1 To srtList_Log_events.Count
                ' When event k is a departure, event k-1 is retitled "Arrival" and its log text is
                ' rebuilt. For example, with events 1 Departure, 2 At sea and 3 Departure, event 2
                ' becomes Arrival. The check ind_event > 1 keeps event 1 from reaching key 0.
                If srtList_Log_events(ind_event).EventTitle = "Departure" And ind_event > 1 Then
                    srtList_Log_events(ind_event - 1).EventTitle = "Arrival"
                    srtList_Log_events(ind_event - 1).GenerateLogEntry()
                End If
            Next

            ' The header comes from event 1's LogRecordMatrix at A1, and event k goes to row k+1.
            For ind_event = 1 To srtList_Log_events.Count
                If ind_event = 1 Then
                    strRange = "A1"
                    CType(objSheets.Range(strRange), Object).Value =
                        srtList_Log_events.Item(ind_event).LogRecordMatrix

                    strRange = "A" & (ind_event + 1).ToString
                    CType(objSheets.Range(strRange), Object).Value =
                        srtList_Log_events.Item(ind_event).LogRecord
                Else
                    strRange = "A" & (ind_event + 1).ToString
                    CType(objSheets.Range(strRange), Object).Value =
                        srtList_Log_events.Item(ind_event).LogRecord
                End If
            Next

            objBook.saveas(nMRVLogPathFile, 6)

            objSheets = Nothing
            objBook = Nothing
            objApp.Quit()
            objApp = Nothing
            GC.Collect()

            funExportMRVLog = 1
        Catch ex As Exception

            objSheets = Nothing
            objBook = Nothing
            Try
                objApp.Quit()
            Catch exquit As Exception
            End Try

            objApp = Nothing
            GC.Collect()

            funExportMRVLog = 0

        End Try
    End Function
    ''' <summary>
    ''' The header is taken from the first list item and written at A1 whether or not that item
    ''' falls in the date range. Only events whose DateEvent lies between DateInitial and DateFinal,
    ''' both ends included, are written.
    ''' </summary>
    Private Function funExportMRVLogAll(nMRVLogPathFile As String) As Integer
        Dim objApp As Object
        Dim objBook As Object

        Dim objSheets As Object

        Dim strRange As String = ""
        Dim ind_event As Integer
        Try
            objApp = CreateObject("Excel.Application")
            ' Alerts are switched off before any workbook work, so the later SaveAs replaces an
            ' existing file silently.
            objApp.DisplayAlerts = False
            objBook = objApp.Workbooks.Add
            objSheets = objBook.Worksheets("Arkusz1") ' Polish language
            objSheets.Name = Date.Today.Year.ToString("0000") & Date.Today.Month.ToString("00") & Date.Today.Day.ToString("00") & "_" &
                           Vessel.VesselPrefix & "_la"

            ' The row counter starts at 1 and is bumped before each write, so kept events fill
            ' rows 2, 3 and on without gaps. For example, items dated in, out and in the range
            ' land in rows 2 and 3.
            ind_event = 1

            For ind = 0 To MRVEventsLogReport.LogMRVEventList.Count - 1
                If ind = 0 Then
                    strRange = "A1"
                    CType(objSheets.Range(strRange), Object).Value =
                        MRVEventsLogReport.LogMRVEventList.Item(ind).LogRecordMatrix
                End If

                If MRVEventsLogReport.LogMRVEventList.Item(ind).DateEvent >= MRVEventsLogReport.DateInitial And
                    MRVEventsLogReport.LogMRVEventList.Item(ind).DateEvent <= MRVEventsLogReport.DateFinal Then
                    ind_event = ind_event + 1
                    strRange = "A" & (ind_event).ToString
                    CType(objSheets.Range(strRange), Object).Value =
                        MRVEventsLogReport.LogMRVEventList.Item(ind).LogRecord
                End If
            Next

            ' The saved CSV may hold only the header line if no event falls within the dates.
            objBook.saveas(nMRVLogPathFile, 6)

            objSheets = Nothing
            objBook = Nothing
            objApp.Quit()
            objApp = Nothing
            GC.Collect()

            funExportMRVLogAll = 1
        Catch ex As Exception

            objSheets = Nothing
            objBook = Nothing
            Try
                objApp.Quit()
            Catch exquit As Exception
            End Try

            objApp = Nothing
            GC.Collect()

            funExportMRVLogAll = 0

        End Try
    End Function

End Class
