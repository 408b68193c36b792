''' <summary>
''' Lets the user move a work order's begin and end due dates and record a reason, optionally
''' copying the same change to every work order in a chosen group. The constructor keeps the work
''' order and vessel, and Load fills the group list and copies the order's due dates, rescheduled
''' dates and day offsets into the controls while flagLoadingData suppresses the change handlers.
''' Each later edit of a rescheduled date recomputes a signed day offset into the flagFinal fields
''' and shows it in the matching spin editor. OK validates through the error provider, writes the
''' offsets and reason back, refreshes the owning edit dialog, and sets flagCanClose so closing
''' shows the update splash.
''' </summary>
Public Class dlgWorkOrderRescheduling

    ''' <summary>
    ''' True from the constructor until the end of Load, so the date and group handlers ignore
    ''' values set while the form is being built and filled.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' False when the dialog closes through Cancel, and True once OK has saved, which makes
    ''' FormClosing show the update splash.
    ''' </summary>
    Public flagCanClose As Boolean = False

    Private flagInitialReschedulinBeginValue As Integer = 0
    Private flagInitialReschedulinEndValue As Integer = 0
    ''' <summary>
    ''' Day offsets that OK writes back; they start equal to the stored offsets, so an order whose
    ''' dates were not touched keeps its values.
    ''' </summary>
    Private flagFinalReschedulinBeginValue As Integer = 0
    Private flagFinalReschedulinEndValue As Integer = 0

    ''' <summary>
    ''' Held by reference, so changes made on OK land on the caller's object.
    ''' </summary>
    Private WorkOrderEdited As clsWOWorkOrderHeader
    Private Vessel As clsVessel

    Public Sub New(ByRef relWorkOrderEdited As clsWOWorkOrderHeader, ByRef relVessel As clsVessel)

        ' Set before InitializeComponent so that change events raised while the designer sets
        ' control values do nothing.
        flagLoadingData = True

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False

        Vessel = relVessel
        WorkOrderEdited = relWorkOrderEdited

    End Sub

    Private Sub dlgWorkOrderRescheduling_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Stores the size restored by GetFormSize in Load.
        Call modCom.SaveFormSize(Me, Nothing)
    End Sub

    Private Sub dlgWorkOrderRescheduling_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' e.Cancel is set to False on both branches, so closing is never blocked; only the splash
        ' differs. Cancel closes with the flag False and no splash, while OK closes with it True
        ' and the splash is shown.
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If

    End Sub

    Private Sub dlgWorkOrderRescheduling_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim formGraphics As System.Drawing.Graphics

        formGraphics = Me.CreateGraphics()

        ' At 96 DPI the designer fonts are kept. Otherwise each font is scaled by 100 / DpiX, for
        ' example at 120 DPI a 9 pt font becomes 9 × 100 / 120 = 7.5 pt.
        If formGraphics.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog

        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily,
                                              Me.Font.Size * 100 / formGraphics.DpiX)

            lblHeader.Font = New System.Drawing.Font(lblHeader.Font.FontFamily,
                                                     lblHeader.Font.Size * 100 / formGraphics.DpiX,
                                                     System.Drawing.FontStyle.Bold)

            cbtOK.Font = New System.Drawing.Font(
                cbtOK.Font.FontFamily,
                cbtOK.Font.Size * 100 / formGraphics.DpiX)
            cbtCancel.Font = New System.Drawing.Font(
                cbtCancel.Font.FontFamily,
                cbtCancel.Font.Size * 100 / formGraphics.DpiX)

            dtpDeuDateBegin.Font = New System.Drawing.Font(
                dtpDeuDateBegin.Font.FontFamily,
                dtpDeuDateBegin.Font.Size * 100 / formGraphics.DpiX)
            dtpDueDateEnd.Font = New System.Drawing.Font(
                dtpDueDateEnd.Font.FontFamily,
                dtpDueDateEnd.Font.Size * 100 / formGraphics.DpiX)
            dtpRescheduledDateBegin.Font = New System.Drawing.Font(
                dtpRescheduledDateBegin.Font.FontFamily,
                dtpRescheduledDateBegin.Font.Size * 100 / formGraphics.DpiX)
            dtpResheduledDateEnd.Font = New System.Drawing.Font(
                dtpResheduledDateEnd.Font.FontFamily,
                dtpResheduledDateEnd.Font.Size * 100 / formGraphics.DpiX)
            spinReschedulingValueDateBegin.Font = New System.Drawing.Font(
                spinReschedulingValueDateBegin.Font.FontFamily,
                spinReschedulingValueDateBegin.Font.Size * 100 / formGraphics.DpiX)
            spinReschedulingValueDateEnd.Font = New System.Drawing.Font(
                spinReschedulingValueDateEnd.Font.FontFamily,
                spinReschedulingValueDateEnd.Font.Size * 100 / formGraphics.DpiX)

            memtxtReschedulingReason.Font = New System.Drawing.Font(
                memtxtReschedulingReason.Font.FontFamily,
                memtxtReschedulingReason.Font.Size * 100 / formGraphics.DpiX)

            chkApplyReasonForGroup.Font = New System.Drawing.Font(
                chkApplyReasonForGroup.Font.FontFamily,
                chkApplyReasonForGroup.Font.Size * 100 / formGraphics.DpiX)

            cmbWorkOrderGroup.Font = New System.Drawing.Font(
                cmbWorkOrderGroup.Font.FontFamily,
                cmbWorkOrderGroup.Font.Size * 100 / formGraphics.DpiX)

            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog

        End If

        ' The Graphics was made only to read the DPI and is released here.
        formGraphics.Dispose()

        Call modCom.GetFormSize(Me, True)
        ' Order matters: the group list and data must be in place before flagLoadingData is
        ' cleared, or the change handlers would run on the loaded values.
        Call procRefreshCmbGroups()
        Call procGetData()
        Call procSetUpView()

        flagLoadingData = False

    End Sub

