' The form's jobs grid: this code scales fonts on screens that are not at 96 DPI, reloads and
' refocuses a job row by its item stamp, picks a progress-bar colour from a job's percentage, and
' opens job dialogs or log report windows. The state they share is SelectedJobItemStamp, JobsList
' and the frame registry entry "MEGATE" plus the vessel stamp, whose "gridJobs" key is rewritten
' before each action. Each action reads the focused row, stores its stamp, updates that key and
' calls procSetUpButtons. It then opens a window only if ManageFrame allows it, and otherwise
' shows a message. RefreshDataJobs ends by calling RemoteSelectJob, so the refreshed job is
' focused again.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils

Partial Public Class frmMegatestReport

    ''' <summary>
    ''' Scales the fonts, applies the form size and buttons, groups the grid, then clears
    ''' flagLoadingData as the last step, after the grouping is in place.
    ''' </summary>
    Private Sub frmMegatestReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim g As Drawing.Graphics = Me.CreateGraphics()
        ' At 96 DPI nothing is rescaled. Otherwise each font is rebuilt at size times 100 / DpiX,
        ' so at 120 DPI a 10 pt font becomes 10 * 100 / 120 ≈ 8.33 pt.
        If g.DpiX <> 96 Then
            Me.Font = New Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            ' The popup menu uses 96 rather than 100 as the numerator, so at 120 DPI a 10 pt menu
            ' font becomes 10 * 96 / 120 = 8 pt.
            Me.popmnuJobs.Font = New Drawing.Font(Me.popmnuJobs.Font.FontFamily, Me.popmnuJobs.Font.Size * 96 / g.DpiX)
            Me.gboxCommands.AppearanceCaption.Font = New Drawing.Font(Me.gboxCommands.AppearanceCaption.Font.FontFamily, Me.gboxCommands.AppearanceCaption.Font.Size * 100 / g.DpiX)
            Me.gboxX.AppearanceCaption.Font = New Drawing.Font(Me.gboxX.AppearanceCaption.Font.FontFamily, Me.gboxX.AppearanceCaption.Font.Size * 100 / g.DpiX)
            Me.cbtEditJob.Font = New Drawing.Font(Me.cbtEditJob.Font.FontFamily, Me.cbtEditJob.Font.Size * 100 / g.DpiX)
            Me.cbtViewJob.Font = New Drawing.Font(Me.cbtViewJob.Font.FontFamily, Me.cbtViewJob.Font.Size * 100 / g.DpiX)
            Me.cbtReportsForSelectedJob.Font = New Drawing.Font(Me.cbtReportsForSelectedJob.Font.FontFamily, Me.cbtReportsForSelectedJob.Font.Size * 100 / g.DpiX)
            Me.cbtReportsForFilteredJobs.Font = New Drawing.Font(Me.cbtReportsForFilteredJobs.Font.FontFamily, Me.cbtReportsForFilteredJobs.Font.Size * 100 / g.DpiX)
            Me.cbtLastReportForFilteredJobs.Font = New Drawing.Font(Me.cbtLastReportForFilteredJobs.Font.FontFamily, Me.cbtLastReportForFilteredJobs.Font.Size * 100 / g.DpiX)
            Me.cbtLastReportNotPassed.Font = New Drawing.Font(Me.cbtLastReportNotPassed.Font.FontFamily, Me.cbtLastReportNotPassed.Font.Size * 100 / g.DpiX)
            Me.cbtShowInReminder.Font = New Drawing.Font(Me.cbtShowInReminder.Font.FontFamily, Me.cbtShowInReminder.Font.Size * 100 / g.DpiX)
            Me.cbtPrintReport.Font = New Drawing.Font(Me.cbtPrintReport.Font.FontFamily, Me.cbtPrintReport.Font.Size * 100 / g.DpiX)
            Me.cbtPrintChecklist.Font = New Drawing.Font(Me.cbtPrintChecklist.Font.FontFamily, Me.cbtPrintChecklist.Font.Size * 100 / g.DpiX)
            Me.cbtPrintTestMetods.Font = New Drawing.Font(Me.cbtPrintTestMetods.Font.FontFamily, Me.cbtPrintTestMetods.Font.Size * 100 / g.DpiX)
            Me.gridJobs.Font = New Drawing.Font(Me.gridJobs.Font.FontFamily, Me.gridJobs.Font.Size * 100 / g.DpiX)
            Me.GridBand1.AppearanceHeader.Font = New Drawing.Font(Me.GridBand1.AppearanceHeader.Font.FontFamily, Me.GridBand1.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.gridBand2.AppearanceHeader.Font = New Drawing.Font(Me.gridBand2.AppearanceHeader.Font.FontFamily, Me.gridBand2.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.BandedGridViewJobs.Appearance.GroupPanel.Font = New Drawing.Font(Me.BandedGridViewJobs.Appearance.GroupPanel.Font.FontFamily, Me.BandedGridViewJobs.Appearance.GroupPanel.Font.Size * 100 / g.DpiX)
            Me.BandedGridViewJobs.Appearance.GroupButton.Font = New Drawing.Font(Me.BandedGridViewJobs.Appearance.GroupButton.Font.FontFamily, Me.BandedGridViewJobs.Appearance.GroupButton.Font.Size * 100 / g.DpiX)
            ' The Font(family, size) constructor gives a regular style, so Bold is passed here to
            ' keep group rows bold. The other rebuilt fonts come out regular.
            Me.BandedGridViewJobs.Appearance.GroupRow.Font = New Drawing.Font(Me.BandedGridViewJobs.Appearance.GroupRow.Font.FontFamily, Me.BandedGridViewJobs.Appearance.GroupRow.Font.Size * 100 / g.DpiX, Drawing.FontStyle.Bold)
            Me.colCriticalEquipmentNumber.AppearanceHeader.Font = New Drawing.Font(Me.colCriticalEquipmentNumber.AppearanceHeader.Font.FontFamily, Me.colCriticalEquipmentNumber.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colCriticalEquipmentNumber.AppearanceCell.Font = New Drawing.Font(Me.colCriticalEquipmentNumber.AppearanceCell.Font.FontFamily, Me.colCriticalEquipmentNumber.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colLayoutNumber.AppearanceHeader.Font = New Drawing.Font(Me.colLayoutNumber.AppearanceHeader.Font.FontFamily, Me.colLayoutNumber.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colLayoutNumber.AppearanceCell.Font = New Drawing.Font(Me.colLayoutNumber.AppearanceCell.Font.FontFamily, Me.colLayoutNumber.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colNumberJob.AppearanceHeader.Font = New Drawing.Font(Me.colNumberJob.AppearanceHeader.Font.FontFamily, Me.colNumberJob.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colNumberJob.AppearanceCell.Font = New Drawing.Font(Me.colNumberJob.AppearanceCell.Font.FontFamily, Me.colNumberJob.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colTitleJob.AppearanceHeader.Font = New Drawing.Font(Me.colTitleJob.AppearanceHeader.Font.FontFamily, Me.colTitleJob.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colTitleJob.AppearanceCell.Font = New Drawing.Font(Me.colTitleJob.AppearanceCell.Font.FontFamily, Me.colTitleJob.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colComponentTitle.AppearanceHeader.Font = New Drawing.Font(Me.colComponentTitle.AppearanceHeader.Font.FontFamily, Me.colComponentTitle.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colComponentTitle.AppearanceCell.Font = New Drawing.Font(Me.colComponentTitle.AppearanceCell.Font.FontFamily, Me.colComponentTitle.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colComponentTitleEng.AppearanceHeader.Font = New Drawing.Font(Me.colComponentTitleEng.AppearanceHeader.Font.FontFamily, Me.colComponentTitleEng.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colComponentTitleEng.AppearanceCell.Font = New Drawing.Font(Me.colComponentTitleEng.AppearanceCell.Font.FontFamily, Me.colComponentTitleEng.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colComponentRemarks.AppearanceHeader.Font = New Drawing.Font(Me.colComponentRemarks.AppearanceHeader.Font.FontFamily, Me.colComponentRemarks.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colComponentRemarks.AppearanceCell.Font = New Drawing.Font(Me.colComponentRemarks.AppearanceCell.Font.FontFamily, Me.colComponentRemarks.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.mycolDue.AppearanceHeader.Font = New Drawing.Font(Me.mycolDue.AppearanceHeader.Font.FontFamily, Me.mycolDue.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.mycolDue.AppearanceCell.Font = New Drawing.Font(Me.mycolDue.AppearanceCell.Font.FontFamily, Me.mycolDue.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.mycolPercentGone.AppearanceHeader.Font = New Drawing.Font(Me.mycolPercentGone.AppearanceHeader.Font.FontFamily, Me.mycolPercentGone.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.mycolPercentGone.AppearanceCell.Font = New Drawing.Font(Me.mycolPercentGone.AppearanceCell.Font.FontFamily, Me.mycolPercentGone.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colAPNNumber.AppearanceHeader.Font = New Drawing.Font(Me.colAPNNumber.AppearanceHeader.Font.FontFamily, Me.colAPNNumber.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colAPNNumber.AppearanceCell.Font = New Drawing.Font(Me.colAPNNumber.AppearanceCell.Font.FontFamily, Me.colAPNNumber.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colAPNCode.AppearanceHeader.Font = New Drawing.Font(Me.colAPNCode.AppearanceHeader.Font.FontFamily, Me.colAPNCode.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colAPNCode.AppearanceCell.Font = New Drawing.Font(Me.colAPNCode.AppearanceCell.Font.FontFamily, Me.colAPNCode.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.mycolAPNValue.AppearanceHeader.Font = New Drawing.Font(Me.mycolAPNValue.AppearanceHeader.Font.FontFamily, Me.mycolAPNValue.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.mycolAPNValue.AppearanceCell.Font = New Drawing.Font(Me.mycolAPNValue.AppearanceCell.Font.FontFamily, Me.mycolAPNValue.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colAPNUnit.AppearanceHeader.Font = New Drawing.Font(Me.colAPNUnit.AppearanceHeader.Font.FontFamily, Me.colAPNUnit.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colAPNUnit.AppearanceCell.Font = New Drawing.Font(Me.colAPNUnit.AppearanceCell.Font.FontFamily, Me.colAPNUnit.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colAPNFunction.AppearanceHeader.Font = New Drawing.Font(Me.colAPNFunction.AppearanceHeader.Font.FontFamily, Me.colAPNFunction.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colAPNFunction.AppearanceCell.Font = New Drawing.Font(Me.colAPNFunction.AppearanceCell.Font.FontFamily, Me.colAPNFunction.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colAPNLocation.AppearanceHeader.Font = New Drawing.Font(Me.colAPNLocation.AppearanceHeader.Font.FontFamily, Me.colAPNLocation.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colAPNLocation.AppearanceCell.Font = New Drawing.Font(Me.colAPNLocation.AppearanceCell.Font.FontFamily, Me.colAPNLocation.AppearanceCell.Font.Size * 100 / g.DpiX)
        End If
        ' The Graphics from CreateGraphics is needed only to read DpiX and is released once
        ' scaling is done.
        g.Dispose()

        ' Runs after the font rescaling, so the form size is applied to the already scaled
        ' controls.
        Call modCom.GetFormSize(Me, False)
        Call procSetUpButtons()

        ' Makes DeviceTitle the first grouping level, so the grid shows group rows as well as job
        ' rows.
        Me.BandedGridViewJobs.Columns("DeviceTitle").GroupIndex = 0

        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Reloads only the first job in JobsList whose ItemStamp matches. It then rebinds the grid and
    ''' records SelectedJob even when no job matched.
    ''' </summary>
    Sub RefreshDataJobs(ByVal SelectedJob As String)

        Dim L As Integer
        Dim i As Integer

        L = JobsList.Count - 1
        For i = 0 To L
            ' Linear search by stamp; Exit For stops after the first match, so a duplicate stamp
            ' later in the list is not reloaded.
            If JobsList(i).ItemStamp = SelectedJob Then
                JobsList(i).LoadByItemStamp(JobsList(i).ItemStamp)
                Exit For
            End If
        Next i

        ' Reassigning the data source and then calling RefreshData makes the grid re-read the
        ' object that LoadByItemStamp just updated.
        Me.gridJobs.DataSource = JobsList
        Me.gridJobs.MainView.RefreshData()

        Me.SelectedJobItemStamp = SelectedJob
        ' Keeps this form's "gridJobs" registry key equal to SelectedJobItemStamp before the row
        ' is refocused.
        frmZALVINIA.ZALVINIA.Frames("MEGATE" & Me.Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = Me.SelectedJobItemStamp

        RemoteSelectJob(SelectedJobItemStamp)

    End Sub

    ''' <summary>
    ''' Focuses the grid row whose ItemStamp column display text equals SelectedJob, searching from
    ''' row handle 0.
    ''' </summary>
    Sub RemoteSelectJob(ByVal SelectedJob As String)

        Dim Loc As Integer = 0
        Dim Col As GridColumn

        Col = BandedGridViewJobs.Columns("ItemStamp")
        Try
            Me.SelectedJobItemStamp = SelectedJob
            ' LocateByDisplayText returns Int32.MinValue when no row matches. If the call throws,
            ' the exception is swallowed and Loc keeps its initial 0, so row handle 0 is focused.
            Loc = BandedGridViewJobs.LocateByDisplayText(0, Col, Me.SelectedJobItemStamp)
        Catch ex As Exception
        End Try

        ' With no match, the focus is left where it was.
        If Loc <> System.Int32.MinValue Then
            BandedGridViewJobs.FocusedRowHandle = Loc
        End If

    End Sub

    ''' <summary>
    ''' Maps a job's PercentGone to Green, Orange or Red. Job types with PeriodType "H" use
    ''' RunHoursAlert as the orange threshold; every other type uses 100 as the threshold.
    ''' </summary>
    Private Function funSetCellProgBarColour(JobReported As clsMAJob) As System.Drawing.Color
        Dim retColor As System.Drawing.Color

        Dim Col As String = ""
        With JobReported
            ' Example for "H" with RunHoursAlert 90: a value of 50 gives green, 95 or 100 give
            ' orange, and 101 gives red. The ranges do not overlap, so at most one of the three
            ' tests sets Col.
            If .PeriodType = "H" Then
                If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then Col = "G" 'Green colour
                If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then Col = "O" 'Orange colour
                If .PercentGone > 100 Then Col = "R" 'Red colour
            Else
                ' For other types only exactly 100 is orange: 99 is green and 101 is red.
                If .PercentGone >= 0 And .PercentGone < 100 Then Col = "G" 'Green colour
                If .PercentGone = 100 Then Col = "O" 'Orange colour
                If .PercentGone > 100 Then Col = "R" 'Red colour
            End If
        End With
        ' A negative PercentGone leaves Col empty, so no case matches and retColor is returned as
        ' the default Color value.
        Select Case Col
            Case "G" : retColor = Drawing.Color.Green
            Case "O" : retColor = Drawing.Color.Orange
            Case "R" : retColor = Drawing.Color.Red
        End Select

        Return retColor
    End Function

    ''' <summary>
    ''' Opens the job dialog in "View" mode for the focused row's job, as a modeless window owned by
    ''' this form.
    ''' </summary>
    Private Sub procViewJob()

        ' GetFocusedDataSourceRowIndex gives the data-source index rather than the visible row
        ' handle, so it is safe to use as an index into JobsList only while the grid is bound to
        ' JobsList. Int32.MinValue means no data row is focused.
        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> System.Int32.MinValue Then
            Me.SelectedJobItemStamp = JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedJobItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("MEGATE" & Me.Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = Me.SelectedJobItemStamp
        Call procSetUpButtons()

        ' ManageFrame is asked for a "JOBDLG" slot for this vessel, passing 2 and "View". A False
        ' result means no window is opened and the user is told.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Me.Vessel.ItemStamp, 2, "View") Then
            ' The dialog receives a new clsMAJob built from the stamp and the vessel's connection
            ' strings, not the object held in JobsList.
            Dim AJob As New clsMAJob(Me.SelectedJobItemStamp, Me.Vessel.DatabaseConnectionString, Me.Vessel.VesselsConnectionString, True)
            Dim FormDialog As New dlgJobNewEdit(AJob, Me.Vessel, "View", "MegatestReport")
            FormDialog.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as procViewJob, but "Edit" is passed both to ManageFrame and to the dialog.
    ''' </summary>
    Private Sub procEditJob()

        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> System.Int32.MinValue Then
            Me.SelectedJobItemStamp = JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedJobItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("MEGATE" & Me.Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = Me.SelectedJobItemStamp
        Call procSetUpButtons()

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Me.Vessel.ItemStamp, 2, "Edit") Then
            Dim AJob As New clsMAJob(Me.SelectedJobItemStamp, Me.Vessel.DatabaseConnectionString, Me.Vessel.VesselsConnectionString, True)
            Dim FormDialog As New dlgJobNewEdit(AJob, Me.Vessel, "Edit", "MegatestReport")
            FormDialog.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        End If


    End Sub

    ''' <summary>
    ''' Opens the log reports window filtered to the focused job's number.
    ''' </summary>
    Private Sub procReportsForSelectedJob()

        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> System.Int32.MinValue Then
            Me.SelectedJobItemStamp = Me.JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedJobItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("MEGATE" & Me.Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = Me.SelectedJobItemStamp
        Call procSetUpButtons()

        Dim flgFrameOpened As Boolean
        ' Requests a "LOGREP" slot with 1 as the count argument, storing the result so the
        ' registry can be seeded before it is checked.
        flgFrameOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Me.Vessel.ItemStamp, 1, "View")
        ' This check runs whether or not ManageFrame allowed the window. When exactly one instance
        ' is open and the frame has no keys yet, a "gridLR" key with an empty stamp is added for
        ' the reports grid.
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Me.Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGREP" & Me.Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGREP" & Me.Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New modCls.clsItemSelectedKey("gridLR", "", False))
        End If

        If flgFrameOpened Then
            ' A job object is built from the stamp only to get JobNumber, which is passed to
            ' frmLogReports.
            Dim AJob As New clsMAJob(Me.SelectedJobItemStamp, Me.Vessel.DatabaseConnectionString, Me.Vessel.VesselsConnectionString, True)
            Dim FormReports As New frmLogReports(Me.Vessel, "", AJob.JobNumber, False, "MegatestReport")
            FormReports.Owner = Me
            FormReports.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Opens the log reports window for every job number among the grid's current rows, so the
    ''' grid's filtering decides which jobs are covered.
    ''' </summary>
    Private Sub procReportsForFilteredJobs()

        ' Holds job numbers, not jobs, and is separate from the JobsList field; it is what
        ' frmLogReports receives.
        Dim JobList As New ArrayList

        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> System.Int32.MinValue Then
            Me.SelectedJobItemStamp = Me.JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedJobItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("MEGATE" & Me.Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = Me.SelectedJobItemStamp
        Call procSetUpButtons()

        Dim flgFrameOpened As Boolean
        flgFrameOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Me.Vessel.ItemStamp, 1, "View")
        ' Same one-time "gridLR" seeding as in procReportsForSelectedJob.
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Me.Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGREP" & Me.Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGREP" & Me.Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New modCls.clsItemSelectedKey("gridLR", "", False))
        End If

        If flgFrameOpened Then
            Dim J As Integer
            Dim Loc As Integer
            ' Visible rows include DeviceTitle group rows. For example, two expanded groups of
            ' three jobs give RowCount 8, and the loop collects 6 job numbers.
            For J = 0 To Me.BandedGridViewJobs.RowCount - 1
                Loc = Me.BandedGridViewJobs.GetDataSourceRowIndex(J)
                ' GetDataSourceRowIndex is negative for group rows, so only data rows add a job
                ' number.
                If Loc >= 0 Then
                    ' The job is read through the view's own DataSource cast to clsMAJobList, so
                    ' the index refers to whatever list the grid is bound to.
                    JobList.Add(TryCast(TryCast(Me.BandedGridViewJobs, BaseView).DataSource, clsMAJobList).Item(Loc).JobNumber)
                End If
            Next J

            Dim FormReports As New frmLogReports(Me.Vessel, JobList, "MegatestReport")
            FormReports.Owner = Me
            FormReports.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        End If

    End Sub

End Class
