' Event handlers for the remote management dialog. The option buttons ask
' frmZALVINIA.ZALVINIA.ManageFrame for a window slot, then open a configuration window that this
' dialog owns but does not block. The daily report combo and the help file edit store the chosen
' name in RemoteCommand.CommandScriptFile. Every check box change, and every edit in those two
' controls, ends in procSetUpButtons so the buttons match the current selections.
Partial Class dlgRemoteManagement
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub cbtOptionsSystemSynchronization_Click(sender As Object, e As EventArgs) Handles cbtOptionsSystemSynchronization.Click
        ' ManageFrame is asked to open the frame keyed "Options" in "View" mode. A False result
        ' shows the message and opens nothing.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Options", 1, "View") Then
            Dim frm As New dlgOptions
            ' Marks the new window as opened from remote management. Show(Me) makes this dialog
            ' its owner while leaving both windows usable.
            frm.flagOpenFrom = "RemoteManagement"
            frm.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub cbtOptionsVesselEngines_Click(sender As Object, e As EventArgs) Handles cbtOptionsVesselEngines.Click
        ' The frame key joins the selected vessel's IMO number with "VesselOptions", so each
        ' vessel gets its own slot. The Miscellaneous button uses the same key and the same
        ' dialog, so either button fills that one slot.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", SelectedVessel.VesselIMONo & "VesselOptions", 1, "View") Then
            ' The options window is built for the selected vessel through SelectedVesselItemStamp.
            Dim frm As New dlgVesselOptions(SelectedVesselItemStamp)
            frm.flagOpenFrom = "RemoteManagement"
            frm.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cbtOptionsVesselMiscellaneous_Click(sender As Object, e As EventArgs) Handles cbtOptionsVesselMiscellaneous.Click
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", SelectedVessel.VesselIMONo & "VesselOptions", 1, "View") Then
            Dim frm As New dlgVesselOptions(SelectedVesselItemStamp)
            frm.flagOpenFrom = "RemoteManagement"
            frm.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cbtUpdateConfigurationOnAllStations_Click(sender As Object, e As EventArgs) Handles cbtUpdateConfigurationOnAllStations.Click
        ' Uses the same "Options" key and dialog as the system synchronization button, so both
        ' buttons fill one slot.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Options", 1, "View") Then
            Dim frm As New dlgOptions
            frm.flagOpenFrom = "RemoteManagement"
            frm.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cmbDailyReport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDailyReport.SelectedIndexChanged
        ' The chosen daily report name becomes the command script file. procSetUpButtons then
        ' re-evaluates the buttons against it.
        RemoteCommand.CommandScriptFile = cmbDailyReport.Text()
        Me.procSetUpButtons()
    End Sub
    Private Sub cmbDailyReport_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbDailyReport.ButtonClick
        ' Button index 1 clears the text. The button refresh below runs for any button index.
        If e.Button.Index = 1 Then
            cmbDailyReport.Text = ""
        End If
        Me.procSetUpButtons()
    End Sub

    Private Sub cbtUpdateHelp_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cbtUpdateHelp.ButtonClick
        ' Button index 0 browses for a help file, starting in the user's desktop folder. A
        ' cancelled dialog changes nothing.
        If e.Button.Index = 0 Then
            dlgLoadHelpFile.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            If dlgLoadHelpFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The edit and CommandScriptFile hold only the file name, for example "help.chm".
                ' SelectedHelpPathFile keeps the full path.
                cbtUpdateHelp.Text = dlgLoadHelpFile.SafeFileName
                SelectedHelpPathFile = dlgLoadHelpFile.FileName
                RemoteCommand.CommandScriptFile = cbtUpdateHelp.Text
            End If
        End If
        If e.Button.Index = 1 Then
            ' Clearing the edit value empties the text. CommandScriptFile is then copied from that
            ' text, so it no longer names the file.
            cbtUpdateHelp.EditValue = ""
            RemoteCommand.CommandScriptFile = cbtUpdateHelp.Text
        End If
        ' Runs after either button branch, and also for a button index that matched neither
        ' branch.
        Me.procSetUpButtons()
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' Closes without running anything or changing any stored selection.
        Me.Close()
    End Sub

    ''' <summary>
    ''' These check box handlers change no state themselves. They only refresh the buttons so the
    ''' enabled actions match the boxes that are ticked.
    ''' </summary>
    Private Sub chkSynchronizeArchiveExportData_CheckedChanged(sender As Object, e As EventArgs) Handles chkSynchronizeArchiveExportData.CheckedChanged
        procSetUpButtons()

    End Sub
    Private Sub chkClearExportData_CheckedChanged(sender As Object, e As EventArgs) Handles chkClearExportData.CheckedChanged
        procSetUpButtons()

    End Sub
    Private Sub chkExportDatabase_CheckedChanged(sender As Object, e As EventArgs) Handles chkExportDatabase.CheckedChanged
        procSetUpButtons()

    End Sub
    Private Sub chkBackupDatabase_CheckedChanged(sender As Object, e As EventArgs) Handles chkBackupDatabase.CheckedChanged
        procSetUpButtons()

    End Sub
    Private Sub chkEnforceConversionto52_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnforceConversionto52.CheckedChanged
        procSetUpButtons()

    End Sub
    Private Sub chkConfigureSystemCommon_CheckedChanged(sender As Object, e As EventArgs) Handles chkConfigureSystemCommon.CheckedChanged
        procSetUpButtons()

    End Sub
    Private Sub chkConfigureSystemServers_CheckedChanged(sender As Object, e As EventArgs) Handles chkConfigureSystemServers.CheckedChanged
        procSetUpButtons()

    End Sub
    Private Sub chkConfigureSystemSynchronization_CheckedChanged(sender As Object, e As EventArgs) Handles chkConfigureSystemSynchronization.CheckedChanged
        procSetUpButtons()

    End Sub
    Private Sub chkConfigureVesselEngines_CheckedChanged(sender As Object, e As EventArgs) Handles chkConfigureVesselEngines.CheckedChanged
        procSetUpButtons()

    End Sub
    Private Sub chkConfigureVesselMiscellaneous_CheckedChanged(sender As Object, e As EventArgs) Handles chkConfigureVesselMiscellaneous.CheckedChanged
        procSetUpButtons()

    End Sub
    Private Sub chkUpdateConfigurationOnAllStation_CheckedChanged(sender As Object, e As EventArgs) Handles chkUpdateConfigurationOnAllStation.CheckedChanged
        procSetUpButtons()

    End Sub

End Class
