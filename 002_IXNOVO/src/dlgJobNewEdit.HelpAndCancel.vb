' Handles the job edit dialog's Help and Cancel buttons. Help reads the viewer, location and
' language settings held by frmZALVINIA.ZALVINIA and either opens the job help page in a frmHelp
' window or passes its path to the shell. Cancel, when the dialog was opened to edit, stores the
' edited job's stamp as the selected "gridJobs" key of the calling window's frame and asks that
' window to refresh, then closes the dialog.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports Newtonsoft.Json
Partial Public Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim tmpSelectOption As String
        tmpSelectOption = frmZALVINIA.ZALVINIA.HelpFilesViewer
        ' A HelpFilesViewer value other than the two handled here does nothing.
        Select Case tmpSelectOption
            Case "Help viewer"
                ' ManageFrame decides whether another Help window may open; on False the user is
                ' told no more windows can be opened.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim Help As New frmHelp
                    Help.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    Help.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When the on-line location is chosen but the connection test fails,
                            ' the viewer falls back to the local server.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                Help.HelpFilesLocation = "Local server"
                            Else
                                Help.HelpFilesLocation = "On-line"
                            End If
                            ' A HelpLanguage other than English or Polish leaves HelpFile unset,
                            ' yet the window is still shown.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    Help.HelpFile = "9040_JobsNewEditDelete.html"
                                Case "Polish"
                                    Help.HelpFile = "9040_JobsNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            Help.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    Help.HelpFile = "9040_JobsNewEditDelete.html"
                                Case "Polish"
                                    Help.HelpFile = "9040_JobsNewEditDeletePOL.html"
                            End Select
                    End Select
                    Help.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                ' The location and language are used directly here, with no connection test.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The shell opens the address in the default web browser.
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9040_JobsNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9040_JobsNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' HelpDirectoryLocal is concatenated without a separator, so it
                                ' must already end with one.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9040_JobsNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9040_JobsNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Dim tmpFlag As Boolean = True
        ' Only edit mode refreshes a caller; in any other mode the dialog just closes.
        If Me.flagOpenMode = "Edit" Then
            ' The frame key is a per-window prefix joined to the vessel's ItemStamp; for example,
            ' the Components manager frame is "COMP" followed by that stamp.
            Select Case flagOpenFrom
                Case "ComponentsManager"
                    ' Setting the selected key first lets the refresh below find and reselect the
                    ' edited job.
                    frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey = JobEdited.ItemStamp
                    For i = 0 To Application.OpenForms.Count - 1
                        ' The components manager window is found by its caption, the vessel name
                        ' plus " - components manager", and only the first match is refreshed.
                        If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                            Select Case flagComponentChanged
                                Case False
                                    CType(Application.OpenForms(i), frmComponentsManager).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey, "Edit")
                                ' tmpFlag is always True, so this branch runs when
                                ' flagComponentChanged is True and refreshes in "Delete" mode
                                ' instead of "Edit".
                                Case tmpFlag
                                    CType(Application.OpenForms(i), frmComponentsManager).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey, "Delete")
                            End Select
                            Exit For
                        End If
                    Next
                Case "JobsManager"
                    frmZALVINIA.ZALVINIA.Frames("JOBS" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey = JobEdited.ItemStamp
                    ' CType requires Owner to be a frmJobsManager, otherwise an
                    ' InvalidCastException is thrown.
                    CType(Me.Owner, frmJobsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("JOBS" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey, "Edit")
                Case "Reminder"
                    frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey = JobEdited.ItemStamp
                    CType(Me.Owner, frmReminder).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey, "Edit")
                ' EngineReport and AlertControl callers get no refresh.
                Case "EngineReport"
                Case "AutomationReport"
                    frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey = JobEdited.ItemStamp
                    ' These report windows are refreshed with the key alone, without a mode
                    ' argument.
                    CType(Me.Owner, frmAutomationReport).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey)
                Case "MegatestReport"
                    frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey = JobEdited.ItemStamp
                    CType(Me.Owner, frmMegatestReport).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey)
                Case "AlertControl"
                Case "EventsManager"
                    ' Every open form captioned "Events" is reloaded, since the loop does not exit
                    ' after the first match.
                    For i = 0 To Application.OpenForms.Count - 1
                        If Application.OpenForms(i).Text = "Events" Then
                            CType(Application.OpenForms(i), frmEventsManager).ReloadData()
                        End If
                    Next
            End Select
        End If
        ' Reached in every mode, so cancelling always closes the dialog after any refresh.
        Me.Close()
    End Sub

End Class
