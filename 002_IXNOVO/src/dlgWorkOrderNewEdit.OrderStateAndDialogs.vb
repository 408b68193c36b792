' Event handlers of the work order dialog that turn user actions into changes on the edited work
' order header, and that open related windows. The approval and monitoring checkboxes set or clear
' their state with the current user's signature. They then show the values the header now holds
' and call SetUpButtons. Handlers that react to value changes do nothing while flagLoadingData is
' set, so filling the controls during load does not write to the header. The other buttons pass
' the shared WorkOrderHeaderEdited, WorkOrderItemEdited and Vessel to child dialogs, reports and
' log windows.
Imports DevExpress.XtraEditors

Partial Public Class dlgWorkOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Order state"
    ''' <summary>
    ''' Pending edits go through UpdateEdit before the approval changes, as in the requisition
    ''' order dialog. The signature box then shows the value held by the header.
    ''' </summary>
    Private Sub chkApproveOrder_CheckedChanged(sender As Object, e As EventArgs) Handles chkApproveOrder.CheckedChanged
        ' Without this guard, setting Checked from the header during load would call SetApproved
        ' or SetNotApproved and write the loading user's signature.
        If Not flagLoadingData Then
            WorkOrderHeaderEdited.UpdateEdit(False, "")
            If chkApproveOrder.Checked Then
                WorkOrderHeaderEdited.SetApproved(frmZALVINIA.ZALVINIA.User.UserSignature)
            Else
                WorkOrderHeaderEdited.SetNotApproved(frmZALVINIA.ZALVINIA.User.UserSignature)
            End If
            txtApprovedBySignature.Text = WorkOrderHeaderEdited.ApprovedBySignature
            SetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the approval handler, but also keeps the monitoring date picker in
    ''' step with the header.
    ''' </summary>
    Private Sub chkMonitOrder_CheckedChanged(sender As Object, e As EventArgs) Handles chkMonitOrder.CheckedChanged
        If Not flagLoadingData Then
            WorkOrderHeaderEdited.UpdateEdit(False, "")
            If chkMonitOrder.Checked Then
                WorkOrderHeaderEdited.SetMonit(frmZALVINIA.ZALVINIA.User.UserSignature)
                ' The date is read back from the header after SetMonit, so the picker shows the
                ' value the header stored rather than one made here.
                dtpMonitDate.EditValue = WorkOrderHeaderEdited.DateMonit
            Else
                WorkOrderHeaderEdited.SetNotMonit(frmZALVINIA.ZALVINIA.User.UserSignature)
                ' Unchecking clears the picker, so it never shows a date for an order that is not
                ' monitored.
                dtpMonitDate.EditValue = Nothing
            End If
            txtMonitBySignature.Text = WorkOrderHeaderEdited.MonitBySignature
            SetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' SendWorkOrder writes the status "Sent"; the dialog then shows it and relocks its controls.
    ''' </summary>
    Private Sub cbtSendOrder_Click(sender As Object, e As EventArgs) Handles cbtSendOrder.Click
        ' Only a return value of 1 counts as sent; any other value leaves the status text and
        ' buttons unchanged and shows the error.
        If WorkOrderHeaderEdited.SendWorkOrder() = 1 Then
            txtlblOrderStatus.Text = WorkOrderHeaderEdited.StatusGeneral
            SetUpButtons()
        Else
            XtraMessageBox.Show("Work order not sent! Update order before sending.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Text other than "Urgent" or "Not urgent" leaves IsUrgent unchanged.
    ''' </summary>
    Private Sub cmbPriority_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPriority.SelectedIndexChanged
        If Not flagLoadingData Then
            ' The match is made on the displayed text, not on the index, so renaming the combo
            ' items also requires changing these literals.
            Select Case cmbPriority.Text
                Case "Urgent"
                    WorkOrderHeaderEdited.IsUrgent = True
                Case "Not urgent"
                    WorkOrderHeaderEdited.IsUrgent = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' EditValueChanged and DateTimeChanged both run the same check; if both fire for one change,
    ''' the second run only sets the same errors again.
    ''' </summary>
    Private Sub dtpDueDateEnd_EditValueChanged(sender As Object, e As EventArgs) Handles dtpDueDateEnd.EditValueChanged
        procValidateDueDates()
    End Sub

    Private Sub dtpDueDateEnd_DateTimeChanged(sender As Object, e As EventArgs) Handles dtpDueDateEnd.DateTimeChanged
        procValidateDueDates()
    End Sub

    ''' <summary>
    ''' The same check as the due date begin handlers: both pickers get the error.
    ''' </summary>
    Private Sub procValidateDueDates()
        If Not flagLoadingData Then
            ' The comparison is strictly greater-than, so equal dates pass. For example, a begin
            ' date of the 10th with an end date of the 5th flags both pickers.
            If dtpDueDateBegin.DateTime > dtpDueDateEnd.DateTime Then
                provErrEntry.SetError(dtpDueDateBegin, "Due date begin cannot be later than due date end !")
                provErrEntry.SetError(dtpDueDateEnd, "Due date begin cannot be later than due date end !")
            Else
                provErrEntry.SetError(dtpDueDateBegin, "")
                provErrEntry.SetError(dtpDueDateEnd, "")
            End If
        End If
    End Sub
#End Region

#Region "Dialogs"
    Private Sub cbtReschedule_Click(sender As Object, e As EventArgs) Handles cbtReschedule.Click
        ' dlgWorkOrderRescheduling refreshes this dialog through its Owner.
        Dim dlg As New dlgWorkOrderRescheduling(WorkOrderHeaderEdited, Vessel)
        ' ShowDialog blocks this dialog until the rescheduling dialog closes.
        dlg.ShowDialog(Me)
    End Sub

    Private Sub cbtReportOrder_Click(sender As Object, e As EventArgs) Handles cbtReportOrder.Click
        ' The frame key joins a prefix with Vessel.ItemStamp, so each vessel gets its own key; a
        ' False result means the window is refused.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" & Vessel.ItemStamp, 1, "New") Then
            Dim dlg As New dlgJobReportNewEdit(WorkOrderHeaderEdited, Vessel, "New", "WorkOrderNewEdit")
            ' Show is modeless, so this dialog stays usable while the job report is open.
            dlg.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cbtPrintWorkOrder_Click(sender As Object, e As EventArgs) Handles cbtPrintWorkOrder.Click
        Dim printWO As New repWorkOrderPrintout(WorkOrderHeaderEdited, WorkOrderItemEdited, Vessel, frmZALVINIA.ZALVINIA.StatusSystem)
        ' CreateDocument builds the report pages before the print tool shows them in the ribbon
        ' preview.
        printWO.CreateDocument()
        Dim printToolWO As New DevExpress.XtraReports.UI.ReportPrintTool(printWO)
        printToolWO.ShowRibbonPreview()
    End Sub

    ''' <summary>
    ''' Any open mode other than "View" opens the text for editing.
    ''' </summary>
    Private Sub cbtRemarks_Click(sender As Object, e As EventArgs) Handles cbtRemarks.Click
        procShowRemarks("WorkOrderRemarks")
    End Sub

    Private Sub cbtNotes_Click(sender As Object, e As EventArgs) Handles cbtNotes.Click
        procShowRemarks("WorkOrderNotes")
    End Sub

    Private Sub cbtReason_Click(sender As Object, e As EventArgs) Handles cbtReason.Click
        procShowRemarks("WorkOrderBreakdownReason")
    End Sub

    Private Sub procShowRemarks(ByVal RemarksSource As String)
        ' Every open mode except "View" maps to "Edit"; for example, "New" gives "Edit". The three
        ' buttons differ only in the source string they pass.
        Dim popFrm As New dlgRemarksRtf(WorkOrderHeaderEdited, WorkOrderItemEdited, RemarksSource, If(flagOpenMode <> "View", "Edit", "View"), Vessel.VesselStatus.DBLanguage)
        popFrm.ShowDialog(Me)
    End Sub

    Private Sub cbtDrawings_Click(sender As Object, e As EventArgs) Handles cbtDrawings.Click
        Dim popFrm As New dlgPictiresWORO(WorkOrderHeaderEdited, Vessel, flagOpenMode)
        popFrm.ShowDialog(Me)
    End Sub

    Private Sub cbtJobHistory_Click(sender As Object, e As EventArgs) Handles cbtJobHistory.Click
        ' The ManageFrame result is kept here and acted on only after the frame's selected keys
        ' have been checked.
        Dim Edits As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGCOM" & Vessel.ItemStamp, 1, "View")
        If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).OpenedInstances = 1 Then
            ' When exactly one instance is open and the frame has no selected keys, an empty
            ' "gridLC" key is added before the log window is created.
            If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLC", New modCls.clsItemSelectedKey("gridLC", "", False))
        End If
        If Edits Then
            Dim LogComponents As New frmLogComponents(Vessel, WorkOrderHeaderEdited.ItemStamp)
            LogComponents.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Shows the reports of the jobs the order was made from.
    ''' </summary>
    Private Sub cbtReportsHistory_Click(sender As Object, e As EventArgs) Handles cbtReportsHistory.Click
        Dim flagOpenNewWindow As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Vessel.ItemStamp, 1, "View")
        ' The same seeding as in the job history handler, written as one AndAlso condition and
        ' using the "gridLR" key.
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New modCls.clsItemSelectedKey("gridLR", "", False))
        End If
        If flagOpenNewWindow Then
            ' WorkOrderJobSource is split on "#", so a source holding two jobs separated by "#"
            ' gives two entries for the reports window.
            Dim frmLR As New frmLogReports(Vessel, ParseStringToArray(WorkOrderHeaderEdited.WorkOrderJobSource, "#"), "WorkOrder")
            frmLR.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Selects the chosen component of the order's tree in the vessel's components manager, or
    ''' the part when the order is for a part.
    ''' </summary>
    Private Sub lstComponentsTree_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstComponentsTree.SelectedIndexChanged
        ' Requiring SelectedIndex >= 0 keeps ElementAt from being called with -1 when the
        ' selection is cleared.
        If Not flagLoadingData AndAlso lstComponentsTree.SelectedIndex >= 0 Then
            ' The loop does not stop at the first match, so every open form whose caption matches
            ' is updated.
            For i As Integer = 0 To Application.OpenForms.Count - 1
                Try
                    ' The manager is found by its caption, the vessel name plus " - components
                    ' manager"; if no such form is open, nothing happens.
                    If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                        ' The list position is used as an index into ComponentsTree, so the list
                        ' items must follow the tree's element order. Components are selected by
                        ' ComponentNumber, parts by ItemStamp.
                        If WorkOrderHeaderEdited.IsPart = False Then
                            CType(Application.OpenForms.Item(i), frmComponentsManager).RemoteSelectComponent(WorkOrderHeaderEdited.ComponentsTree.ElementAt(lstComponentsTree.SelectedIndex).Value.ComponentNumber)
                        Else
                            CType(Application.OpenForms.Item(i), frmComponentsManager).RemoteSelectPart(WorkOrderHeaderEdited.ComponentsTree.ElementAt(lstComponentsTree.SelectedIndex).Value.ItemStamp)
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
        End If
    End Sub
#End Region

End Class
