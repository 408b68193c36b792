' Lays out an event log report, writing each log record whose event date falls inside the report's
' own date range into one of six single-column tables in blocks of about 200. The designer-built
' tables and the fixed cells named for 201, 401, 601, 801 and 1001 must exist before the loop
' runs, which is why InitializeComponent comes first. A running counter decides which table
' receives each record, and rows are built in code with one shared font.
Imports DevExpress.XtraReports.UI
Public Class repLogMRVEvents
    ''' <summary>
    ''' Shared by every row created below, so all appended cells use the same Arial 10 regular font.
    ''' </summary>
    Dim FontNormal As New Font("Arial", 10, FontStyle.Regular)
    Public Sub New(ByVal nMRVEventsLogReport As clsLogMRVEventsReport, ByVal nDateBegin As Date, ByVal nDateEnd As Date, ByVal nVessel As clsVessel)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Dim RecordCount As Integer = 1
        Dim tLogMRVEventsReport As clsLogMRVEventsReport
        ' Same object as the parameter, and the loop reads from both names interchangeably.
        tLogMRVEventsReport = nMRVEventsLogReport

        ' The name has the form of today's date as yyyyMMdd, then an underscore, the begin and end
        ' months as two digits joined by a hyphen, then the vessel prefix and "_la".
        Me.Bookmark =
                                                  Date.Today.Year.ToString("0000") &
                                                  Date.Today.Month.ToString("00") &
                                                  Date.Today.Day.ToString("00") &
                                                  "_" &
                                                  nDateBegin.Month.ToString("D2") & "-" &
                                                  nDateEnd.Month.ToString("D2") & "_" &
                                                  nVessel.VesselPrefix & "_la"
        ' Built from exactly the same pieces as the bookmark, so the two names always match.
        Me.DisplayName =
                                                  Date.Today.Year.ToString("0000") &
                                                  Date.Today.Month.ToString("00") &
                                                  Date.Today.Day.ToString("00") &
                                                  "_" &
                                                  nDateBegin.Month.ToString("D2") & "-" &
                                                  nDateEnd.Month.ToString("D2") & "_" &
                                                  nVessel.VesselPrefix & "_la"

        ' With no events the report keeps only its names, and the designer's tables and header are
        ' left untouched.
        If tLogMRVEventsReport.LogMRVEventList.Count = 0 Then
            Exit Sub
        End If
        ' Write header.
        dettabcellHeader.Text = tLogMRVEventsReport.LogMRVEventList(0).LogRecordMatrix

        For intCont As Integer = 0 To tLogMRVEventsReport.LogMRVEventList.Count - 1 Step 1
            ' Both bounds are inclusive and come from the report object, not from nDateBegin or
            ' nDateEnd. Because And does not short-circuit, both comparisons are always evaluated.
            If nMRVEventsLogReport.LogMRVEventList(intCont).DateEvent >= nMRVEventsLogReport.DateInitial And nMRVEventsLogReport.LogMRVEventList(intCont).DateEvent <= nMRVEventsLogReport.DateFinal Then
                RecordCount += 1
                ' Each record lands in exactly one block because the count ranges below do not
                ' overlap.
                If RecordCount <= 200 Then
                    Dim oRow As New XRTableRow
                    oRow.Cells.Add(New XRTableCell)
                    oRow.Cells(0).BackColor = Color.Transparent
                    oRow.Cells(0).Font = FontNormal
                    oRow.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                    oRow.Cells(0).Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                    dettabLogMRVEvents1.Rows.Add(oRow)
                End If
                ' Each later block works the same way: its first count fills a fixed designer cell
                ' and the rest become appended rows. For example, count 201 goes into
                ' dettabCell201, and counts 202 to 400 are added to the second table.
                If RecordCount >= 201 And RecordCount <= 400 Then
                    If RecordCount = 201 Then
                        dettabCell201.Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                    Else
                        Dim oRow As New XRTableRow
                        oRow.Cells.Add(New XRTableCell)
                        oRow.Cells(0).BackColor = Color.Transparent
                        oRow.Cells(0).Font = FontNormal
                        oRow.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                        oRow.Cells(0).Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                        dettabLogMRVEvents2.Rows.Add(oRow)
                    End If
                End If
                If RecordCount >= 401 And RecordCount <= 600 Then
                    If RecordCount = 401 Then
                        dettabCell401.Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                    Else
                        Dim oRow As New XRTableRow
                        oRow.Cells.Add(New XRTableCell)
                        oRow.Cells(0).BackColor = Color.Transparent
                        oRow.Cells(0).Font = FontNormal
                        oRow.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                        oRow.Cells(0).Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                        dettabLogMRVEvents3.Rows.Add(oRow)
                    End If
                End If
                If RecordCount >= 601 And RecordCount <= 800 Then
                    If RecordCount = 601 Then
                        dettabCell601.Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                    Else
                        Dim oRow As New XRTableRow
                        oRow.Cells.Add(New XRTableCell)
                        oRow.Cells(0).BackColor = Color.Transparent
                        oRow.Cells(0).Font = FontNormal
                        oRow.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                        oRow.Cells(0).Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                        dettabLogMRVEvents4.Rows.Add(oRow)
                    End If
                End If
                If RecordCount >= 801 And RecordCount <= 1000 Then
                    If RecordCount = 801 Then
                        dettabCell801.Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                    Else
                        Dim oRow As New XRTableRow
                        oRow.Cells.Add(New XRTableCell)
                        oRow.Cells(0).BackColor = Color.Transparent
                        oRow.Cells(0).Font = FontNormal
                        oRow.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                        oRow.Cells(0).Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                        dettabLogMRVEvents5.Rows.Add(oRow)
                    End If
                End If
                ' This block has no upper limit, so every record from count 1002 on is appended to
                ' the sixth table.
                If RecordCount > 1000 Then
                    If RecordCount = 1001 Then
                        dettabCell1001.Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                    Else
                        Dim oRow As New XRTableRow
                        oRow.Cells.Add(New XRTableCell)
                        oRow.Cells(0).BackColor = Color.Transparent
                        oRow.Cells(0).Font = FontNormal
                        oRow.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                        oRow.Cells(0).Text = tLogMRVEventsReport.LogMRVEventList(intCont).LogRecord
                        dettabLogMRVEvents6.Rows.Add(oRow)
                    End If
                End If
            End If
        Next

    End Sub

End Class
