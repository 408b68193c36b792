' Lets the user change a component's run hours in one of three modes, held in flagRunHoursMode. In
' Actual mode the new reading is sent as the difference from the reading at open. Define sends an
' absolute value, and Update sends a difference like Actual. The constructor snapshots the
' component's hours, fills the spin editors through procGetRunHoursActualData and enables the
' matching group box through procSetUpButtons. The two mode check boxes rerun both whenever the
' mode changes. On OK the active spin is validated through the error provider, the result goes to
' RefreshComponentsRunHours on the components manager window whose caption matches the vessel, and
' the dialog closes.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Public Class dlgRunHoursSet
    ''' <summary>
    ''' Current mode, one of "Actual", "Define" or "Update". Every Select Case in the class branches
    ''' on these exact strings, so any other value makes those blocks do nothing.
    ''' </summary>
    Private flagRunHoursMode As String
    ''' <summary>
    ''' False until OK succeeds. FormClosing reads it to decide whether to show the update splash,
    ''' and Cancel and the window close box leave it False.
    ''' </summary>
    Private flagCanClose As Boolean = False
    ''' <summary>
    ''' True while the code itself sets control values, so the TextChanged range checks skip those
    ''' changes.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Component run hours when the dialog was opened. Actual and Update results are computed as
    ''' differences from this value.
    ''' </summary>
    Private intLastRunHours As Integer = 0
    ''' <summary>
    ''' Value last sent to the components manager: a difference in Actual and Update mode, an
    ''' absolute count in Define mode.
    ''' </summary>
    Private intRunHoursNew As Integer = 0

    Private ComponentEdited As clsMAComponent
    Private Vessel As clsVessel


    ''' <summary>
    ''' Keeps flagLoadingData True across InitializeComponent and the first fill, so the initial
    ''' value changes raise no error marks. The dialog always starts in Actual mode, showing the
    ''' component's current hours.
    ''' </summary>
    Public Sub New(ByRef relComponentEdited As clsMAComponent, ByRef relVessel As clsVessel)
        flagLoadingData = True
        InitializeComponent()
        ComponentEdited = relComponentEdited
        Vessel = relVessel
        intLastRunHours = ComponentEdited.RunHours
        flagRunHoursMode = "Actual"

        procGetRunHoursActualData()
        procSetUpButtons()

        flagLoadingData = False
    End Sub


    ''' <summary>
    ''' Repaints the main window when the dialog loses focus.
    ''' </summary>
    Private Sub dlgRunHoursSet_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Releases the frame slot registered under "RUNDLG" plus the vessel stamp, whether the dialog
    ''' was closed by OK, Cancel or the close box.
    ''' </summary>
    Private Sub dlgRunHoursSet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "RUNDLG" + Vessel.ItemStamp, 1, "Edit")
    End Sub

    ''' <summary>
    ''' If flagCanClose is False (Cancel or the close box), the flag is only set and the form closes
    ''' without the splash. After a successful OK the flag is already True, so SplashUpdated is
    ''' shown modally first. Both branches let the close proceed.
    ''' </summary>
    Private Sub dlgRunHoursSet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' At exactly 96 DPI the designer fonts are kept. Otherwise each listed control's font size is
    ''' multiplied by 100/DpiX; for example, at 120 DPI a 10 pt font becomes 10*100/120, about 8.33
    ''' pt. The graphics object is disposed on both paths.
    ''' </summary>
    Private Sub dlgRunHoursSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim graphics As System.Drawing.Graphics = Me.CreateGraphics()
        If graphics.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            graphics.Dispose()
            Exit Sub
        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / graphics.DpiX)
            ' The header is rebuilt as bold. The other fonts are rebuilt from family and size
            ' only, so any style they had is not carried over.
            Me.lblHeader.Font = New System.Drawing.Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / graphics.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New System.Drawing.Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / graphics.DpiX)
            Me.cbtCancel.Font = New System.Drawing.Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / graphics.DpiX)
            Me.spinRunHoursActual.Font = New System.Drawing.Font(Me.spinRunHoursActual.Font.FontFamily, Me.spinRunHoursActual.Font.Size * 100 / graphics.DpiX)
            Me.chkIncludeTreeActualRunHours.Font = New System.Drawing.Font(Me.chkIncludeTreeActualRunHours.Font.FontFamily, Me.chkIncludeTreeActualRunHours.Font.Size * 100 / graphics.DpiX)
            Me.chkDefineNewActualRunHours.Font = New System.Drawing.Font(Me.chkDefineNewActualRunHours.Font.FontFamily, Me.chkDefineNewActualRunHours.Font.Size * 100 / graphics.DpiX)
            Me.spinRunHoursDefineNew.Font = New System.Drawing.Font(Me.spinRunHoursDefineNew.Font.FontFamily, Me.spinRunHoursDefineNew.Font.Size * 100 / graphics.DpiX)
            Me.chkIncludeTreeDefineRunHours.Font = New System.Drawing.Font(Me.chkIncludeTreeDefineRunHours.Font.FontFamily, Me.chkIncludeTreeDefineRunHours.Font.Size * 100 / graphics.DpiX)
            Me.chkUpdateRunHours.Font = New System.Drawing.Font(Me.chkUpdateRunHours.Font.FontFamily, Me.chkUpdateRunHours.Font.Size * 100 / graphics.DpiX)
            Me.spinRunHoursUpdate.Font = New System.Drawing.Font(Me.spinRunHoursUpdate.Font.FontFamily, Me.spinRunHoursUpdate.Font.Size * 100 / graphics.DpiX)
            Me.chkUpdateReportsJobs.Font = New System.Drawing.Font(Me.chkUpdateReportsJobs.Font.FontFamily, Me.chkUpdateReportsJobs.Font.Size * 100 / graphics.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            graphics.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Resets all three spin editors and their check boxes for the current mode. Only Actual mode
    ''' preloads a value (the component's current hours) and pre-checks its include-tree box; Define
    ''' and Update start at 0 with include-tree unchecked. chkUpdateReportsJobs is checked in every
    ''' mode, so an earlier choice by the user is replaced on each mode switch.
    ''' </summary>
    Private Sub procGetRunHoursActualData()
        Select Case flagRunHoursMode
            Case "Actual"
                Me.spinRunHoursActual.Properties.MinValue = 0
                Me.spinRunHoursActual.Value = ComponentEdited.RunHours
                Me.chkIncludeTreeActualRunHours.Checked = True
                Me.spinRunHoursDefineNew.Properties.MinValue = 0
                Me.spinRunHoursDefineNew.Value = 0
                Me.chkIncludeTreeDefineRunHours.Checked = False
                Me.spinRunHoursUpdate.Properties.MinValue = 0
                Me.spinRunHoursUpdate.Value = 0
                Me.chkUpdateReportsJobs.Checked = True

            Case "Define"
                Me.spinRunHoursActual.Properties.MinValue = 0
                Me.spinRunHoursActual.Value = 0
                Me.chkIncludeTreeActualRunHours.Checked = False
                Me.spinRunHoursDefineNew.Properties.MinValue = 0
                Me.spinRunHoursDefineNew.Value = 0
                Me.chkIncludeTreeDefineRunHours.Checked = False
                Me.spinRunHoursUpdate.Properties.MinValue = 0
                Me.spinRunHoursUpdate.Value = 0
                Me.chkUpdateReportsJobs.Checked = True

            Case "Update"
                Me.spinRunHoursActual.Properties.MinValue = 0
                Me.spinRunHoursActual.Value = 0
                Me.chkIncludeTreeActualRunHours.Checked = False
                Me.spinRunHoursDefineNew.Properties.MinValue = 0
                Me.spinRunHoursDefineNew.Value = 0
                Me.chkIncludeTreeDefineRunHours.Checked = False
                Me.spinRunHoursUpdate.Properties.MinValue = 0
                Me.spinRunHoursUpdate.Value = 0
                Me.chkUpdateReportsJobs.Checked = True

        End Select
    End Sub
    ''' <summary>
    ''' Enables exactly one group box, matching the mode. The two mode check boxes are then gated by
    ''' GetAccessGranted for the user's access level. That check only runs while a box is still
    ''' enabled, so once access is refused the box stays disabled for the rest of the dialog's life.
    ''' </summary>
    Private Sub procSetUpButtons()
        Select Case flagRunHoursMode
            Case "Actual"
                gboxActualRunHours.Enabled = True
                gboxDefineNewActualRunHours.Enabled = False
                gboxUpdateRunHours.Enabled = False
            Case "Define"
                gboxActualRunHours.Enabled = False
                gboxDefineNewActualRunHours.Enabled = True
                gboxUpdateRunHours.Enabled = False
            Case "Update"
                gboxActualRunHours.Enabled = False
                gboxDefineNewActualRunHours.Enabled = False
                gboxUpdateRunHours.Enabled = True
        End Select

        If chkDefineNewActualRunHours.Enabled = True Then
            chkDefineNewActualRunHours.Enabled = GetAccessGranted("dlgRunHoursSet", "chkDefineNewActualRunHours", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If chkUpdateRunHours.Enabled = True Then
            chkUpdateRunHours.Enabled = GetAccessGranted("dlgRunHoursSet", "chkUpdateRunHours", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub
#Region "Validation of controls"

    ''' <summary>
    ''' The error provider text decides validity. A non-empty text (non-zero Length, converted to
    ''' True) is shown in a message box, focus returns to the control, and the function returns
    ''' True.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As System.Windows.Forms.Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString,
                                    "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Sets the range error text when the value lies outside MinValue to MaxValue, or when
    ''' cancel_event arrives True; otherwise it clears the text. cancel_event is passed ByVal, so
    ''' assigning it here leaves the caller's event arguments unchanged.
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(ByVal mySpin As SpinEdit, ByVal cancel_event As Boolean)
        If (mySpin.Value < mySpin.Properties.MinValue) Or (mySpin.Value > mySpin.Properties.MaxValue) Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(mySpin, "Value out of range! " & mySpin.Properties.MinValue.ToString & " to " & mySpin.Properties.MaxValue)
        Else
            provErrEntry.SetError(mySpin, "")
        End If
    End Sub
    ''' <summary>
    ''' Only the spin editor of the current mode is checked. Focusing it and then btnHelp moves
    ''' focus off the editor, which makes WinForms raise its Validating event and refresh the error
    ''' provider before funIsInvalidField reads it. Returns False on an error, True otherwise.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        Select Case flagRunHoursMode
            Case "Actual"
                Me.spinRunHoursActual.Focus()
                Me.btnHelp.Focus()
                If funIsInvalidField(spinRunHoursActual) Then Return False

            Case "Define"
                Me.spinRunHoursDefineNew.Focus()
                Me.btnHelp.Focus()
                If funIsInvalidField(spinRunHoursDefineNew) Then Return False

            Case "Update"
                Me.spinRunHoursUpdate.Focus()
                Me.btnHelp.Focus()
                If funIsInvalidField(spinRunHoursUpdate) Then Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' All three Validating handlers delegate to procValidateSpinInRangeDX for their own spin
    ''' editor.
    ''' </summary>
    Private Sub spinRunHoursActual_Validating(sender As Object, e As CancelEventArgs) Handles spinRunHoursActual.Validating
        procValidateSpinInRangeDX(spinRunHoursActual, e.Cancel)
    End Sub
    Private Sub spinRunHoursDefineNew_Validating(sender As Object, e As CancelEventArgs) Handles spinRunHoursDefineNew.Validating
        procValidateSpinInRangeDX(spinRunHoursDefineNew, e.Cancel)
    End Sub
    Private Sub spinRunHoursUpdate_Validating(sender As Object, e As CancelEventArgs) Handles spinRunHoursUpdate.Validating
        procValidateSpinInRangeDX(spinRunHoursUpdate, e.Cancel)
    End Sub
    ''' <summary>
    ''' Checks the range live as the text changes, except during programmatic fills. An in-range
    ''' value clears the mark, so a stale error cannot block OK through funValidateControls.
    ''' </summary>
    Private Sub spinRunHoursActual_TextChanged(sender As Object, e As EventArgs) Handles spinRunHoursActual.TextChanged
        If flagLoadingData Then Exit Sub
        If spinRunHoursActual.Value >= spinRunHoursActual.Properties.MinValue And spinRunHoursActual.Value <= spinRunHoursActual.Properties.MaxValue Then
            provErrEntry.SetError(Me.spinRunHoursActual, "")
        Else
            provErrEntry.SetError(Me.spinRunHoursActual, "Value out of range! " & spinRunHoursActual.Properties.MinValue.ToString & " to " & spinRunHoursActual.Properties.MaxValue.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Same live range check for the Define editor.
    ''' </summary>
    Private Sub spinRunHoursDefineNew_TextChanged(sender As Object, e As EventArgs) Handles spinRunHoursDefineNew.TextChanged
        If flagLoadingData Then Exit Sub
        If spinRunHoursDefineNew.Value >= spinRunHoursDefineNew.Properties.MinValue And spinRunHoursDefineNew.Value <= spinRunHoursDefineNew.Properties.MaxValue Then
            provErrEntry.SetError(Me.spinRunHoursDefineNew, "")
        Else
            provErrEntry.SetError(Me.spinRunHoursDefineNew, "Value out of range! " & spinRunHoursDefineNew.Properties.MinValue.ToString & " to " & spinRunHoursDefineNew.Properties.MaxValue.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Same live range check for the Update editor.
    ''' </summary>
    Private Sub spinRunHoursUpdate_TextChanged(sender As Object, e As EventArgs) Handles spinRunHoursUpdate.TextChanged
        If flagLoadingData Then Exit Sub
        If spinRunHoursUpdate.Value >= spinRunHoursUpdate.Properties.MinValue And spinRunHoursUpdate.Value <= spinRunHoursUpdate.Properties.MaxValue Then
            provErrEntry.SetError(Me.spinRunHoursUpdate, "")
        Else
            provErrEntry.SetError(Me.spinRunHoursUpdate, "Value out of range! " & spinRunHoursUpdate.Properties.MinValue.ToString & " to " & spinRunHoursUpdate.Properties.MaxValue.ToString)
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Checking the Define box forces the Update box off, so only one mode box is ticked.
    ''' Unchecking Define falls back to Update if that box is ticked, otherwise to Actual.
    ''' Unchecking the other box raises its own CheckedChanged, which runs the mirror handler. The
    ''' refill and button setup run with flagLoadingData True, so the reset values are not flagged.
    ''' </summary>
    Private Sub chkDefineNewActualRunHours_CheckedChanged(sender As Object, e As EventArgs) Handles chkDefineNewActualRunHours.CheckedChanged
        flagLoadingData = True
        If chkDefineNewActualRunHours.Checked Then
            flagRunHoursMode = "Define"
            chkUpdateRunHours.Checked = False
        Else
            If chkUpdateRunHours.Checked Then
                flagRunHoursMode = "Update"
                chkDefineNewActualRunHours.Checked = False
            Else
                flagRunHoursMode = "Actual"
            End If
        End If
        procGetRunHoursActualData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Mirror of the Define handler for the Update check box, with Update taking the mode when
    ''' checked.
    ''' </summary>
    Private Sub chkUpdateRunHours_CheckedChanged(sender As Object, e As EventArgs) Handles chkUpdateRunHours.CheckedChanged
        flagLoadingData = True
        If chkUpdateRunHours.Checked Then
            flagRunHoursMode = "Update"
            chkDefineNewActualRunHours.Checked = False
        Else
            If chkDefineNewActualRunHours.Checked Then
                flagRunHoursMode = "Define"
                chkUpdateRunHours.Checked = False
            Else
                flagRunHoursMode = "Actual"
            End If
        End If
        procGetRunHoursActualData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' If validation fails, the dialog only stays open. Otherwise the mode's value is computed and
    ''' passed to RefreshComponentsRunHours on the first open form whose caption is the vessel name
    ''' plus " - components manager". If no such form is open, nothing is sent, but the dialog still
    ''' closes.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        If funValidateControls() Then
            Select Case flagRunHoursMode
                Case "Actual"
                    ' The comparison is strictly greater, so an equal reading goes to the
                    ' confirmation branch. Example: last reading 1200, entered 1250, so 50 is
                    ' sent.
                    If (spinRunHoursActual.Value > intLastRunHours) Then
                        intRunHoursNew = Convert.ToInt32(Me.spinRunHoursActual.Value - intLastRunHours)
                        For i As Integer = 0 To Application.OpenForms.Count - 1 Step 1
                            If Application.OpenForms.Item(i).Text = Vessel.VesselName + " - components manager" Then
                                ' The found form is converted to frmComponentsManager implicitly;
                                ' the caption match is the only check made on its type.
                                Dim myParent As frmComponentsManager = Application.OpenForms.Item(i)
                                myParent.RefreshComponentsRunHours("Actual", chkIncludeTreeActualRunHours.Checked, chkUpdateReportsJobs.Checked, chkResetJobsDefineRunHours.Checked, intRunHoursNew)
                                Exit For
                            End If
                        Next i

                        ' Setting flagCanClose before Close makes FormClosing show the update
                        ' splash.
                        Me.flagCanClose = True
                        Me.Close()
                    Else
                        ' A lower or equal reading needs confirmation. On Yes the difference is
                        ' sent even when it is zero or negative; for example, last 1200 and
                        ' entered 1150 gives -50. On No the dialog stays open.
                        If XtraMessageBox.Show("New run hours value is less than previous! Set run hours?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes Then
                            intRunHoursNew = Convert.ToInt32(Me.spinRunHoursActual.Value - intLastRunHours)
                            For i As Integer = 0 To Application.OpenForms.Count - 1 Step 1
                                If Application.OpenForms.Item(i).Text = Vessel.VesselName + " - components manager" Then
                                    Dim myParent As frmComponentsManager = Application.OpenForms.Item(i)
                                    myParent.RefreshComponentsRunHours("Actual", chkIncludeTreeActualRunHours.Checked, chkUpdateReportsJobs.Checked, chkResetJobsDefineRunHours.Checked, intRunHoursNew)
                                    Exit For
                                End If
                            Next i
                            Me.flagCanClose = True
                            Me.Close()
                            Exit Sub
                        Else
                            Exit Sub
                        End If
                    End If

                Case "Define"
                    ' Define sends the entered value itself, not a difference, together with the
                    ' Define include-tree box. No comparison with the previous hours is made.
                    intRunHoursNew = Convert.ToInt32(Me.spinRunHoursDefineNew.Value)
                    For i As Integer = 0 To Application.OpenForms.Count - 1 Step 1
                        If Application.OpenForms.Item(i).Text = Vessel.VesselName + " - components manager" Then
                            Dim myParent As frmComponentsManager = Application.OpenForms.Item(i)
                            myParent.RefreshComponentsRunHours("Define", chkIncludeTreeDefineRunHours.Checked, chkUpdateReportsJobs.Checked, chkResetJobsDefineRunHours.Checked, intRunHoursNew)
                            Exit For
                        End If
                    Next i
                    Me.flagCanClose = True
                    Me.Close()

                Case "Update"
                    ' Follows the same rule as Actual: the entered reading minus the hours at
                    ' open, with confirmation when it is not higher. The include-tree flag passed
                    ' here is chkIncludeTreeActualRunHours.
                    If Me.spinRunHoursUpdate.Value > intLastRunHours Then
                        intRunHoursNew = Convert.ToInt32(Me.spinRunHoursUpdate.Value - intLastRunHours)
                        For i As Integer = 0 To Application.OpenForms.Count - 1 Step 1
                            If Application.OpenForms.Item(i).Text = Vessel.VesselName + " - components manager" Then
                                Dim myParent As frmComponentsManager = Application.OpenForms.Item(i)
                                myParent.RefreshComponentsRunHours("Update", chkIncludeTreeActualRunHours.Checked, chkUpdateReportsJobs.Checked, chkResetJobsDefineRunHours.Checked, intRunHoursNew)
                                Exit For
                            End If
                        Next i
                        Me.flagCanClose = True
                        Me.Close()
                    Else
                        ' Declining leaves the dialog open, because the Select simply ends.
                        If XtraMessageBox.Show("New run hours value is less than previous! Set run hours?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes Then
                            intRunHoursNew = Convert.ToInt32(Me.spinRunHoursUpdate.Value - intLastRunHours)
                            For i As Integer = 0 To Application.OpenForms.Count - 1 Step 1
                                If Application.OpenForms.Item(i).Text = Vessel.VesselName + " - components manager" Then
                                    Dim myParent As frmComponentsManager = Application.OpenForms.Item(i)
                                    myParent.RefreshComponentsRunHours("Update", chkIncludeTreeActualRunHours.Checked, chkUpdateReportsJobs.Checked, chkResetJobsDefineRunHours.Checked, intRunHoursNew)
                                    Exit For
                                End If
                            Next i
                            Me.flagCanClose = True
                            Me.Close()
                        End If
                    End If

            End Select
        Else
            ' Keeps the dialog open so the user can correct the flagged field.
            Me.flagCanClose = False
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens this dialog's help page in one of two ways, chosen by HelpFilesViewer. The built-in
    ''' viewer needs ManageFrame to grant a window slot first; otherwise a message is shown. The web
    ''' browser path uses Process.Start on either the on-line page or the local file. Only English
    ''' and Polish select a page: any other language leaves HelpFile unset in the viewer and opens
    ''' nothing in the browser.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim dialogHelp As frmHelp = New frmHelp()

                    ' The on-line directory gets a web host prefix and a trailing slash, so the
                    ' viewer can append page names.
                    dialogHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    dialogHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when
                            ' TestInternetConnection fails. The page name depends only on the
                            ' language.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                dialogHelp.HelpFilesLocation = "Local server"

                            Else
                                dialogHelp.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    dialogHelp.HelpFile = "9015_RunHoursSet.html"
                                Case "Polish"
                                    dialogHelp.HelpFile = "9015_RunHoursSetPOL.html"
                            End Select

                        Case "Local server"
                            dialogHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    dialogHelp.HelpFile = "9015_RunHoursSet.html"
                                Case "Polish"
                                    dialogHelp.HelpFile = "9015_RunHoursSetPOL.html"
                            End Select
                    End Select
                    dialogHelp.Show()
                Else

                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                End If

            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/9015_RunHoursSet.html")
                            Case "Polish"
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/9015_RunHoursSetPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "9015_RunHoursSet.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "9015_RunHoursSetPOL.html")
                        End Select
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Closes with flagCanClose still False, so no splash is shown and nothing is sent to the
    ''' components manager.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub


End Class
