' Lists task enclosure titles or task document names, one per row, in a single-column report
' table. Each constructor writes the first entry into the designer's existing cell and appends a
' new one-cell row for each later entry. An empty collection leaves that cell's designer text
' unchanged.
Option Explicit On
Option Strict On

Public Class repTaskPrintoutEncDocSub

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Public Sub New(ByRef TaskEnclosures As clsTAEnclosures)
        InitializeComponent()
        ' Entries follow the collection's enumeration order, so three enclosures give the designer
        ' row plus two added rows.
        For I As Integer = 0 To TaskEnclosures.TAEnclosersCollection.Count - 1
            If I = 0 Then
                tabcellEncDocTitle.Text = TaskEnclosures.TAEnclosersCollection.ElementAt(I).Value.Title
            Else
                Dim tabRowE As New DevExpress.XtraReports.UI.XRTableRow
                tabRowE.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                tabRowE.Cells(0).WidthF = 1836
                tabRowE.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                tabRowE.Cells(0).Text = TaskEnclosures.TAEnclosersCollection.ElementAt(I).Value.Title
                tabEncDoc.Rows.Add(tabRowE)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same layout as the enclosure constructor, but each row shows the entry's
    ''' Document.DocumentName.
    ''' </summary>
    Public Sub New(ByRef TaskDocuments As clsTADocuments)
        InitializeComponent()
        For I As Integer = 0 To TaskDocuments.TADocumentsCollection.Count - 1
            If I = 0 Then
                tabcellEncDocTitle.Text = TaskDocuments.TADocumentsCollection.ElementAt(I).Value.Document.DocumentName
            Else
                Dim tabRowE As New DevExpress.XtraReports.UI.XRTableRow
                tabRowE.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                tabRowE.Cells(0).WidthF = 1836
                tabRowE.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                tabRowE.Cells(0).Text = TaskDocuments.TADocumentsCollection.ElementAt(I).Value.Document.DocumentName
                tabEncDoc.Rows.Add(tabRowE)
            End If
        Next
    End Sub

End Class
