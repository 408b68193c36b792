Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

''' <summary>
''' Maintenance summary for the technical or the electric superintendent ("Technical" or
''' "Electric"), over the last summary interval of the vessel (SummaryWeeksNumber weeks up to
''' today): overdue jobs by category, then the not active, rescheduled and period-changed jobs, the
''' job and work order reports, the active work orders and the active requisition orders, each as a
''' quantity and a list. Jobs, log entries and reports count for the positions of the summary's
''' department; work and requisition orders are split by the electric superintendent as technical
''' manager.
''' </summary>
Public Class repMaintenanceSummary

    Public Property InitialDate As Date
    Public Property FinalDate As Date

    Public Sub New(ByVal nVessel As clsVessel, ByVal nUser As clsUser, ByVal nSuperintendentType As String)
        InitializeComponent()

        FinalDate = Date.Today
        InitialDate = FinalDate.AddDays(-7 * Math.Max(1, nVessel.VesselStatus.SummaryWeeksNumber))

        ' Positions in charge in English and in Polish, as the vessel database may hold either.
        Dim Positions As New ArrayList
        Dim ElectricOnly As Boolean = (nSuperintendentType = "Electric")
        If ElectricOnly Then
            Positions.AddRange(New String() {"1st Electrician", "2nd Electrician", "1 Elektryk", "2 Elektryk"})
            headlblTitle.Text = "MAINTENANCE SUMMARY - ELECTRIC"
        Else
            Positions.AddRange(New String() {"Ch. Engineer", "1st Engineer", "2nd Engineer", "3rd Engineer", "4th Engineer", "Starszy Mechanik", "1 Mechanik", "2 Mechanik", "3 Mechanik", "4 Mechanik"})
            headlblTitle.Text = "MAINTENANCE SUMMARY - TECHNICAL"
        End If
        headlblVesselName.Text = nVessel.VesselName
        headlblPeriod.Text = "Period: " & InitialDate.ToShortDateString & " to " & FinalDate.ToShortDateString
        fotlblCreatedBy.Text = nUser.UserSignature

        Dim DatabaseConnectionString As String = nVessel.DatabaseConnectionString
        Dim VesselsConnectionString As String = nVessel.VesselsConnectionString

        '1] Overdue jobs by category; the job number's first letter gives the job type.
        Dim OverdueJobs As New clsMAJobList(True, False, False, False, "", 0, Date.Today, Positions, New ArrayList, New ArrayList, New ArrayList, "", "", nVessel.VesselStatus.DBLanguage, DatabaseConnectionString, VesselsConnectionString)
        Dim Categories As String() = {"Automation", "Checking", "Inspection", "Megatest", "Overhaul", "Renewal", "Survey", "Training"}
        For Each Category As String In Categories
            Dim Quantity As Integer = 0
            For i As Integer = 0 To OverdueJobs.Count - 1
                If OverdueJobs(i).JobNumber.StartsWith(Category.Substring(0, 1)) Then Quantity += 1
            Next
            procAddRow(tabOverdue, Category, Quantity)
        Next
        Dim CriticalQuantity As Integer = 0
        For i As Integer = 0 To OverdueJobs.Count - 1
            If OverdueJobs(i).IsCriticalEquipment Then CriticalQuantity += 1
        Next
        procAddRow(tabOverdue, "Critical equipment", CriticalQuantity)
        procAddRow(tabOverdue, "Total", OverdueJobs.Count)

        '2] - 6] Lists, each with its quantity.
        Dim NotActiveJobs As New clsMAJobList(True, False, Positions, DatabaseConnectionString, VesselsConnectionString)
        procAddRow(tabQuantities, "Not active jobs", NotActiveJobs.Count)
        procAddList(New repMaSummNotActiveJobsSub(NotActiveJobs, DatabaseConnectionString))

        Dim RescheduledJobs As New clsMAJobList(False, True, Positions, DatabaseConnectionString, VesselsConnectionString)
        procAddRow(tabQuantities, "Rescheduled jobs", RescheduledJobs.Count)
        procAddList(New repMaSummRescheduledJobsSub(RescheduledJobs, DatabaseConnectionString))

        Dim PeriodChanges As New clsMALogItemItemList(New ArrayList(New String() {"Period", "Period type"}), InitialDate, FinalDate, Positions, DatabaseConnectionString)
        procAddRow(tabQuantities, "Jobs and layouts with period changed", PeriodChanges.Count)
        procAddList(New repMaSummPeriodChanged(PeriodChanges, DatabaseConnectionString))

        If nVessel.VesselStatus.IsSummaryReports Then
            ' The reports' upper bound is the end of the final day.
            Dim JobReports As New clsMALogReportItemList(nVessel, InitialDate, FinalDate.AddDays(1), Positions)
            procAddRow(tabQuantities, "Jobs and work orders reports", JobReports.Count)
            procAddList(New repMaSummReportsJobsSub(JobReports, DatabaseConnectionString))
        End If

        If nVessel.VesselStatus.IsSummaryWO Then
            Dim ActiveWorkOrders As New clsWOWorkOrderHeaderList(nVessel, ElectricOnly, nVessel.VesselStatus.ElectSuperintendentItemStamp, False)
            procAddRow(tabQuantities, "Active work orders", ActiveWorkOrders.Count)
            procAddList(New repMaSummWOSub(ActiveWorkOrders, DatabaseConnectionString))
        End If

        If nVessel.VesselStatus.IsSummaryRO Then
            Dim ActiveRequisitionOrders As New clsRORequisitionOrderHeaderList(ElectricOnly, nVessel.VesselStatus.ElectSuperintendentItemStamp, nVessel, False)
            procAddRow(tabQuantities, "Active requisition orders", ActiveRequisitionOrders.Count)
            procAddList(New repMaSummROSub(ActiveRequisitionOrders, DatabaseConnectionString))
        End If
    End Sub

    ''' <summary>
    ''' Appends a caption/quantity row; 1455 + 400 fill the table width of 1855.
    ''' </summary>
    Private Sub procAddRow(ByVal nTable As XRTable, ByVal nCaption As String, ByVal nQuantity As Integer)
        Dim aRow As New XRTableRow
        aRow.Cells.Add(New XRTableCell)
        aRow.Cells.Add(New XRTableCell)
        aRow.Cells(0).WidthF = 1455
        aRow.Cells(0).TextAlignment = TextAlignment.MiddleLeft
        aRow.Cells(0).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
        aRow.Cells(0).Text = nCaption
        aRow.Cells(1).WidthF = 400
        aRow.Cells(1).TextAlignment = TextAlignment.MiddleCenter
        aRow.Cells(1).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
        aRow.Cells(1).Text = nQuantity.ToString
        nTable.Rows.Add(aRow)
    End Sub

    ''' <summary>
    ''' Places a list sub-report in the Detail band under the ones placed before.
    ''' </summary>
    Private Sub procAddList(ByVal nList As XtraReport)
        Dim ListPlace As New XRSubreport
        ListPlace.Dpi = 254.0!
        ListPlace.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, Me.Detail.Controls.Count * 63.5!)
        ListPlace.SizeF = New System.Drawing.SizeF(1855.0!, 63.5!)
        ListPlace.ReportSource = nList
        Me.Detail.Controls.Add(ListPlace)
        Me.Detail.HeightF = Me.Detail.Controls.Count * 63.5!
    End Sub
End Class
