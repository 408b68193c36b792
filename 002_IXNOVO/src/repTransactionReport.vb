Imports DevExpress.XtraReports.UI

''' <summary>
''' Parts transactions report: the user's RTF header, the selection it was made for, then either the
''' summary per part (repTransactionReportSummarySub) or the statement of every transaction
''' (repTransactionReportDetailsSub), and the user's RTF footer. The rows go into sub-reports of up
''' to 500 rows each, one after another, like the sub-reports expect.
''' </summary>
Public Class repTransactionReport

    Public Sub New(ByVal nTransactionsReport As clsMALogTransactionsReport, ByVal nPartsForComponent As Boolean, ByVal nWithSubcomponents As Boolean, ByVal nComponentNumber As String, ByVal nPartsNumbers As ArrayList, ByVal nUsers As ArrayList, ByVal nDateFrom As Date, ByVal nDateTo As Date, ByVal nDetailedPrintout As Boolean, ByVal nRtfHeader As String, ByVal nRtfFooter As String, ByVal nVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()

        headrtfHeader.Rtf = nRtfHeader
        footrtfFooter.Rtf = nRtfFooter
        headlblVesselName.Text = nVessel.VesselName
        fotlblCreatedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

        Dim Criteria As String
        If nPartsForComponent Then
            Criteria = "Parts of component: " & nComponentNumber
            If nWithSubcomponents Then Criteria &= " with subcomponents"
        ElseIf nPartsNumbers.Count <> 0 Then
            Criteria = "Parts: " & nPartsNumbers(0).ToString & " - " & nPartsNumbers(nPartsNumbers.Count - 1).ToString
        Else
            Criteria = "Parts: -"
        End If
        If nUsers.Count = 0 Then
            Criteria &= vbLf & "Users: all"
        Else
            Criteria &= vbLf & "Users: " & String.Join(", ", nUsers.ToArray())
        End If
        Criteria &= vbLf & "Period: " & nDateFrom.ToShortDateString & " - " & nDateTo.ToShortDateString
        headlblCriteria.Text = Criteria

        headtabSummary.Visible = Not nDetailedPrintout
        headtabDetails.Visible = nDetailedPrintout

        ' The detailed statement lists the transactions of all parts in report order.
        Dim DetailsList As New ArrayList
        If nDetailedPrintout Then
            For i As Integer = 0 To nTransactionsReport.Count - 1
                For j As Integer = 0 To nTransactionsReport(i).Count - 1
                    DetailsList.Add(nTransactionsReport(i)(j))
                Next
            Next
        End If
        Dim RowsCount As Integer = If(nDetailedPrintout, DetailsList.Count, nTransactionsReport.Count)

        ' Blocks 1 to 8 hold 500 rows each; a longer list goes whole into one sub-report (block 0).
        Dim Blocks As New List(Of Integer)
        If RowsCount > 4000 Then
            Blocks.Add(0)
        Else
            For b As Integer = 1 To Math.Max(1, (RowsCount + 499) \ 500)
                Blocks.Add(b)
            Next
        End If

        Dim SubTop As Single = 0
        For Each b As Integer In Blocks
            Dim SubPlace As New XRSubreport
            SubPlace.Dpi = 254.0!
            SubPlace.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, SubTop)
            SubPlace.SizeF = New System.Drawing.SizeF(1840.0!, 63.5!)
            If nDetailedPrintout Then
                SubPlace.ReportSource = New repTransactionReportDetailsSub(DetailsList, b)
            Else
                SubPlace.ReportSource = New repTransactionReportSummarySub(nTransactionsReport, b)
            End If
            Me.Detail.Controls.Add(SubPlace)
            SubTop += 63.5!
        Next
        Me.Detail.HeightF = SubTop
    End Sub
End Class
