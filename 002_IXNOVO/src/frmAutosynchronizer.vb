' Lists the vessels flagged for synchronization in a grid, then runs a modal synchronizer dialog
' for each of them, either on demand or when a timer tick falls on a scheduled minute. The
' schedule comes from settings on frmZALVINIA.ZALVINIA: daily mode compares the clock with one
' HH:MM time, and periodic mode builds today's list of run times from a start time and a period.
' Each dialog reports its outcome through frmZALVINIA.lstAutosynchronizationResult, keyed by the
' vessel's ItemStamp, and this form reads that entry back to set the row's text and status icon.
' Runs address grid rows by position, so the rows built in Shown must exist first.
Imports Microsoft.Win32
Imports DevExpress.XtraEditors

Public Class frmAutosynchronizer

    ''' <summary>
    ''' Today's periodic run times as Date values, rebuilt from scratch on every periodic tick by
    ''' procGetAutosynchronizationTable.
    ''' </summary>
    Dim AutosynchronizationTable As New ArrayList

    Private Sub frmAutosynchronizer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim g As Graphics = Me.CreateGraphics
        ' Scaling happens only off 96 DPI: the form and header fonts use 100/DpiX and the status
        ' bar uses 96/DpiX, so at 120 DPI a 9 pt form font becomes 7.5 pt and a 9 pt status bar
        ' font becomes 7.2 pt.
        If g.DpiX <> 96 Then
            Me.Font = New Font(Font.FontFamily, Font.Size * 100 / g.DpiX)
            sbarStatus.Font = New Font(sbarStatus.Font.FontFamily, sbarStatus.Font.Size * 96 / g.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        End If
        g.Dispose()
    End Sub

    Private Sub frmAutosynchronizer_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim VesselIndex As Integer
        Dim VesselsCountInAutosynchronization As Integer = 0
        Dim SyncKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\Synchronization")

        If SyncKey IsNot Nothing Then
            itmLastSynchronization.Text = "Last synchronization: " & CStr(SyncKey.GetValue("LastAutosynchronization", "not performed"))
            SyncKey.Close()
        Else
            itmLastSynchronization.Text = "Last synchronization: not performed"
        End If

        ' Rows are added in Vessels order, filtered by IsSynchronized, and procAutosynchronization
        ' walks the same filter in the same order, so its running RowIndex lands on the matching
        ' row.
        For VesselIndex = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.IsSynchronized Then
                Dim RowIndex As Integer = dbgSyncProgress.Rows.Add(New DataGridViewRow())
                dbgSyncProgress.Rows(RowIndex).Cells("ItemStamp").Value = frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp
                dbgSyncProgress.Rows(RowIndex).Cells("VesselName").Value = frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.VesselName
                dbgSyncProgress.Rows(RowIndex).Cells("SyncProgress").Value = ""
                ' Image 0 marks a row with no run yet; the run uses images 1 to 4 for waiting, ok,
                ' error and warning.
                dbgSyncProgress.Rows(RowIndex).Cells("SyncProgressStatus").Value = imlSyncStatus.Images(0)
                VesselsCountInAutosynchronization += 1
            End If
        Next VesselIndex

        ' With no eligible vessel the schedule timer stays off and only the warning is shown.
        If VesselsCountInAutosynchronization > 0 Then
            timAutosynchronizationCheck.Enabled = True
        Else
            XtraMessageBox.Show("Any VESSEL not available for autosynchronization.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub itmEnforceSynchronization_Click(sender As Object, e As EventArgs) Handles itmEnforceSynchronization.Click
        ' ShowDialog keeps processing messages during a run, so the timer is paused to stop a tick
        ' from starting a nested run, then put back to whatever state it had before.
        Dim TimerWasEnabled As Boolean = timAutosynchronizationCheck.Enabled
        timAutosynchronizationCheck.Enabled = False
        Try
            procAutosynchronization()
        Finally
            timAutosynchronizationCheck.Enabled = TimerWasEnabled
        End Try
    End Sub

    Private Sub procAutosynchronization()

        Dim VesselIndex As Integer
        Dim RowIndex As Integer

        ' Clearing first lets the Add calls below start from an empty result list on every run.
        frmZALVINIA.lstAutosynchronizationResult.Clear()

        RowIndex = -1
        ' First pass: every eligible vessel gets a result of -2 and a waiting row before any
        ' dialog opens, so the whole grid shows what is still pending.
        For VesselIndex = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.IsSynchronized Then
                RowIndex += 1
                Dim r As structAutosynchronizationResult
                r.SyncResult = -2
                r.SyncDescription = "Waiting for synchronization..."
                ' A default entry is added under the ItemStamp and then replaced with r on the
                ' next line.
                frmZALVINIA.lstAutosynchronizationResult.Add(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp, New structAutosynchronizationResult)
                frmZALVINIA.lstAutosynchronizationResult.Item(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp) = r
                dbgSyncProgress.Rows(RowIndex).Cells("SyncProgress").Value = frmZALVINIA.lstAutosynchronizationResult.Item(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp).SyncDescription
                dbgSyncProgress.Rows(RowIndex).Cells("SyncProgressStatus").Value = imlSyncStatus.Images(1) 'waiting
            End If
        Next VesselIndex

        RowIndex = -1
        For VesselIndex = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.IsSynchronized Then
                ' Second pass: a fresh dialog per vessel, told it runs automatically and which
                ' grid row it belongs to; ShowDialog blocks until it closes, so vessels are
                ' synchronized one at a time.
                Dim frmSync As New dlgSynchronizer
                RowIndex += 1
                dbgSyncProgress.Rows(RowIndex).Cells("SyncProgress").Value = frmZALVINIA.lstAutosynchronizationResult.Item(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp).SyncDescription
                dbgSyncProgress.Rows(RowIndex).Cells("SyncProgressStatus").Value = imlSyncStatus.Images(1) 'waiting
                frmSync.Text = frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.VesselName & " - database synchronization"
                frmSync.flagAutosynchronization = True
                frmSync.flagRowNo = RowIndex
                frmSync.Vessel.LoadByItemStamp(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp)
                frmSync.VesselsConnectionString = frmZALVINIA.ZALVINIA.VesselsConnectionString
                frmSync.ShowDialog()
                ' The result is read only after the dialog closes: 1 is ok, 0 is error, -1 is
                ' warning. Any other value falls to Case Else, so a result still at -2 shows
                ' "Synchronization not performed. SyncError: -2".
                Select Case frmZALVINIA.lstAutosynchronizationResult.Item(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp).SyncResult
                    Case 1
                        dbgSyncProgress.Rows(RowIndex).Cells("SyncProgress").Value = frmZALVINIA.lstAutosynchronizationResult.Item(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp).SyncDescription
                        dbgSyncProgress.Rows(RowIndex).Cells("SyncProgressStatus").Value = imlSyncStatus.Images(2) 'ok
                    Case 0
                        dbgSyncProgress.Rows(RowIndex).Cells("SyncProgress").Value = frmZALVINIA.lstAutosynchronizationResult.Item(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp).SyncDescription
                        dbgSyncProgress.Rows(RowIndex).Cells("SyncProgressStatus").Value = imlSyncStatus.Images(3) 'error
                    Case -1
                        dbgSyncProgress.Rows(RowIndex).Cells("SyncProgress").Value = frmZALVINIA.lstAutosynchronizationResult.Item(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp).SyncDescription
                        dbgSyncProgress.Rows(RowIndex).Cells("SyncProgressStatus").Value = imlSyncStatus.Images(4) 'warning
                    Case Else
                        dbgSyncProgress.Rows(RowIndex).Cells("SyncProgress").Value = "Synchronization not performed. SyncError: " & frmZALVINIA.lstAutosynchronizationResult.Item(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VesselIndex).Value.ItemStamp).SyncResult.ToString
                        dbgSyncProgress.Rows(RowIndex).Cells("SyncProgressStatus").Value = imlSyncStatus.Images(4) 'warning
                End Select
            End If
        Next VesselIndex
    End Sub

    Private Sub timAutosynchronizationCheck_Tick(sender As Object, e As EventArgs) Handles timAutosynchronizationCheck.Tick
        Dim Datum As Date
        Dim AutosynchronizationTime As Date

        ' The mode string must match exactly; any other value makes the tick do nothing.
        Select Case frmZALVINIA.ZALVINIA.AutosynchronizationMode
            Case "Daily autosynchronization"
                Datum = DateTime.Now
                ' AutosynchronizationTime is read as HH:MM, with characters 0-1 as the hour and
                ' 3-4 as the minute, so "07:30" matches any tick during 07:30.
                If Datum.Hour = CType(frmZALVINIA.ZALVINIA.AutosynchronizationTime.Substring(0, 2), Integer) And Datum.Minute = CType(frmZALVINIA.ZALVINIA.AutosynchronizationTime.Substring(3, 2), Integer) Then
                    timAutosynchronizationCheck.Enabled = False
                    Try
                        procAutosynchronization()
                    Catch ex As Exception
                        ' A failed run is traced, and the last-run stamp below is not written.
                        System.Diagnostics.Trace.TraceError("Daily autosynchronization failed: " & ex.ToString)
                        timAutosynchronizationCheck.Enabled = True
                        Return
                    End Try
                    Dim SynchronizationKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Synchronization")
                    ' The stamp records today's date with the scheduled time, not the time the run
                    ' finished.
                    SynchronizationKey.SetValue("LastAutosynchronization", Date.Today.ToShortDateString & " " & frmZALVINIA.ZALVINIA.AutosynchronizationTime)
                    SynchronizationKey.Close()
                    itmLastSynchronization.Text = "Last synchronization: " & Date.Today.ToShortDateString & " " & frmZALVINIA.ZALVINIA.AutosynchronizationTime
                    timAutosynchronizationCheck.Enabled = True
                End If
            Case "Periodic autosynchronization"
                Datum = DateTime.Now
                ' The table is rebuilt on each tick, so it always reflects today's date and the
                ' current start time and period.
                procGetAutosynchronizationTable()
                For line = 0 To AutosynchronizationTable.Count - 1
                    AutosynchronizationTime = AutosynchronizationTable(line)
                    ' Only hour and minute are compared, which fits because every table entry lies
                    ' on today's date.
                    If Datum.Hour = AutosynchronizationTime.Hour And Datum.Minute = AutosynchronizationTime.Minute Then
                        timAutosynchronizationCheck.Enabled = False
                        Try
                            procAutosynchronization()
                        Catch ex As Exception
                            System.Diagnostics.Trace.TraceError("Periodic autosynchronization failed: " & ex.ToString)
                            timAutosynchronizationCheck.Enabled = True
                            ' A failed run skips the registry stamp and moves on to the remaining
                            ' table entries.
                            Continue For
                        End Try
                        Dim SynchronizationKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Synchronization")
                        ' The periodic stamp is the full Date.ToString of the scheduled entry, so
                        ' its format differs from the daily one.
                        SynchronizationKey.SetValue("LastAutosynchronization", AutosynchronizationTime.ToString)
                        SynchronizationKey.Close()
                        itmLastSynchronization.Text = "Last synchronization: " & AutosynchronizationTime.ToString
                        timAutosynchronizationCheck.Enabled = True
                    End If
                Next line
        End Select
    End Sub

    Private Sub procGetAutosynchronizationTable()
        Dim Datum As Date = Date.Today
        Dim T As Date

        AutosynchronizationTable.Clear()
        ' Hour runs from 0 to 24 inclusive, giving up to 25 candidates at start plus Hour times
        ' the period. Only those on today's day of year are kept. With start "06:15" and period 4,
        ' the kept times are 06:15, 10:15, 14:15, 18:15 and 22:15, and 02:15 the next day is
        ' dropped.
        For Hour As Integer = 0 To 24
            ' AutosynchronizationStartTime uses the same HH:MM layout: the hours are added first,
            ' then the period multiple, then the minutes.
            T = Datum.AddHours(CDbl(frmZALVINIA.ZALVINIA.AutosynchronizationStartTime.Substring(0, 2)))
            T = T.AddHours(Hour * frmZALVINIA.ZALVINIA.AutosynchronizationPeriod)
            T = T.AddMinutes(CDbl(frmZALVINIA.ZALVINIA.AutosynchronizationStartTime.Substring(3, 2)))
            If T.DayOfYear = Datum.DayOfYear Then
                AutosynchronizationTable.Add(T)
            End If
        Next Hour
    End Sub

End Class
