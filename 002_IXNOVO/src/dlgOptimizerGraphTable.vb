' Dialog for viewing and editing optimal trim per Tm range: a grid and the trim chart both come
' from the same clsOPTITms list, and the comments box comes from the text passed in. One
' constructor builds that list from averaged points; the other loads stored results through a
' vessel's database connection string. Editing a Trim cell writes into the list object and redraws
' the trim chart. Focusing a row plots the averaged points whose Tm matches that row. On closing,
' the list and the comments are written back to the owning dlgOptimizer.
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Base

Public Class dlgOptimizerGraphTable

    ''' <summary>
    ''' While True, the cell-change handler does nothing; both constructors hold it True until the
    ''' grid, charts and comments are filled.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    Private flagIsNewCalculation As Boolean = False
    ''' <summary>
    ''' Tm of the focused row as text; averaged points are matched against it by string comparison,
    ''' and "" means no usable row.
    ''' </summary>
    Private flagTmSelected As String = ""
    Private arrAveragedPoints As ArrayList
    Private arrOPTITmsConnectionStrings As New ArrayList
    Private Vessels As New ArrayList
    Private OPTITms As clsOPTITms

    Public Sub New(ByVal AveragedPoints As ArrayList, ByVal RTFText As String)
        ' Init
        flagLoadingData = True
        flagIsNewCalculation = True
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        arrAveragedPoints = AveragedPoints
        ' The list is built from the averaged points here; the grid, the trim chart and later
        ' edits all share this one object.
        OPTITms = New clsOPTITms(arrAveragedPoints)
        gridOptimizationResults.DataSource = OPTITms.OPTITms
        gridOptimizationResults.MainView.RefreshData()

        ' Init the Trim Optimal graph
        graOptimizedTrim.Series.Item(0).Points.Clear()
        ' One chart point per range: the argument is the range description and the value is Trim
        ' rounded to 2 decimals, e.g. 1.2345 plots as 1.23.
        For RowIndex = 0 To OPTITms.OPTITms.Count - 1
            Dim mSeriesPoint As SeriesPoint
            mSeriesPoint = New SeriesPoint(CType(OPTITms.OPTITms(RowIndex), clsOPTITm).TmRangeDescription, {Math.Round(CType(OPTITms.OPTITms(RowIndex), clsOPTITm).Trim, 2)})
            graOptimizedTrim.Series.Item(0).Points.Add(mSeriesPoint)
        Next RowIndex

        ' End of init
        rtfOptimizationComments.Text = RTFText
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Used for stored results: the ranges are loaded through the connection string of the first
    ''' listed vessel found in frmZALVINIA.ZALVINIA.Vessels.
    ''' </summary>
    Public Sub New(ByVal AveragedPoints As ArrayList, ByVal Vessels As ArrayList, ByVal RTFText As String)
        ' Init
        flagLoadingData = True
        flagIsNewCalculation = False
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        arrAveragedPoints = AveragedPoints
        Vessels = Vessels


        arrOPTITmsConnectionStrings.Clear()
        ' Outer loop follows the order of the passed names, so index 0 of the connection list
        ' belongs to the earliest passed vessel that has a match in frmZALVINIA.ZALVINIA.Vessels.
        For iVesselgIndex = 0 To Vessels.Count - 1
            For ivessel = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(ivessel).Value.VesselName = Vessels(iVesselgIndex).ToString Then
                    arrOPTITmsConnectionStrings.Add(frmZALVINIA.ZALVINIA.Vessels.ElementAt(ivessel).Value.DatabaseConnectionString)
                End If
            Next ivessel
        Next iVesselgIndex

        ' At least one vessel must match; with none, indexing the empty list throws and the dialog
        ' is not built. When several match, only the first connection string is used.
        OPTITms = New clsOPTITms(arrOPTITmsConnectionStrings(0).ToString)
        gridOptimizationResults.DataSource = OPTITms.OPTITms
        gridOptimizationResults.MainView.RefreshData()

        ' Init the Trim Optimal graph
        graOptimizedTrim.Series.Item(0).Points.Clear()
        For RowIndex = 0 To OPTITms.OPTITms.Count - 1
            Dim mSeriesPoint As SeriesPoint
            mSeriesPoint = New SeriesPoint(CType(OPTITms.OPTITms(RowIndex), clsOPTITm).TmRangeDescription, {Math.Round(CType(OPTITms.OPTITms(RowIndex), clsOPTITm).Trim, 2)})
            graOptimizedTrim.Series.Item(0).Points.Add(mSeriesPoint)
        Next RowIndex

        ' End of init
        rtfOptimizationComments.RtfText = RTFText
        flagLoadingData = False
    End Sub

    Private Sub GridViewOptimizationResults_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewOptimizationResults.CellValueChanged
        If Not flagLoadingData Then
            Select Case e.Column.Name

                Case "colTrim"
                    ' Non-numeric input leaves the clsOPTITm value and the chart unchanged and
                    ' flags the column instead.
                    If IsNumeric(e.Value) Then
                        ' Tag records the last Trim edit's state: "" after a numeric value, "Err"
                        ' after a rejected one.
                        GridViewOptimizationResults.Tag = ""
                        ' The data-source index rather than the visible row handle is used, so the
                        ' right object is updated even when the view is sorted or filtered.
                        CType(OPTITms.OPTITms(GridViewOptimizationResults.GetFocusedDataSourceRowIndex), clsOPTITm).Trim = CSng(e.Value)
                        ' Update the Trim Optimal graph
                        graOptimizedTrim.Series.Item(0).Points.Clear()
                        For RowIndex = 0 To OPTITms.OPTITms.Count - 1
                            Dim mSeriesPoint As SeriesPoint
                            mSeriesPoint = New SeriesPoint(CType(OPTITms.OPTITms(RowIndex), clsOPTITm).TmRangeDescription, {Math.Round(CType(OPTITms.OPTITms(RowIndex), clsOPTITm).Trim, 2)})
                            graOptimizedTrim.Series.Item(0).Points.Add(mSeriesPoint)
                        Next RowIndex
                    Else 'if the value entered is not numeric
                        GridViewOptimizationResults.Tag = "Err"
                        GridViewOptimizationResults.SetColumnError(e.Column, "Numeric values only!")
                    End If

                Case "colComments"
                    ' Comments of 30000 characters or more are rejected with a column error and
                    ' the object keeps its previous comment.
                    If e.Value.ToString.Length < 30000 Then
                        CType(OPTITms.OPTITms(GridViewOptimizationResults.GetFocusedDataSourceRowIndex), clsOPTITm).Comments = e.Value.ToString
                    Else
                        GridViewOptimizationResults.SetColumnError(e.Column, "Text is to long!")
                    End If

            End Select
        End If
    End Sub

    Private Sub GridViewOptimizationResults_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewOptimizationResults.FocusedRowChanged
        Try
            ' Any failure, such as no focused row giving an invalid index, leaves the selection
            ' empty and the chart as it was.
            flagTmSelected = CType(OPTITms.OPTITms(GridViewOptimizationResults.GetFocusedDataSourceRowIndex), clsOPTITm).TmIntegrated.ToString
        Catch ex As Exception
            flagTmSelected = ""
        End Try

        If flagTmSelected <> "" Then
            graOptimizationResults.Series.Item(0).Points.Clear()
            ' Each averaged point with the selected Tm becomes one point: x is its Trim and y its
            ' fuel consumption per nautical mile, both rounded to 2 decimals.
            For rowIndex = 0 To arrAveragedPoints.Count - 1
                If CType(arrAveragedPoints(rowIndex), clsOPTIPointSingle).TmIntegrated.ToString = flagTmSelected Then
                    Dim mSeriesPoint As SeriesPoint
                    mSeriesPoint = New SeriesPoint(Math.Round(CType(arrAveragedPoints(rowIndex), clsOPTIPointSingle).Trim, 2), {Math.Round(CType(arrAveragedPoints(rowIndex), clsOPTIPointSingle).FuelSurveyCorrectionME1NM, 2)})
                    graOptimizationResults.Series.Item(0).Points.Add(mSeriesPoint)
                End If
            Next rowIndex
            graOptimizationResults.Series.Item(0).LegendText = "Tm=" & flagTmSelected & " m - Fuels consumption [kg/1NM]"
        End If
    End Sub


    Private Sub dlgOptimizerGraphTable_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Fill the OPTISettings for main form
        CType(Owner, dlgOptimizer).OPTITms = OPTITms

        Dim OptimizationCommentsLength As Integer
        ' The limit is measured on RTF markup, which is longer than the visible text.
        OptimizationCommentsLength = rtfOptimizationComments.RtfText.Length
        ' RTF markup of 30000 characters or more is replaced by its plain text, which drops the
        ' formatting.
        If OptimizationCommentsLength >= 30000 Then
            CType(Owner, dlgOptimizer).OPTISettings.Comments = rtfOptimizationComments.Text
        ElseIf OptimizationCommentsLength < 30000 Then
            CType(Owner, dlgOptimizer).OPTISettings.Comments = rtfOptimizationComments.RtfText
        End If
    End Sub

    Private Sub dlgOptimizerGraphTable_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim g As System.Drawing.Graphics = Me.CreateGraphics()
        ' At 96 DPI nothing is rescaled. Otherwise each size becomes size × 100 / DpiX, e.g. a 9
        ' pt font at 120 DPI becomes 7.5 pt.
        If (g.DpiX <> 96) Then
            ' Scale based on value of g.DpiX
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, _
                Me.Font.Size * 100 / g.DpiX)
            ' Each new font keeps only family and size, so any earlier style is dropped; only the
            ' Trim and Comments cells are made bold again.
            gridOptimizationResults.Font = New System.Drawing.Font(gridOptimizationResults.Font.FontFamily, _
                gridOptimizationResults.Font.Size * 100 / g.DpiX)
            'Main grid
            Me.colTmIntegrated.AppearanceHeader.Font = New System.Drawing.Font(Me.colTmIntegrated.AppearanceHeader.Font.FontFamily, _
                Me.colTmIntegrated.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colTmIntegrated.AppearanceCell.Font = New System.Drawing.Font(Me.colTmIntegrated.AppearanceCell.Font.FontFamily, _
                Me.colTmIntegrated.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colTmRangeDescription.AppearanceHeader.Font = New System.Drawing.Font(Me.colTmRangeDescription.AppearanceHeader.Font.FontFamily, _
                Me.colTmRangeDescription.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colTmRangeDescription.AppearanceCell.Font = New System.Drawing.Font(Me.colTmRangeDescription.AppearanceCell.Font.FontFamily, _
                Me.colTmRangeDescription.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colTrim.AppearanceHeader.Font = New System.Drawing.Font(Me.colTrim.AppearanceHeader.Font.FontFamily, _
                Me.colTrim.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colTrim.AppearanceCell.Font = New System.Drawing.Font(Me.colTrim.AppearanceCell.Font.FontFamily, _
                Me.colTrim.AppearanceCell.Font.Size * 100 / g.DpiX, System.Drawing.FontStyle.Bold)
            Me.colComments.AppearanceHeader.Font = New System.Drawing.Font(Me.colComments.AppearanceHeader.Font.FontFamily, _
                Me.colComments.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colComments.AppearanceCell.Font = New System.Drawing.Font(Me.colComments.AppearanceCell.Font.FontFamily, _
                Me.colComments.AppearanceCell.Font.Size * 100 / g.DpiX, System.Drawing.FontStyle.Bold)
        End If
        ' The Graphics from CreateGraphics was only needed for DpiX and is released here.
        g.Dispose()
    End Sub

End Class
