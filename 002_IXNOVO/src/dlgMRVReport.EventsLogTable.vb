' Fills the "LOGTABLE" worksheet of an existing Excel workbook with the event records held in
' MRVEventsLogReport.LogMRVEventList. It drives Excel through late-bound COM automation: it starts
' Excel, opens the file, writes one row per event, then saves and closes. It reports the outcome
' as an integer rather than raising an error. On success the workbook is saved; any exception
' leads to a cleanup path that closes Excel without saving.
Imports IXNOVO.MyClass
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraSpellChecker.Parser
Imports DevExpress.Office.History
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Services
Imports DevExpress.XtraPrinting.Export.Pdf
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraPrinting
Partial Public Class dlgMRVReport
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Returns 1 after the workbook at the given path has been written and saved, and 0 if any step
    ''' throws, including the Excel start, opening the file or finding the sheet.
    ''' </summary>
    Private Function funExportMRVEventsLogReportToTable(ByVal nMRVEventsLogReportPathFile As String) As Integer
        Dim xlApp As Object
        Dim xlWrkBk As Object
        Dim xlWrkSht As Object

        Dim nRng As String = ""

        Try
            ' CreateObject needs Excel to be registered for COM on the machine; if it is not, the
            ' call throws and the method returns 0 with xlApp still Nothing.
            xlApp = CreateObject("Excel.Application")
            xlWrkBk = xlApp.Workbooks.Open(nMRVEventsLogReportPathFile)
            ' The workbook must already contain a sheet with exactly this name; otherwise this
            ' lookup throws and control goes to the cleanup path.
            xlWrkSht = xlWrkBk.Worksheets("LOGTABLE")


            Dim nbr As Integer

            ' An empty list skips the loop, so the workbook is saved unchanged and the method
            ' still returns 1. The list index maps to the sheet row as index + 3: item 0 goes to
            ' row 3, item 5 goes to row 8, and rows 1 and 2 are never written.
            For nbr = 0 To MRVEventsLogReport.LogMRVEventList.Count - 1

                ' Each event fills 32 consecutive cells, A through AF, one cell per property, so
                ' the column order here defines the sheet layout.
                nRng = "A" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).IMO
                nRng = "B" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).DateEvent
                nRng = "C" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).TimeEvent
                nRng = "D" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).VoyageFrom
                nRng = "E" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).VoyageTo
                nRng = "F" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).EventTitle
                nRng = "G" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).TimeSincePreviousReport
                nRng = "H" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).TimeAnchoring
                nRng = "I" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).Distance
                nRng = "J" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).LatitudeDegree
                nRng = "K" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).LatitudeMinutes
                nRng = "L" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).LatitudeNorthSouth
                nRng = "M" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).LongitudeDegree
                nRng = "N" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).LongitudeMinutes
                nRng = "O" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).LongitudeEastWest
                nRng = "P" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).WindForceBft
                nRng = "Q" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).CargoMt
                nRng = "R" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).Passengers
                nRng = "S" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).MEConsumptionHFO
                nRng = "T" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).MEConsumptionLFO
                nRng = "U" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).MEConsumptionMGO
                nRng = "V" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).AEConsumptionHFO
                nRng = "W" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).AEConsumptionLFO
                nRng = "X" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).AEConsumptionMGO
                nRng = "Y" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).BoilerConsumptionHFO
                nRng = "Z" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).BoilerConsumptionLFO
                ' After Z the columns continue with two-letter names, ending at AF, the 32nd
                ' column.
                nRng = "AA" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).BoilerConsumptionMGO
                nRng = "AB" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).HFOROB
                nRng = "AC" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).LFOROB
                nRng = "AD" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).MGOROB
                nRng = "AE" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).Remarks
                nRng = "AF" & (nbr + 3).ToString
                xlWrkSht.Range(nRng).Value = MRVEventsLogReport.LogMRVEventList.Item(nbr).ErrorsList

            Next nbr

            ' References are dropped in child-to-parent order, sheet, then workbook, then
            ' application, so that GC.Collect can release every COM object and let the Excel
            ' process exit.
            xlWrkSht = Nothing
            xlWrkBk.Save()
            ' Close(False) stops Excel from asking whether to save; the Save call just before it
            ' has already written the changes.
            xlWrkBk.Close(False)
            xlWrkBk = Nothing
            xlApp.Quit()
            xlApp = Nothing
            ' Forcing a collection finalizes the released COM wrappers; without it, Excel can stay
            ' running in the background after Quit.
            GC.Collect()
            Return 1
        Catch ex As Exception
            ' Cleanup closes without saving, so any cells written before the failure are discarded
            ' unless Save had already run.
            xlWrkSht = Nothing
            ' Each cleanup call has its own Try because an object may still be Nothing when an
            ' earlier step failed. A failure here must not stop the application from being quit.
            Try
                xlWrkBk.Close(False)
            Catch ex2 As Exception
            End Try
            xlWrkBk = Nothing
            Try
                xlApp.Quit()
            Catch ex1 As Exception
            End Try
            xlApp = Nothing
            GC.Collect()
            ' 0 tells the caller that the export failed; the exception itself is not passed on.
            Return 0
        End Try

    End Function

End Class