#Region " Initialization procedures "
    Private Sub procGetData()

        ' To get datat for View/Edit operations from database !

        With WorkOrderEdited

            ' Initial and final values start equal, so OK without any date change writes the
            ' stored offsets back unchanged.
            flagInitialReschedulinBeginValue = .ReschedulingBegin
            flagInitialReschedulinEndValue = .ReschedulingEnd
            flagFinalReschedulinBeginValue = .ReschedulingBegin
            flagFinalReschedulinEndValue = .ReschedulingEnd

            dtpDeuDateBegin.DateTime = .DateDueBegin
            dtpDueDateEnd.DateTime = .DateDueEnd

            ' Assigning these raises the date-change handlers, which skip their work because
            ' flagLoadingData is still True.
            dtpRescheduledDateBegin.DateTime = .DateDueBeginRescheduled
            dtpResheduledDateEnd.DateTime = .DateDueEndRescheduled

            spinReschedulingValueDateBegin.Value = .ReschedulingBegin
            spinReschedulingValueDateEnd.Value = .ReschedulingEnd

            memtxtReschedulingReason.Text = .ReschedulingReason

        End With

    End Sub

    Private Sub procRefreshCmbGroups()

        Dim myWorkOrderGroups As clsWOWorkOrderGroupList
        Dim intCnt As Integer

        myWorkOrderGroups = New clsWOWorkOrderGroupList(Vessel.DatabaseConnectionString)

        ' A blank first entry lets no group be chosen; validation rejects that only while the
        ' group checkbox is checked.
        cmbWorkOrderGroup.Properties.Items.Clear()
        cmbWorkOrderGroup.Properties.Items.Add("")

        For intCnt = 0 To myWorkOrderGroups.Count - 1
            cmbWorkOrderGroup.Properties.Items.Add(myWorkOrderGroups.Item(intCnt).GroupTitle)
        Next

    End Sub

    Private Sub procSetUpView()
    End Sub

