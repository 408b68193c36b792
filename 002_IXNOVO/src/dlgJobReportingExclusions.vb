' Lets the user mark a job as exempt from reporting on chosen weekdays and writes that choice back
' into the job passed in. The constructor stores the job and vessel and raises flagLoadingData.
' The Load handler scales fonts, copies the job's flags into the controls and lowers the flag. A
' seven-item check list maps by position to Monday through Sunday. The OK button first forces the
' list's Validating handler to record any error in provErrEntry, then reads that error. Only when
' the error is empty does it copy the ticks into the job, recompute its dates, refresh the owning
' dialog and close.
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Office.Crypto
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports IXNOVO.modErrorHandling

Public Class dlgJobReportingExclusions

    ''' <summary>
    ''' Stays True from the constructor until the end of Load, so the CheckedChanged handler does
    ''' not reload the list while procGetData sets the checkbox.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Set True only after OK has written the exclusions into the job; Cancel and the window's
    ''' close box leave it False.
    ''' </summary>
    Public flagCanClose As Boolean = False

    Private Vessel As clsVessel
    Private JobEdited As clsMAJob

    ''' <summary>
    ''' The job and vessel are kept in fields for the dialog's lifetime. Only JobEdited is read or
    ''' written here, and only the OK button changes it.
    ''' </summary>
    Public Sub New(ByRef relJobEdited As clsMAJob, ByRef relVessel As clsVessel)

        flagLoadingData = True
        InitializeComponent()
        ' Starts the error provider empty, so funIsInvalidField passes unless validation later
        ' stores a message.
        provErrEntry.SetError(chklstReportingExclusions, "")

        flagCanClose = False

        Vessel = relVessel
        JobEdited = relJobEdited
    End Sub

    ''' <summary>
    ''' Runs on every close, whether from OK, Cancel or the close box, so the window size is saved
    ''' in all three cases.
    ''' </summary>
    Private Sub dlgJobReportingExclusions_Closed(sender As Object, e As EventArgs) Handles Me.Closed

        Call SaveFormSize(Me, Nothing)

    End Sub

    Private Sub dlgJobReportingExclusions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Graphic As Graphics = Me.CreateGraphics()
        ' At the standard 96 DPI the designer fonts are kept and only the border is fixed.
        If Graphic.DpiX = 96 Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Each font is scaled by 100 / DpiX. For example, a 9 pt font at 120 DPI becomes 9 *
            ' 100 / 120 = 7.5 pt. This counters the system enlarging text on high-DPI screens.
            Me.Font = New Font(Me.Font.FontFamily, (CSng(((Me.Font.Size * 100) / Graphic.DpiX))))

            lblHeader.Font = New Font(lblHeader.Font.FontFamily, (CSng(((lblHeader.Font.Size * 100) / Graphic.DpiX))), FontStyle.Bold)

            chkIsReportingExclusion.Font = New Font(chkIsReportingExclusion.Font.FontFamily, (CSng(((chkIsReportingExclusion.Font.Size * 100) / Graphic.DpiX))))

            cbtOK.Font = New Font(cbtOK.Font.FontFamily, (CSng(((cbtOK.Font.Size * 100) / Graphic.DpiX))))
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, (CSng(((cbtCancel.Font.Size * 100) / Graphic.DpiX))))

            chklstReportingExclusions.Font = New Font(chklstReportingExclusions.Font.FontFamily, (CSng(((chklstReportingExclusions.Font.Size * 100) / Graphic.DpiX))))

            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        End If
        ' The Graphics object came from CreateGraphics, so it is released here once the DPI has
        ' been read.
        Graphic.Dispose()

        ' The saved size is restored after font scaling and before data loading. flagLoadingData
        ' is cleared only after procGetData and procSetUpView have filled and enabled the
        ' controls.
        Call GetFormSize(Me, True)
        Call procGetData()
        Call procSetUpView()

        flagLoadingData = False

    End Sub

    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click

        Dim myHelp As frmHelp

        ' HelpFilesViewer chooses between the in-application help window and the system's default
        ' handler for a URL or file path. Values other than the listed strings do nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                ' ManageFrame decides whether another help window may be opened. If it refuses, a
                ' message is shown instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                    myHelp = New frmHelp()
                    myHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When on-line help is configured but no connection is found, the help
                            ' window falls back to the local server copy.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                myHelp.HelpFilesLocation = "Local server"
                            Else
                                myHelp.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myHelp.HelpFile = "9055_JobReportingExclusions.html"
                                Case "Polish"
                                    myHelp.HelpFile = "9055_JobReportingExclusionsPOL.html"
                            End Select
                        Case "Local server"
                            myHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myHelp.HelpFile = "9055_JobReportingExclusions.html"
                                Case "Polish"
                                    myHelp.HelpFile = "9055_JobReportingExclusionsPOL.html"
                            End Select
                    End Select

                    myHelp.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9055_JobReportingExclusions.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9055_JobReportingExclusionsPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9055_JobReportingExclusions.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9055_JobReportingExclusionsPOL.html")
                        End Select
                End Select
        End Select

    End Sub

    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        ' Closes without touching JobEdited, so any ticks made in the dialog are discarded.
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        ' funValidateControls must pass before anything is written, so a list with all days or no
        ' days ticked keeps the dialog open.
        If funValidateControls() = True Then

            With JobEdited

                .IsWeekDayReportingExempted = chkIsReportingExclusion.Checked

                ' Item positions 0 to 6 stand for Monday to Sunday. The list must hold exactly
                ' these seven items in this order for the mapping to hold.
                If chklstReportingExclusions.Items.Item(0).CheckState = CheckState.Checked Then
                    .MondayExempted = True
                Else
                    .MondayExempted = False
                End If
                If chklstReportingExclusions.Items.Item(1).CheckState = CheckState.Checked Then
                    .TuesdayExempted = True
                Else
                    .TuesdayExempted = False
                End If
                If chklstReportingExclusions.Items.Item(2).CheckState = CheckState.Checked Then
                    .WednesdayExempted = True
                Else
                    .WednesdayExempted = False
                End If
                If chklstReportingExclusions.Items.Item(3).CheckState = CheckState.Checked Then
                    .ThursdayExempted = True
                Else
                    .ThursdayExempted = False
                End If
                If chklstReportingExclusions.Items.Item(4).CheckState = CheckState.Checked Then
                    .FridayExempted = True
                Else
                    .FridayExempted = False
                End If
                If chklstReportingExclusions.Items.Item(5).CheckState = CheckState.Checked Then
                    .SaturdayExempted = True
                Else
                    .SaturdayExempted = False
                End If
                If chklstReportingExclusions.Items.Item(6).CheckState = CheckState.Checked Then
                    .SundayExempted = True
                Else
                    .SundayExempted = False
                End If

                ' Called after every weekday flag is set, so the job's due dates are recomputed
                ' from the final exclusion set.
                .SetDueDatesHours(False)

            End With

            ' Requires the dialog to have been shown with a dlgJobNewEdit owner. For any other
            ' owner, TryCast yields Nothing and the call throws.
            TryCast(Me.Owner, dlgJobNewEdit).RefreshDataExcludeReschedule()

            flagCanClose = True
            Me.Close()
        End If

    End Sub

    Private Sub chkIsReportingExclusion_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsReportingExclusion.CheckedChanged

        If flagLoadingData = False Then
            Select Case chkIsReportingExclusion.Checked
                ' Turning exclusions on restores the weekday flags last stored in JobEdited, not
                ' ticks the user made before switching off. JobEdited only changes on OK.
                Case True ' allow scheduling and get data from the jobedited

                    With JobEdited
                        If .MondayExempted = True Then
                            chklstReportingExclusions.Items.Item(0).CheckState = CheckState.Checked
                        Else
                            chklstReportingExclusions.Items.Item(0).CheckState = CheckState.Unchecked
                        End If
                        If .TuesdayExempted = True Then
                            chklstReportingExclusions.Items.Item(1).CheckState = CheckState.Checked
                        Else
                            chklstReportingExclusions.Items.Item(1).CheckState = CheckState.Unchecked
                        End If
                        If .WednesdayExempted = True Then
                            chklstReportingExclusions.Items.Item(2).CheckState = CheckState.Checked
                        Else
                            chklstReportingExclusions.Items.Item(2).CheckState = CheckState.Unchecked
                        End If
                        If .ThursdayExempted = True Then
                            chklstReportingExclusions.Items.Item(3).CheckState = CheckState.Checked
                        Else
                            chklstReportingExclusions.Items.Item(3).CheckState = CheckState.Unchecked
                        End If
                        If .FridayExempted = True Then
                            chklstReportingExclusions.Items.Item(4).CheckState = CheckState.Checked
                        Else
                            chklstReportingExclusions.Items.Item(4).CheckState = CheckState.Unchecked
                        End If
                        If .SaturdayExempted = True Then
                            chklstReportingExclusions.Items.Item(5).CheckState = CheckState.Checked
                        Else
                            chklstReportingExclusions.Items.Item(5).CheckState = CheckState.Unchecked
                        End If
                        If .SundayExempted = True Then
                            chklstReportingExclusions.Items.Item(6).CheckState = CheckState.Checked
                        Else
                            chklstReportingExclusions.Items.Item(6).CheckState = CheckState.Unchecked
                        End If
                    End With

                Case False ' no scheduling exclusions
                    ' Turning exclusions off clears every tick, so OK will store all seven days as
                    ' not exempted.
                    For i = 0 To chklstReportingExclusions.Items.Count - 1
                        chklstReportingExclusions.Items.Item(i).CheckState = CheckState.Unchecked
                    Next
                    ' Clears any earlier validation message; otherwise the stale error would block
                    ' OK even though the disabled list is no longer validated.
                    provErrEntry.SetError(chklstReportingExclusions, "") ' reset dataentry error control
            End Select

        End If

        ' Runs whether or not data is loading, so the list's enabled state always follows the
        ' checkbox.
        Call procSetUpView()

    End Sub

    Private Sub procGetData()

        With JobEdited
            ' Setting Checked here raises CheckedChanged. Because flagLoadingData is still True,
            ' that handler only updates the enabled state and does not reload the list.
            Select Case .IsWeekDayReportingExempted
                Case True
                    chkIsReportingExclusion.Checked = True
                Case False
                    chkIsReportingExclusion.Checked = False
            End Select

            If .MondayExempted = True Then
                chklstReportingExclusions.Items.Item(0).CheckState = CheckState.Checked
            Else
                chklstReportingExclusions.Items.Item(0).CheckState = CheckState.Unchecked
            End If
            If .TuesdayExempted = True Then
                chklstReportingExclusions.Items.Item(1).CheckState = CheckState.Checked
            Else
                chklstReportingExclusions.Items.Item(1).CheckState = CheckState.Unchecked
            End If
            If .WednesdayExempted = True Then
                chklstReportingExclusions.Items.Item(2).CheckState = CheckState.Checked
            Else
                chklstReportingExclusions.Items.Item(2).CheckState = CheckState.Unchecked
            End If
            If .ThursdayExempted = True Then
                chklstReportingExclusions.Items.Item(3).CheckState = CheckState.Checked
            Else
                chklstReportingExclusions.Items.Item(3).CheckState = CheckState.Unchecked
            End If
            If .FridayExempted = True Then
                chklstReportingExclusions.Items.Item(4).CheckState = CheckState.Checked
            Else
                chklstReportingExclusions.Items.Item(4).CheckState = CheckState.Unchecked
            End If
            If .SaturdayExempted = True Then
                chklstReportingExclusions.Items.Item(5).CheckState = CheckState.Checked
            Else
                chklstReportingExclusions.Items.Item(5).CheckState = CheckState.Unchecked
            End If
            If .SundayExempted = True Then
                chklstReportingExclusions.Items.Item(6).CheckState = CheckState.Checked
            Else
                chklstReportingExclusions.Items.Item(6).CheckState = CheckState.Unchecked
            End If
        End With
    End Sub

    ''' <summary>
    ''' The list can only be edited while exclusions are switched on.
    ''' </summary>
    Private Sub procSetUpView()

        Select Case chkIsReportingExclusion.Checked
            Case True
                chklstReportingExclusions.Enabled = True
            Case False
                chklstReportingExclusions.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Returns True and moves focus to the control when the error provider holds text for it. The
    ''' stored text is appended to a generic error message.
    ''' </summary>
    Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
            Exit Function
        Else
            funIsInvalidField = False
            Exit Function
        End If

    End Function

    Private Function funValidateControls() As Boolean

        ' Moving focus into the list and then onto the help button makes the list raise
        ' Validating. That refreshes provErrEntry before it is read below.
        chklstReportingExclusions.Focus()
        btnHelp.Focus()

        If funIsInvalidField(chklstReportingExclusions) = True Then
            Return False
        End If

        Return True
    End Function

    Private Sub chklstReportingExclusions_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles chklstReportingExclusions.Validating

        ' The list is only checked while exclusions are on. When they are off, the error was
        ' already cleared by the CheckedChanged handler.
        If chkIsReportingExclusion.Checked = True Then
            procValidateChkListDX(chklstReportingExclusions, e.Cancel)
        End If

    End Sub

    ''' <summary>
    ''' Counts the ticked items and rejects both extremes. With 7 items, 3 ticked passes and clears
    ''' the error, 7 ticked fails because no day would be left for reporting, and 0 ticked fails
    ''' because nothing would be excluded. For an empty list both tests match and the second message
    ''' wins.
    ''' </summary>
    Private Sub procValidateChkListDX(myChkListBox As CheckedListBoxControl, cancel_event As Boolean)

        Dim checkedItemCount As Integer = 0
        Dim errMessage As String = ""

        For i = 0 To myChkListBox.Items.Count - 1
            If myChkListBox.Items(i).CheckState = CheckState.Checked Then
                checkedItemCount += 1 ' counts checked items
            End If
        Next

        If checkedItemCount = myChkListBox.Items.Count Then
            errMessage = "All week days can not be selected! At list one day must be allowed to report job."
            cancel_event = True
        End If

        If checkedItemCount = 0 Then
            errMessage = "At list one week days must be excluded to report job!"
            cancel_event = True
        End If

        ' The outcome is recorded only in provErrEntry, and funIsInvalidField later reads it from
        ' there.
        If cancel_event = True Then
            provErrEntry.SetError(myChkListBox, errMessage)
        Else
            provErrEntry.SetError(myChkListBox, "")
        End If

    End Sub

End Class
