' Builds a bunker-record report for one vessel and period: the constructor names the report, sets
' the table header from the event list, then adds one single-cell row per event.
Option Strict Off
Option Explicit On

Imports DevExpress.Drawing
Imports DevExpress.XtraReports.UI

Public Class repLogMRVBunkers

    Dim FontNormal As System.Drawing.Font = New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Regular)

    Public Sub New(ByVal nMRVBunkerLogReport As clsMRVBunkerEventList, ByVal nDateBegin As Date, ByVal nDateEnd As Date, ByVal nVessel As clsVessel)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Bookmark and DisplayName get the same name: today's date as yyyyMMdd, then the begin and
        ' end months padded to two digits (months 1 and 3 give "01-03"), then the vessel prefix.
        Bookmark = Date.Today.Year.ToString("0000") + Date.Today.Month.ToString("00") + Date.Today.Day.ToString("00") + "_" + nDateBegin.Month.ToString("D2") + "-" + nDateEnd.Month.ToString("D2") + "_" + nVessel.VesselPrefix + "_br"
        Me.DisplayName = Date.Today.Year.ToString("0000") + Date.Today.Month.ToString("00") + Date.Today.Day.ToString("00") + "_" + nDateBegin.Month.ToString("D2") + "-" + nDateEnd.Month.ToString("D2") + "_" + nVessel.VesselPrefix + "_br"

        With nMRVBunkerLogReport
            ' With an empty list, the header and table keep their designer content.
            If .Count <> 0 Then
                ' Only the first event's matrix is used as the header.
                Me.dettabcellHeader.Text = .ElementAt(0).BunkerRecordMatrix
                For i As Integer = 0 To .Count - 1
                    Dim dettabLogMRVEventsRow As New DevExpress.XtraReports.UI.XRTableRow
                    dettabLogMRVEventsRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell())
                    dettabLogMRVEventsRow.Cells.Item(0).BackColor = Color.Transparent
                    ' Every row shares the one FontNormal instance, converted to DXFont.
                    dettabLogMRVEventsRow.Cells.Item(0).Font = CType(FontNormal, DXFont)
                    dettabLogMRVEventsRow.Cells.Item(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                    dettabLogMRVEventsRow.Cells.Item(0).Text = .ElementAt(i).BunkerRecord
                    ' Rows are appended in list order.
                    Me.dettabLogMRVBunkers.Rows.Add(dettabLogMRVEventsRow)
                Next
            End If
        End With

    End Sub

End Class
