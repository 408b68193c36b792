' Builds the body of a document reminder printout from a list of documents, one table row per
' document in list order. The first document fills the cells laid out in the designer, and each
' later document gets a new four-cell row appended to tabDocuments. The columns are the reference
' number in bold, the expiry date, the document name and Incharged. An empty list leaves the
' designer cells as they were drawn.
Imports DevExpress.XtraReports.UI

Public Class repReminderPrintoutDocumentSub
    Public Sub New(ByVal DocumentsList As clsDocumentList)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Dim NewFont As New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
        Dim NewFont2 As New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Regular)
        ' Index 0 is handled differently from the rest, so the designer row is filled only once.
        For FileIndex As Integer = 0 To DocumentsList.Count - 1
            If FileIndex = 0 Then
                Dim CurrentDocument As clsDocument = DocumentsList(FileIndex)
                ' Only the reference cell's font is set here; the other designer cells keep their
                ' design-time fonts.
                cellDocumentNumber.Font = NewFont
                cellDocumentNumber.Text = CurrentDocument.ReferenceNumber
                cellDocumentExpiryDate.Text = CurrentDocument.ExpiryDate.ToShortDateString
                cellDocumentTitle.Text = CurrentDocument.DocumentName
                cellDocumentOwner.Text = CurrentDocument.Incharged
                CurrentDocument = Nothing
            Else
                Dim CurrentRow As New XRTableRow
                ' The cell is added before the Select Case, so Cells(ColIndex) always refers to
                ' the cell just created.
                For ColIndex As Integer = 0 To 3
                    CurrentRow.Cells.Add(New XRTableCell)
                    Select Case ColIndex
                        Case 0
                            ' The column widths 300 + 200 + 1050 + 290 sum to 1840.
                            CurrentRow.Cells(ColIndex).WidthF = 300
                            CurrentRow.Cells(ColIndex).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            CurrentRow.Cells(ColIndex).Font = NewFont
                            ' The top border is left off because the bottom border of the row
                            ' above already draws that line.
                            CurrentRow.Cells(ColIndex).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            CurrentRow.Cells(ColIndex).Text = DocumentsList(FileIndex).ReferenceNumber
                        Case 1
                            CurrentRow.Cells(ColIndex).WidthF = 200
                            CurrentRow.Cells(ColIndex).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            CurrentRow.Cells(ColIndex).Font = NewFont2
                            CurrentRow.Cells(ColIndex).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' ToShortDateString formats the date with the current culture's short
                            ' date pattern.
                            CurrentRow.Cells(ColIndex).Text = DocumentsList(FileIndex).ExpiryDate.ToShortDateString
                        Case 2
                            CurrentRow.Cells(ColIndex).WidthF = 1050
                            CurrentRow.Cells(ColIndex).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            CurrentRow.Cells(ColIndex).Font = NewFont2
                            CurrentRow.Cells(ColIndex).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            CurrentRow.Cells(ColIndex).Text = DocumentsList(FileIndex).DocumentName
                        Case 3
                            CurrentRow.Cells(ColIndex).WidthF = 290
                            CurrentRow.Cells(ColIndex).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            CurrentRow.Cells(ColIndex).Font = NewFont2
                            CurrentRow.Cells(ColIndex).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            CurrentRow.Cells(ColIndex).Text = DocumentsList(FileIndex).Incharged
                    End Select
                Next
                ' The new row is appended after the designer row, which keeps the list order.
                Me.tabDocuments.Rows.Add(CurrentRow)
            End If
        Next
    End Sub

End Class
