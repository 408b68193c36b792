' Builds an optimal-trim report for one vessel from data held in that vessel's database. Each
' constructor first finds the vessel's connection string and fills the vessel name, prefix and
' creator labels, then calls procLoadReport only when a non-empty connection string was found.
' procLoadReport reads the settings into the detail cells, then adds one table row and one chart
' point per item in the OPTITms list, both in list order.
Imports DevExpress.XtraReports.UI


Public Class repOPTIReport
    ''' <summary>
    ''' Used only by the first constructor, which loads the vessel record from its item stamp.
    ''' </summary>
    Private VesselSingle As New clsVessel(New clsVesselPathCollection)
    Private ConnectionString As String
    ''' <summary>
    ''' The connection string must be assigned to VesselSingle before LoadByItemStamp, because
    ''' loading reads it.
    ''' </summary>
    Public Sub New(CreatedBy As String, DatabaseConnectionString As String, VesselItemStamp As String)
        InitializeComponent()
        ConnectionString = DatabaseConnectionString
        VesselSingle.DatabaseConnectionString = ConnectionString
        VesselSingle.LoadByItemStamp(VesselItemStamp)
        detlblVesselName.Text = VesselSingle.VesselName
        detlblVesselPrefix.Text = VesselSingle.VesselPrefix
        fotlblCreatedBy.Text = CreatedBy

        ' An empty connection string skips loading, so only the vessel and creator labels get
        ' values.
        If ConnectionString <> "" Then
            procLoadReport()
        End If
    End Sub
    ''' <summary>
    ''' Finds the vessel by name in frmZALVINIA.ZALVINIA.Vessels rather than loading it from a
    ''' stamp.
    ''' </summary>
    Public Sub New(VesselName As String, CreatedBy As String)

        InitializeComponent()
        ' Every vessel is checked with no early exit, so if several share the name, the last match
        ' supplies the connection string and labels.
        For intRowVes = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1 Step 1
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(intRowVes).Value.VesselName = VesselName Then
                ConnectionString = frmZALVINIA.ZALVINIA.Vessels.ElementAt(intRowVes).Value.DatabaseConnectionString
                detlblVesselName.Text = frmZALVINIA.ZALVINIA.Vessels.ElementAt(intRowVes).Value.VesselName
                detlblVesselPrefix.Text = frmZALVINIA.ZALVINIA.Vessels.ElementAt(intRowVes).Value.VesselPrefix
            End If
        Next
        fotlblCreatedBy.Text = CreatedBy

        ' If no vessel matched, ConnectionString is still Nothing, and VB compares Nothing equal
        ' to "", so the report is not loaded.
        If ConnectionString <> "" Then
            procLoadReport()
        End If
    End Sub
    ''' <summary>
    ''' Builds its settings and trim-list objects from ConnectionString, so a constructor must set
    ''' that field before calling this.
    ''' </summary>
    Private Sub procLoadReport()
        Dim booTimetable = True
        Dim OPTISettingsSingle As New clsOPTISettings(ConnectionString)
        Dim OPTITmList As New clsOPTITms(ConnectionString)
        Dim tabOPTIData As XRTable
        With OPTISettingsSingle
            detlblGeneratedDate.Text = .DateCreated.ToShortDateString
            detrtfComments.Rtf = .Comments
            detcelDateFrom.Text = .DateFrom.ToShortDateString
            detcelDateTo.Text = .DateTo.ToShortDateString
            detcelMinHoursPassage.Text = .MinPassageHours.ToString
            ' Rounded to one decimal, e.g. 1.27 shows as 1.3.
            detcelMaxWeatherFactor.Text = Math.Round(.MaxWeatherFactor, 1)
            ' True shows "Yes" and False shows "No".
            Select Case .IsTimetable
                Case True
                    If .IsTimetable = booTimetable Then
                        detcelIsTimetable.Text = "Yes"
                    End If
                Case False
                    detcelIsTimetable.Text = "No"
            End Select
            ' Zero means no minimum mid draft, so text is shown instead of 0. Otherwise the value
            ' is rounded to two decimals, e.g. 8.456 shows as 8.46.
            If .MinTm = 0.0 Then
                detcelMinMidDraft.Text = "no restrict"
            Else
                detcelMinMidDraft.Text = Math.Round(.MinTm, 2)
            End If
            detcelDraftRangeAveraged.Text = .DraftToAverage.ToString
            detcelTrimRangeAveraged.Text = .TrimToAverage.ToString
        End With

        'subreportOPTIData
        tabOPTIData = TryCast(subreportOPTIData.ReportSource.Bands("Detail").Controls("dettabData"), XRTable)

        For intRowOPTI = 0 To OPTITmList.OPTITms.Count - 1 Step 1
            Dim rowXrTable As New XRTableRow
            ' Each row gets four cells with widths 200, 300, 300 and 1000. The cell is added
            ' before its index is used, so Cells(intCellTab) is always the cell just created.
            For intCellTab = 0 To 3 Step 1
                rowXrTable.Cells.Add(New XRTableCell)
                Select Case intCellTab
                    Case 0
                        rowXrTable.Cells(intCellTab).WidthF = 200
                        rowXrTable.Cells(intCellTab).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        rowXrTable.Cells(intCellTab).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                        rowXrTable.Cells(intCellTab).Text = Math.Round(TryCast(OPTITmList.OPTITms(intRowOPTI), clsOPTITm).TmIntegrated, 2)
                    Case 1
                        rowXrTable.Cells(intCellTab).WidthF = 300
                        rowXrTable.Cells(intCellTab).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        rowXrTable.Cells(intCellTab).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                        rowXrTable.Cells(intCellTab).Text = TryCast(OPTITmList.OPTITms(intRowOPTI), clsOPTITm).TmRangeDescription
                    Case 2
                        rowXrTable.Cells(intCellTab).WidthF = 300
                        rowXrTable.Cells(intCellTab).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        rowXrTable.Cells(intCellTab).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                        ' The trim column is the only bold column.
                        rowXrTable.Cells(intCellTab).Font = New Font("Arial", 10, FontStyle.Bold)
                        rowXrTable.Cells(intCellTab).Text = Math.Round(TryCast(OPTITmList.OPTITms(intRowOPTI), clsOPTITm).Trim, 2)
                    Case 3
                        rowXrTable.Cells(intCellTab).WidthF = 1000
                        rowXrTable.Cells(intCellTab).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                        rowXrTable.Cells(intCellTab).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                        rowXrTable.Cells(intCellTab).Text = TryCast(OPTITmList.OPTITms(intRowOPTI), clsOPTITm).Comments
                End Select
            Next
            ' The row is added only after all four cells are filled.
            tabOPTIData.Rows.Add(rowXrTable)
        Next

        ' Old points are cleared first so the chart holds exactly one point per list item.
        detgraOptimalTrim.Series(0).Points.Clear()
        For intRowOPTITmList = 0 To OPTITmList.OPTITms.Count - 1 Step 1
            ' The point's argument is the range description and its value is the trim rounded to
            ' two decimals, the same value shown in the table's third column.
            Dim seriesPoint As New DevExpress.XtraCharts.SeriesPoint(TryCast(OPTITmList.OPTITms(intRowOPTITmList), clsOPTITm).TmRangeDescription, Math.Round(TryCast(OPTITmList.OPTITms(intRowOPTITmList), clsOPTITm).Trim, 2))
            detgraOptimalTrim.Series(0).Points.Add(seriesPoint)
        Next

    End Sub

End Class