#End Region

#Region " Validation procedures "

    Public Function funIsInvalidField(ByVal ValidatedControl As System.Windows.Forms.Control) As Boolean

        ' GetError returns an empty string when the control has no error, so a non-zero length
        ' converts to True and the control counts as invalid.
        If provErrEntry.GetError(ValidatedControl).Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show(
                "Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Focus goes back to the offending control so the user lands on it after closing the
            ' message.
            ValidatedControl.Focus()
            Return (True)
        Else
            Return (False)
        End If

    End Function

    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit,
                                         ByVal cancel_event As Boolean)

        ' An error is set when the text is empty or the caller already passed cancel_event as
        ' True; otherwise it is cleared.
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event = True Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If

    End Sub

    Private Sub cmbWorkOrderGroup_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbWorkOrderGroup.Validating

        ' The group only has to be filled in when the reason is to be applied to a group.
        If chkApplyReasonForGroup.Checked Then
            Call procValidateCmbNoEmptyDX(cmbWorkOrderGroup, e.Cancel)
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order: rescheduled begin, rescheduled end, then group. The first control with
    ''' an error shows its message and returns False, so later checks are skipped.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        ' To force theControl Vlidated event run and set error and focus
        dtpRescheduledDateBegin.Focus()
        ' Moving focus on to btnHelp makes the control lose focus, so its validation handlers run
        ' before its error is read.
        btnHelp.Focus()

        If funIsInvalidField(dtpRescheduledDateBegin) Then
            Return False
        End If

        ' To force theControl Vlidated event run and set error and focus
        dtpResheduledDateEnd.Focus()
        btnHelp.Focus()

        If funIsInvalidField(dtpResheduledDateEnd) Then
            Return False
        End If

        ' The group error is set directly as well, because the combo's validation may not run if
        ' it never held focus.
        If chkApplyReasonForGroup.Checked Then
            If cmbWorkOrderGroup.Text = "" Then
                provErrEntry.SetError(cmbWorkOrderGroup, "Empty field not alowed !")
            Else
                provErrEntry.SetError(cmbWorkOrderGroup, "")
            End If
        End If

        ' To force the control Vlidated event to run and set error and focus
        cmbWorkOrderGroup.Focus()
        btnHelp.Focus()

        If funIsInvalidField(cmbWorkOrderGroup) Then
            Return False
        End If

        Return (True)

    End Function

#End Region

#Region " Help call procedure "

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        ' HelpFilesViewer picks the built-in help form or the system browser. Any other value, or
        ' any language other than English or Polish, opens nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            Case "Help viewer"

                ' ManageFrame decides whether another window may be opened; if it refuses, the
                ' user gets a message instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                    Dim myFrmHelp As New frmHelp
                    myFrmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myFrmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Online help falls back to the local location when the internet
                            ' connection test fails.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                myFrmHelp.HelpFilesLocation = "Local server"
                            Else
                                myFrmHelp.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myFrmHelp.HelpFile = "11300_WorkOrdersRescheduling.html"
                                Case "Polish"
                                    myFrmHelp.HelpFile = "11300_WorkOrdersReschedulingPOL.html"
                            End Select
                        Case "Local server"
                            myFrmHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myFrmHelp.HelpFile = "11300_WorkOrdersRescheduling.html"
                                Case "Polish"
                                    myFrmHelp.HelpFile = "11300_WorkOrdersReschedulingPOL.html"
                            End Select
                    End Select

                    myFrmHelp.Show()

                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' Process.Start hands the address or file path to the shell, which
                                ' opens it with the default handler.
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/11300_WorkOrdersRescheduling.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/11300_WorkOrdersReschedulingPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & _
                                                                 "11300_WorkOrdersRescheduling.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & _
                                                                 "11300_WorkOrdersReschedulingPOL.html")
                        End Select
                End Select

        End Select

    End Sub

#End Region

#Region " Input data related procedures "

    Private Sub cbtCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        Dim myWorkOrders As clsWOWorkOrderHeaderList
        Dim intListCnt As Integer

        ' When validation fails nothing is written and the dialog stays open.
        If funValidateControls() = True Then

            ' To update data to be updated in the database !
            WorkOrderEdited.ReschedulingBegin = flagFinalReschedulinBeginValue
            WorkOrderEdited.ReschedulingEnd = flagFinalReschedulinEndValue
            WorkOrderEdited.ReschedulingReason = memtxtReschedulingReason.Text
            ' The edited order is updated before the owner refresh so the parent dialog shows the
            ' new dates.
            WorkOrderEdited.RefreshReshedulingData()

            ' The dialog must be shown with a dlgWorkOrderNewEdit as its Owner; any other owner,
            ' or none, makes this line throw.
            CType(Me.Owner, dlgWorkOrderNewEdit).RefreshWorkOrderData()

            If chkApplyReasonForGroup.Checked Then

                ' The group's orders are loaded by the group title shown in the combo box.
                myWorkOrders = New clsWOWorkOrderHeaderList(
                    cmbWorkOrderGroup.Text,
                    Vessel,
                    True,
                    True)

                For intListCnt = 0 To myWorkOrders.Count - 1

                    ' Each order in the group gets the same day offsets, not the same dates, so
                    ' the shift is measured from each order's own due dates. For example, a +3
                    ' offset moves every order three days later than its own due date.
                    myWorkOrders(intListCnt).ReschedulingBegin = flagFinalReschedulinBeginValue
                    myWorkOrders(intListCnt).ReschedulingEnd = flagFinalReschedulinEndValue

                    myWorkOrders(intListCnt).ReschedulingReason = memtxtReschedulingReason.Text
                    myWorkOrders(intListCnt).RefreshReshedulingData()

                Next

            End If

            ' Setting the flag before Close makes FormClosing show the update splash.
            flagCanClose = True
            Me.Close()

        Else
            flagCanClose = False
        End If

    End Sub

    Private Sub chkApplyReasonForGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkApplyReasonForGroup.CheckedChanged
        If chkApplyReasonForGroup.Checked = True Then
            cmbWorkOrderGroup.Enabled = True
        Else
            ' Clearing the error on uncheck stops an old group error from blocking OK.
            cmbWorkOrderGroup.Enabled = False
            provErrEntry.SetError(cmbWorkOrderGroup, "")
        End If
    End Sub

    ''' <summary>
    ''' DateTimeChanged and EditValueChanged run the same logic, so both may fire for one edit; the
    ''' repeated work gives the same result each time.
    ''' </summary>
    Private Sub dtpRescheduledDateBegin_DateTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpRescheduledDateBegin.DateTimeChanged

        If flagLoadingData = False Then
            ' The begin-after-end error goes on both pickers, so either picker reports it on
            ' validation and either one can clear it.
            If dtpRescheduledDateBegin.DateTime > dtpResheduledDateEnd.DateTime Then
                provErrEntry.SetError(dtpRescheduledDateBegin, "Rescheduled date begin cannot be later than rescheduled date end !")
                provErrEntry.SetError(dtpResheduledDateEnd, "Rescheduled date begin cannot be later than rescheduled date end !")
            Else
                provErrEntry.SetError(dtpRescheduledDateBegin, "")
                provErrEntry.SetError(dtpResheduledDateEnd, "")
            End If

            ' The offset is the signed number of days from the order's original due begin to the
            ' picked date. For example, a due begin of 10 March and a picked 14 March give 4, and
            ' 7 March gives −3.
            flagFinalReschedulinBeginValue = CInt(DateDiff(DateInterval.Day, WorkOrderEdited.DateDueBegin, dtpRescheduledDateBegin.DateTime.Date))

            spinReschedulingValueDateBegin.Value = flagFinalReschedulinBeginValue
        End If

    End Sub

    Private Sub dtpRescheduledDateBegin_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpRescheduledDateBegin.EditValueChanged
        If flagLoadingData = False Then

            If dtpRescheduledDateBegin.DateTime > dtpResheduledDateEnd.DateTime Then
                provErrEntry.SetError(dtpRescheduledDateBegin, "Rescheduled date begin cannot be later than rescheduled date end !")
                provErrEntry.SetError(dtpResheduledDateEnd, "Rescheduled date begin cannot be later than rescheduled date end !")
            Else
                provErrEntry.SetError(dtpRescheduledDateBegin, "")
                provErrEntry.SetError(dtpResheduledDateEnd, "")
            End If

            flagFinalReschedulinBeginValue = CInt(DateDiff(DateInterval.Day, WorkOrderEdited.DateDueBegin, dtpRescheduledDateBegin.DateTime.Date))

            spinReschedulingValueDateBegin.Value = flagFinalReschedulinBeginValue

        End If
    End Sub

    Private Sub dtpResheduledDateEnd_DateTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpResheduledDateEnd.DateTimeChanged

        If flagLoadingData = False Then
            If dtpRescheduledDateBegin.DateTime > dtpResheduledDateEnd.DateTime Then
                provErrEntry.SetError(dtpRescheduledDateBegin, "Rescheduled date begin cannot be later than rescheduled date end !")
                provErrEntry.SetError(dtpResheduledDateEnd, "Rescheduled date begin cannot be later than rescheduled date end !")
            Else
                provErrEntry.SetError(dtpRescheduledDateBegin, "")
                provErrEntry.SetError(dtpResheduledDateEnd, "")
            End If

            ' The end offset is measured from the original due end, not from the due begin, so
            ' begin and end can move by different amounts.
            flagFinalReschedulinEndValue = CInt(DateDiff(DateInterval.Day, WorkOrderEdited.DateDueEnd, dtpResheduledDateEnd.DateTime.Date))

            spinReschedulingValueDateEnd.Value = flagFinalReschedulinEndValue
        End If

    End Sub

    Private Sub dtpResheduledDateEnd_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpResheduledDateEnd.EditValueChanged
        If flagLoadingData = False Then

            If dtpRescheduledDateBegin.DateTime > dtpResheduledDateEnd.DateTime Then
                provErrEntry.SetError(dtpRescheduledDateBegin, "Rescheduled date begin cannot be later than rescheduled date end !")
                provErrEntry.SetError(dtpResheduledDateEnd, "Rescheduled date begin cannot be later than rescheduled date end !")
            Else
                provErrEntry.SetError(dtpRescheduledDateBegin, "")
                provErrEntry.SetError(dtpResheduledDateEnd, "")
            End If

            ' Same computation as the DateTimeChanged handler, measured from DateDueEnd; its
            ' result goes to the end spin editor.
            flagFinalReschedulinEndValue = CInt(DateDiff(DateInterval.Day, WorkOrderEdited.DateDueEnd, dtpResheduledDateEnd.DateTime.Date))

            spinReschedulingValueDateEnd.Value = flagFinalReschedulinEndValue

        End If

    End Sub

    Private Sub cmbWorkOrderGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWorkOrderGroup.SelectedIndexChanged
        If flagLoadingData = False Then

            If chkApplyReasonForGroup.Checked Then

                ' Picking the blank first entry while the group option is checked flags the field
                ' at once, without waiting for OK.
                If cmbWorkOrderGroup.Text = "" Then
                    provErrEntry.SetError(cmbWorkOrderGroup, "Empty field not alowed !")
                Else
                    provErrEntry.SetError(cmbWorkOrderGroup, "")
                End If
            End If
        End If
    End Sub

#End Region

End Class
