Imports DevExpress.XtraReports.UI

''' <summary>
''' Sheet of part labels. The paper layout text from dlgPrintoutLabels picks the label sub-report
''' and the grid; labels fill the sheet row by row from the first label position chosen ("LBL"
''' plus a two-digit position, 01 at the top left), the places before it stay blank, and a new
''' sheet starts when one is full.
''' </summary>
Public Class repLabels

    Public Sub New(ByVal nPartsNumbers As ArrayList, ByVal nFirstLabelID As String, ByVal nPaperLayout As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String)
        InitializeComponent()

        Dim Columns As Integer = 0
        Dim Rows As Integer = 0
        Select Case nPaperLayout
            Case "A4 - 4 x 12 labels" : Columns = 4 : Rows = 12
            Case "A4 - 4 x 10 labels" : Columns = 4 : Rows = 10
            Case "A4 - 3 x 10 labels" : Columns = 3 : Rows = 10
            Case "A4 - 3 x 8 labels" : Columns = 3 : Rows = 8
            Case "A4 - 3 x 7 labels" : Columns = 3 : Rows = 7
            Case "A4 - 3 x 4 labels" : Columns = 3 : Rows = 4
            Case "A4 - 2 x 8 labels" : Columns = 2 : Rows = 8
            Case "A4 - 2 x 6 labels" : Columns = 2 : Rows = 6
            Case "A4 - 2 x 4 labels" : Columns = 2 : Rows = 4
        End Select
        ' An unknown layout prints an empty sheet.
        If Columns = 0 Then Exit Sub

        Dim FirstPosition As Integer = 1
        If nFirstLabelID IsNot Nothing AndAlso nFirstLabelID.StartsWith("LBL") AndAlso nFirstLabelID.Length >= 5 Then
            FirstPosition = CInt(nFirstLabelID.Substring(3, 2))
        End If
        If FirstPosition < 1 Or FirstPosition > Columns * Rows Then FirstPosition = 1

        ' Blank part numbers print as empty labels and only take their place on the sheet.
        Dim LabelsList As New ArrayList
        For i As Integer = 1 To FirstPosition - 1
            LabelsList.Add("")
        Next
        LabelsList.AddRange(nPartsNumbers)

        Dim Language As String = frmZALVINIA.ZALVINIA.SystemLanguage
        Dim LabelWidth As Single = 0
        Dim LabelHeight As Single = 0
        Dim SheetTop As Single = 0

        For i As Integer = 0 To LabelsList.Count - 1
            Dim Position As Integer = i Mod (Columns * Rows)
            Dim Label As XtraReport = funNewLabel(Columns, Rows, LabelsList(i).ToString, nVesselConnectionString, nVesselsConnectionString, Language)
            LabelWidth = Label.PageWidth
            LabelHeight = Label.PageHeight

            ' A full sheet ends with a page break under its last row.
            If Position = 0 And i > 0 Then
                SheetTop += Rows * LabelHeight
                Dim Break As New XRPageBreak
                Break.Dpi = 254.0!
                Break.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, SheetTop - 1)
                Me.Detail.Controls.Add(Break)
            End If

            Dim LabelPlace As New XRSubreport
            LabelPlace.Dpi = 254.0!
            LabelPlace.LocationFloat = New DevExpress.Utils.PointFloat((Position Mod Columns) * LabelWidth, SheetTop + (Position \ Columns) * LabelHeight)
            LabelPlace.SizeF = New System.Drawing.SizeF(LabelWidth, LabelHeight)
            LabelPlace.ReportSource = Label
            Me.Detail.Controls.Add(LabelPlace)
        Next

        ' The label grid is centred on the A4 sheet.
        Me.Margins = New DevExpress.Drawing.DXMargins(Math.Max(0, (Me.PageWidth - Columns * LabelWidth) / 2), Math.Max(0, (Me.PageWidth - Columns * LabelWidth) / 2), Math.Max(0, (Me.PageHeight - Rows * LabelHeight) / 2), Math.Max(0, (Me.PageHeight - Rows * LabelHeight) / 2))
        Me.Detail.HeightF = SheetTop + Rows * LabelHeight
    End Sub

    Private Function funNewLabel(ByVal nColumns As Integer, ByVal nRows As Integer, ByVal nPartNumber As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String, ByVal nLanguage As String) As XtraReport
        Select Case nColumns & "x" & nRows
            Case "4x12" : Return New repLabelsSub_4x12(nPartNumber, nVesselConnectionString, nVesselsConnectionString, nLanguage)
            Case "4x10" : Return New repLabelsSub_4x10(nPartNumber, nVesselConnectionString, nVesselsConnectionString, nLanguage)
            Case "3x10" : Return New repLabelsSub_3x10(nPartNumber, nVesselConnectionString, nVesselsConnectionString, nLanguage)
            Case "3x8" : Return New repLabelsSub_3x8(nPartNumber, nVesselConnectionString, nVesselsConnectionString, nLanguage)
            Case "3x7" : Return New repLabelsSub_3x7(nPartNumber, nVesselConnectionString, nVesselsConnectionString, nLanguage)
            Case "3x4" : Return New repLabelsSub_3x4(nPartNumber, nVesselConnectionString, nVesselsConnectionString, nLanguage)
            Case "2x8" : Return New repLabelsSub_2x8(nPartNumber, nVesselConnectionString, nVesselsConnectionString, nLanguage)
            Case "2x6" : Return New repLabelsSub_2x6(nPartNumber, nVesselConnectionString, nVesselsConnectionString, nLanguage)
            Case Else : Return New repLabelsSub_2x4(nPartNumber, nVesselConnectionString, nVesselsConnectionString, nLanguage)
        End Select
    End Function
End Class
