' Fills a report's order table from a list of requisition orders. The first order is written into
' the cells already placed in the designer-built table. Each later order gets a new four-cell row,
' built in code and appended to tabActiveRO. The cells show number, title, order date and either
' the monit date or "-".
Imports DevExpress.XtraReports.UI

Public Class repMaSummROSub


    ''' <summary>
    ''' Only builds the designer layout, so the table keeps its design-time cell text.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ROActiveList As clsRORequisitionOrderHeaderList, DatabaseConnectionString As String)
        ' This call is required by the designer.
        InitializeComponent()

        Dim FontNormal As New System.Drawing.Font("Arial", 9.75, FontStyle.Regular)
        Dim FontBold As New System.Drawing.Font("Arial", 9.75, FontStyle.Bold)

        ' An empty list skips the loop, leaving the designer cells with their design-time text.
        For I As Integer = 0 To ROActiveList.Count - 1
            ' Index 0 reuses the existing cells, so the table's first data row is never a
            ' duplicate appended row.
            If I = 0 Then
                With ROActiveList(I)
                    tabcellNumber.Text = .RequisitionOrderNumber
                    tabcellTitle.Text = .RequisitionOrderTitle
                    tabcellDateDueEnd.Text = .DateOrder.ToShortDateString
                    ' Orders without IsMonit show "-" instead of a date, which keeps the column
                    ' filled.
                    If .IsMonit Then
                        tabcellDateMonit.Text = .DateMonit.ToShortDateString
                    Else
                        tabcellDateMonit.Text = "-"
                    End If
                End With
            Else
                Dim rowTmp As New XRTableRow
                For II As Integer = 0 To 3
                    ' The cell is added before the With block, so Cells(II) always refers to the
                    ' cell just created for column II.
                    rowTmp.Cells.Add(New XRTableCell)
                    With rowTmp
                        Select Case II
                            Case 0
                                ' Column widths 280, 1135, 220 and 220 sum to 1855.
                                .Cells(II).WidthF = 280
                                .Cells(II).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                .Cells(II).Font = FontNormal
                                ' The top border is left out, so each appended row shares the
                                ' bottom line of the row above.
                                .Cells(II).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                .Cells(II).Text = ROActiveList(I).RequisitionOrderNumber
                            Case 1
                                .Cells(II).WidthF = 1135
                                .Cells(II).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                                .Cells(II).Font = FontNormal
                                .Cells(II).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                .Cells(II).Text = ROActiveList(I).RequisitionOrderTitle
                            Case 2
                                .Cells(II).WidthF = 220
                                .Cells(II).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                .Cells(II).Font = FontNormal
                                .Cells(II).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                .Cells(II).Text = ROActiveList(I).DateOrder.ToShortDateString
                            Case 3
                                .Cells(II).WidthF = 220
                                .Cells(II).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                .Cells(II).Font = FontNormal
                                .Cells(II).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                If ROActiveList(I).IsMonit Then
                                    .Cells(II).Text = ROActiveList(I).DateMonit.ToShortDateString
                                Else
                                    .Cells(II).Text = "-"
                                End If
                        End Select
                    End With
                Next

                ' Rows are appended in list order, so the printed order matches ROActiveList.
                tabActiveRO.Rows.Add(rowTmp)
            End If
        Next


        ' FontBold is not applied to any cell, so it can be released once all rows are built.
        FontBold.Dispose()
    End Sub

End Class
