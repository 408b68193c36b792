' Prepares the work order dialog when it opens and tidies up when it closes. On load it shrinks
' fonts on screens that are not 96 DPI and restores the saved form size. It then fills the lookup
' combos, loads the order through procGetWorkOrderData, fits the department combo and the buttons,
' and marks the order as read, refreshing whichever manager window opened it. On close it saves
' the size and asks frmZALVINIA.ZALVINIA to close the frame registered under "WODLG" plus the
' vessel stamp. The handlers share the form-level flags flagOpenFrom, flagOpenMode, flagCanClose
' and flagLoadingData, together with the WorkOrderHeaderEdited and Vessel objects.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraGrid.Views.Grid
Imports IXNOVO.modCom
Imports System.Drawing.Printing

Partial Public Class dlgWorkOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm


	''' <summary>
	''' Runs the whole load sequence in a fixed order: font scaling, saved size, combo lists, order
	''' data, department combo, buttons, then read-marking. The department combo is refreshed only
	''' after procGetWorkOrderData, because it takes WorkOrderHeaderEdited.CompanyDepartment as its
	''' argument.
	''' </summary>
	Private Sub dlgWorkOrderNewEdit_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim oGraphics As System.Drawing.Graphics
        ' A Graphics object is created only to read the screen's horizontal DPI, and it is
        ' disposed once scaling is done.
        oGraphics = Me.CreateGraphics
        ' At exactly 96 DPI the designer fonts are left alone, and only the border style is fixed.
        If oGraphics.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Each font is rebuilt at Size * 100 / DpiX points. For example, at 120 DPI a 9 pt
            ' font becomes 9 * 100 / 120 = 7.5 pt, and at 144 DPI it becomes 6.25 pt. The divisor
            ' is 100, not 96, so the result is not a plain inverse of the DPI ratio. This Font
            ' constructor gives a Regular style, so any designer style other than the Bold passed
            ' explicitly on a few lines is dropped.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / oGraphics.DpiX)
            ' The header, order number, title, source, rescheduling and status fields pass
            ' FontStyle.Bold, so they keep their bold look after rescaling.
            lblHeader.Font = New System.Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / oGraphics.DpiX, FontStyle.Bold)
            cbtReason.Font = New System.Drawing.Font(cbtReason.Font.FontFamily, cbtReason.Font.Size * 100 / oGraphics.DpiX)
            cbtReschedule.Font = New System.Drawing.Font(cbtReschedule.Font.FontFamily, cbtReschedule.Font.Size * 100 / oGraphics.DpiX)
            cbtRemarks.Font = New System.Drawing.Font(cbtRemarks.Font.FontFamily, cbtRemarks.Font.Size * 100 / oGraphics.DpiX)
            cbtSendOrder.Font = New System.Drawing.Font(cbtSendOrder.Font.FontFamily, cbtSendOrder.Font.Size * 100 / oGraphics.DpiX)
            cbtNotes.Font = New System.Drawing.Font(cbtNotes.Font.FontFamily, cbtNotes.Font.Size * 100 / oGraphics.DpiX)
            cbtReportOrder.Font = New System.Drawing.Font(cbtReportOrder.Font.FontFamily, cbtReportOrder.Font.Size * 100 / oGraphics.DpiX)
            cbtDrawings.Font = New System.Drawing.Font(cbtDrawings.Font.FontFamily, cbtDrawings.Font.Size * 100 / oGraphics.DpiX)
            cbtPrintWorkOrder.Font = New System.Drawing.Font(cbtPrintWorkOrder.Font.FontFamily, cbtPrintWorkOrder.Font.Size * 100 / oGraphics.DpiX)
            cbtJobHistory.Font = New System.Drawing.Font(cbtJobHistory.Font.FontFamily, cbtJobHistory.Font.Size * 100 / oGraphics.DpiX)
            cbtReportsHistory.Font = New System.Drawing.Font(cbtReportsHistory.Font.FontFamily, cbtReportsHistory.Font.Size * 100 / oGraphics.DpiX)
            cbtOK.Font = New System.Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / oGraphics.DpiX)
            cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / oGraphics.DpiX)
            txtlblWorkOrderNumber.Font = New System.Drawing.Font(txtlblWorkOrderNumber.Font.FontFamily, txtlblWorkOrderNumber.Font.Size * 100 / oGraphics.DpiX, FontStyle.Bold)
            txtWorkOrderTitle.Font = New System.Drawing.Font(txtWorkOrderTitle.Font.FontFamily, txtWorkOrderTitle.Font.Size * 100 / oGraphics.DpiX, FontStyle.Bold)
            cmbWorkOrderSource.Font = New System.Drawing.Font(cmbWorkOrderSource.Font.FontFamily, cmbWorkOrderSource.Font.Size * 100 / oGraphics.DpiX, FontStyle.Bold)
            cmbWorkOrderGroup.Font = New System.Drawing.Font(cmbWorkOrderGroup.Font.FontFamily, cmbWorkOrderGroup.Font.Size * 100 / oGraphics.DpiX)
            cmbCompanyDepartment.Font = New System.Drawing.Font(cmbCompanyDepartment.Font.FontFamily, cmbCompanyDepartment.Font.Size * 100 / oGraphics.DpiX)
            cmbgridComponentManufacturer.Font = New System.Drawing.Font(cmbgridComponentManufacturer.Font.FontFamily, cmbgridComponentManufacturer.Font.Size * 100 / oGraphics.DpiX)
            cmbGeneralDepartment.Font = New System.Drawing.Font(cmbGeneralDepartment.Font.FontFamily, cmbGeneralDepartment.Font.Size * 100 / oGraphics.DpiX)
            chkEncloseComponentTechnicalDescription.Font = New System.Drawing.Font(chkEncloseComponentTechnicalDescription.Font.FontFamily, chkEncloseComponentTechnicalDescription.Font.Size * 100 / oGraphics.DpiX)
            cmbgridComponentTechnicalDesription.Font = New System.Drawing.Font(cmbgridComponentTechnicalDesription.Font.FontFamily, cmbgridComponentTechnicalDesription.Font.Size * 100 / oGraphics.DpiX)
            cmbIncharged.Font = New System.Drawing.Font(cmbIncharged.Font.FontFamily, cmbIncharged.Font.Size * 100 / oGraphics.DpiX)
            cmbPriority.Font = New System.Drawing.Font(cmbPriority.Font.FontFamily, cmbPriority.Font.Size * 100 / oGraphics.DpiX)
            txtlblIssuedBy.Font = New System.Drawing.Font(txtlblIssuedBy.Font.FontFamily, txtlblIssuedBy.Font.Size * 100 / oGraphics.DpiX)
            dtplblIssueDate.Font = New System.Drawing.Font(dtplblIssueDate.Font.FontFamily, dtplblIssueDate.Font.Size * 100 / oGraphics.DpiX)
            cmbTechnicalManager.Font = New System.Drawing.Font(cmbTechnicalManager.Font.FontFamily, cmbTechnicalManager.Font.Size * 100 / oGraphics.DpiX)
            dtpDueDateBegin.Font = New System.Drawing.Font(dtpDueDateBegin.Font.FontFamily, dtpDueDateBegin.Font.Size * 100 / oGraphics.DpiX)
            cmbContractorType.Font = New System.Drawing.Font(cmbContractorType.Font.FontFamily, cmbContractorType.Font.Size * 100 / oGraphics.DpiX)
            cmbgridContractorDetails.Font = New System.Drawing.Font(cmbgridContractorDetails.Font.FontFamily, cmbgridContractorDetails.Font.Size * 100 / oGraphics.DpiX)
            dtpDueDateEnd.Font = New System.Drawing.Font(dtpDueDateEnd.Font.FontFamily, dtpDueDateEnd.Font.Size * 100 / oGraphics.DpiX)
            cmbWorkType.Font = New System.Drawing.Font(cmbWorkType.Font.FontFamily, cmbWorkType.Font.Size * 100 / oGraphics.DpiX)
            txtlblRescheduling.Font = New System.Drawing.Font(txtlblRescheduling.Font.FontFamily, txtlblRescheduling.Font.Size * 100 / oGraphics.DpiX, FontStyle.Bold)
            cmbgridLocation.Font = New System.Drawing.Font(cmbgridLocation.Font.FontFamily, cmbgridLocation.Font.Size * 100 / oGraphics.DpiX)
            txtlblOrderStatus.Font = New System.Drawing.Font(txtlblOrderStatus.Font.FontFamily, txtlblOrderStatus.Font.Size * 100 / oGraphics.DpiX, FontStyle.Bold)
            chkCancelOrder.Font = New System.Drawing.Font(chkCancelOrder.Font.FontFamily, chkCancelOrder.Font.Size * 100 / oGraphics.DpiX)
            chkRequisitionOrdersEnclosed.Font = New System.Drawing.Font(chkRequisitionOrdersEnclosed.Font.FontFamily, chkRequisitionOrdersEnclosed.Font.Size * 100 / oGraphics.DpiX)
            cmbchkRequisitionOrders.Font = New System.Drawing.Font(cmbchkRequisitionOrders.Font.FontFamily, cmbchkRequisitionOrders.Font.Size * 100 / oGraphics.DpiX)
            progAlreadyCompleted.Font = New System.Drawing.Font(progAlreadyCompleted.Font.FontFamily, progAlreadyCompleted.Font.Size * 100 / oGraphics.DpiX)
            chkCompleteOrder.Font = New System.Drawing.Font(chkCompleteOrder.Font.FontFamily, chkCompleteOrder.Font.Size * 100 / oGraphics.DpiX)
            memtxtDescription.Font = New System.Drawing.Font(memtxtDescription.Font.FontFamily, memtxtDescription.Font.Size * 100 / oGraphics.DpiX)
            lstComponentsTree.Font = New System.Drawing.Font(lstComponentsTree.Font.FontFamily, lstComponentsTree.Font.Size * 100 / oGraphics.DpiX)
            chkApproveOrder.Font = New System.Drawing.Font(chkApproveOrder.Font.FontFamily, chkApproveOrder.Font.Size * 100 / oGraphics.DpiX)
            txtApprovedBySignature.Font = New System.Drawing.Font(txtApprovedBySignature.Font.FontFamily, txtApprovedBySignature.Font.Size * 100 / oGraphics.DpiX)
            chkMonitOrder.Font = New System.Drawing.Font(chkMonitOrder.Font.FontFamily, chkMonitOrder.Font.Size * 100 / oGraphics.DpiX)
            dtpMonitDate.Font = New System.Drawing.Font(dtpMonitDate.Font.FontFamily, dtpMonitDate.Font.Size * 100 / oGraphics.DpiX)
            txtMonitBySignature.Font = New System.Drawing.Font(txtMonitBySignature.Font.FontFamily, txtMonitBySignature.Font.Size * 100 / oGraphics.DpiX)
            ' The numbered label controls are rescaled with the same formula and a Regular style.
            LabelControl1.Font = New System.Drawing.Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / oGraphics.DpiX)
            LabelControl2.Font = New System.Drawing.Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / oGraphics.DpiX)
            LabelControl3.Font = New System.Drawing.Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / oGraphics.DpiX)
            LabelControl4.Font = New System.Drawing.Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / oGraphics.DpiX)
            LabelControl5.Font = New System.Drawing.Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / oGraphics.DpiX)
            LabelControl6.Font = New System.Drawing.Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / oGraphics.DpiX)
            LabelControl8.Font = New System.Drawing.Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100 / oGraphics.DpiX)
            LabelControl9.Font = New System.Drawing.Font(LabelControl9.Font.FontFamily, LabelControl9.Font.Size * 100 / oGraphics.DpiX)
            LabelControl10.Font = New System.Drawing.Font(LabelControl10.Font.FontFamily, LabelControl10.Font.Size * 100 / oGraphics.DpiX)
            LabelControl11.Font = New System.Drawing.Font(LabelControl11.Font.FontFamily, LabelControl11.Font.Size * 100 / oGraphics.DpiX)
            LabelControl12.Font = New System.Drawing.Font(LabelControl12.Font.FontFamily, LabelControl12.Font.Size * 100 / oGraphics.DpiX)
            LabelControl13.Font = New System.Drawing.Font(LabelControl13.Font.FontFamily, LabelControl13.Font.Size * 100 / oGraphics.DpiX)
            LabelControl14.Font = New System.Drawing.Font(LabelControl14.Font.FontFamily, LabelControl14.Font.Size * 100 / oGraphics.DpiX)
            LabelControl15.Font = New System.Drawing.Font(LabelControl15.Font.FontFamily, LabelControl15.Font.Size * 100 / oGraphics.DpiX)
            LabelControl16.Font = New System.Drawing.Font(LabelControl16.Font.FontFamily, LabelControl16.Font.Size * 100 / oGraphics.DpiX)
            LabelControl17.Font = New System.Drawing.Font(LabelControl17.Font.FontFamily, LabelControl17.Font.Size * 100 / oGraphics.DpiX)
            LabelControl18.Font = New System.Drawing.Font(LabelControl18.Font.FontFamily, LabelControl18.Font.Size * 100 / oGraphics.DpiX)
            LabelControl19.Font = New System.Drawing.Font(LabelControl19.Font.FontFamily, LabelControl19.Font.Size * 100 / oGraphics.DpiX)
            LabelControl20.Font = New System.Drawing.Font(LabelControl20.Font.FontFamily, LabelControl20.Font.Size * 100 / oGraphics.DpiX)
            LabelControl21.Font = New System.Drawing.Font(LabelControl21.Font.FontFamily, LabelControl21.Font.Size * 100 / oGraphics.DpiX)
            LabelControl22.Font = New System.Drawing.Font(LabelControl22.Font.FontFamily, LabelControl22.Font.Size * 100 / oGraphics.DpiX)
            ' Both branches end with FixedDialog, so the user cannot resize the border whatever
            ' the DPI.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object is disposed before anything else runs, because the DPI value is no
        ' longer needed.
        oGraphics.Dispose()
        ' Restores the stored form size. It is paired with modCom.SaveFormSize in the FormClosed
        ' handler.
        modCom.GetFormSize(Me, True)

        ' Incharged - Initialize Combo
        procRefreshCmbIncharged()

        ' Groups - Initialize Combo
        procRefreshCmbGroups()

        ' Technical Manager - Initialize Combo
        procRefreshCmbTechnicalManager()

        ' Location - Initialize Combo
        procRefreshCmbLocations()

        ' Contractors - Initialize Combo
        procRefreshCmbContractorDetails()

        ' Components - Manufacturers - Initialize Combo
        procRefreshCmbComponentManufacturer()

        ' Components - Technical Description - Initialize Combo
        procRefreshCmbComponentTechnicalDescription()

        ' Requisition Orders - Initialize Combo
        procRefreshCmbRequisitionOrders()

        ' -----------------------------------------
        ' Get Work Order Data and fit the form
        ' -----------------------------------------
        procGetWorkOrderData()

        ' Company Departments - Fit the combo
        procRefreshCmbGeneralDepartments(WorkOrderHeaderEdited.CompanyDepartment)

        ' Fit the Form for Operational mode
        Call SetUpButtons()

        ' Read-marking happens only for an order not yet read. SetAsReaded writes through
        ' Vessel.DBSystem, and only a return value of 1, a first successful insert, triggers the
        ' refresh of the opener. Any other value skips it.
        If WorkOrderHeaderEdited.IsReaded = False Then
            'not readed before
            If WorkOrderHeaderEdited.SetAsReaded(Vessel.DBSystem) = 1 Then 'insert succesful = readed for the first time
                ' flagOpenFrom decides which manager window is refreshed. "JobNewEdit",
                ' "WorkOrdersLog" and any unlisted value refresh nothing.
                Select Case flagOpenFrom
                    Case "WorkOrdersManager"
                        'set the proper selected order on workordermanager
                        With frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp)
                            ' Stores this order's ItemStamp as the selected key of the work orders
                            ' grid in the frame registered as "WOMAN" plus the vessel stamp. The
                            ' refresh below reads that key back, so the grid can reselect the
                            ' order.
                            .ItemSelectedKeys("gridWorkOrders").ItemKey = WorkOrderHeaderEdited.ItemStamp

                            ' Here the manager is reached through Me.Owner, so the dialog must
                            ' have been shown with a frmWorkOrdersManager as its owner. This cast
                            ' sits outside any Try, so an exception from it escapes the Load
                            ' handler.
                            CType(Me.Owner, frmWorkOrdersManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey, "Edit")
                        End With

                    Case "ComponentsManager"
                        'set the proper selected order on componentsmanager
                        With frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp)
                            ' Same selection step for the components manager frame, keyed "COMP"
                            ' plus the vessel stamp.
                            .ItemSelectedKeys("gridWorkOrders").ItemKey = WorkOrderHeaderEdited.ItemStamp

                            ' The components manager is not taken from Owner. Instead it is found
                            ' among the application's open forms by its caption, which is the
                            ' vessel name followed by " - components manager".
                            For iFrmIndex As Integer = 0 To System.Windows.Forms.Application.OpenForms.Count - 1
                                Try
                                    ' The caption must match exactly. The first matching form gets
                                    ' its work orders refreshed in "Edit" mode, and the loop stops
                                    ' there.
                                    If System.Windows.Forms.Application.OpenForms(iFrmIndex).Text = Vessel.VesselName & " - components manager" Then
                                        CType(System.Windows.Forms.Application.OpenForms(iFrmIndex), frmComponentsManager).RefreshDataWorkOrders(frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey, "Edit")
                                        Exit For
                                    End If
                                Catch ex As Exception

                                End Try
                            Next

                        End With

                    ' These callers are named but get no refresh from this dialog.
                    Case "JobNewEdit", "WorkOrdersLog"

                End Select
            End If
        End If
        ' flagLoadingData is cleared only at the very end, after the combos, the order data, the
        ' buttons and the read-marking have all run.
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Whenever the dialog loses focus, the main frmZALVINIA window is redrawn.
    ''' </summary>
    Private Sub dlgWorkOrderNewEdit_Deactivate(sender As System.Object, e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()

    End Sub

    ''' <summary>
    ''' Runs after the form has actually closed, so the size is saved once per close and never for a
    ''' close that was cancelled.
    ''' </summary>
    Private Sub dlgWorkOrderNewEdit_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Saves the current form size, passing Nothing as the second argument. The Load handler
        ' reads it back through GetFormSize.
        modCom.SaveFormSize(Me, Nothing)

        ' There is no need to leave the workorder DLG open
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "WODLG" & Vessel.ItemStamp, 1, flagOpenMode)

    End Sub

    ''' <summary>
    ''' In "View" mode nothing happens here. In any other mode, both branches set e.Cancel to False,
    ''' so this handler never stops the dialog from closing.
    ''' </summary>
    Private Sub dlgWorkOrderNewEdit_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If flagOpenMode <> "View" Then

            ' When flagCanClose is False, the close goes ahead at once, with no splash shown.
            If flagCanClose = False Then
                e.Cancel = False
                Return
            Else

                ' When flagCanClose is True, SplashUpdated is shown modally over this dialog. The
                ' close continues only after the splash has been dismissed.
                SplashUpdated.ShowDialog(Me)

                e.Cancel = False

            End If

        End If

    End Sub


End Class
