' Sets up the work order popup when it opens and handles what happens when it loses focus or
' closes. On load, fonts are rescaled when the screen DPI is not 96, the form is positioned, its
' lookup combos are filled, the work order is loaded and the buttons are set up. If the work order
' is still unread, it is marked as read, and the grid of the window named in flagOpenFrom is
' refreshed on that record. On closing, outside View mode, flagCanClose decides whether the
' SplashUpdated dialog appears first.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraScheduler

Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.IO.Compression
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Partial Public Class popWO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of steps matters here: fonts, then position, then combos, then work order data,
    ''' then the department combo that depends on that data, then buttons and read-marking.
    ''' </summary>
    Private Sub popWO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim g As Graphics
        ' A Graphics object is needed only to read the screen's horizontal DPI, and it is disposed
        ' right after the font work.
        g = CreateGraphics()

        ' At exactly 96 DPI the fonts stay as designed and only the border style changes. Every
        ' other DPI takes the rescaling branch.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            ' Each font is scaled by 100 / DpiX, so at 120 DPI a 9 pt font becomes 9 * 100 / 120 =
            ' 7.5 pt, and at 144 DPI it becomes 6.25 pt. The two-argument Font constructor gives a
            ' regular style.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            Me.cbtReason.Font = New Font(Me.cbtReason.Font.FontFamily, Me.cbtReason.Font.Size * 100 / g.DpiX)
            Me.cbtRemarks.Font = New Font(Me.cbtRemarks.Font.FontFamily, Me.cbtRemarks.Font.Size * 100 / g.DpiX)
            Me.cbtNotes.Font = New Font(Me.cbtNotes.Font.FontFamily, Me.cbtNotes.Font.Size * 100 / g.DpiX)
            Me.cbtDrawings.Font = New Font(Me.cbtDrawings.Font.FontFamily, Me.cbtDrawings.Font.Size * 100 / g.DpiX)
            ' Only the controls that pass FontStyle.Bold keep bold text after rescaling. Every
            ' other control built here ends up with a regular font, whatever its designer style
            ' was.
            Me.txtlblWorkOrderNumber.Font = New Font(Me.txtlblWorkOrderNumber.Font.FontFamily, Me.txtlblWorkOrderNumber.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.txtWorkOrderTitle.Font = New Font(Me.txtWorkOrderTitle.Font.FontFamily, Me.txtWorkOrderTitle.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.cmbWorkOrderSource.Font = New Font(Me.cmbWorkOrderSource.Font.FontFamily, Me.cmbWorkOrderSource.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.cmbWorkOrderGroup.Font = New Font(Me.cmbWorkOrderGroup.Font.FontFamily, Me.cmbWorkOrderGroup.Font.Size * 100 / g.DpiX)
            Me.cmbCompanyDepartment.Font = New Font(Me.cmbCompanyDepartment.Font.FontFamily, Me.cmbCompanyDepartment.Font.Size * 100 / g.DpiX)
            Me.cmbgridComponentManufacturer.Font = New Font(Me.cmbgridComponentManufacturer.Font.FontFamily, Me.cmbgridComponentManufacturer.Font.Size * 100 / g.DpiX)
            Me.cmbGeneralDepartment.Font = New Font(Me.cmbGeneralDepartment.Font.FontFamily, Me.cmbGeneralDepartment.Font.Size * 100 / g.DpiX)
            Me.chkEncloseComponentTechnicalDescription.Font = New Font(Me.chkEncloseComponentTechnicalDescription.Font.FontFamily, Me.chkEncloseComponentTechnicalDescription.Font.Size * 100 / g.DpiX)
            Me.cmbgridComponentTechnicalDesription.Font = New Font(Me.cmbgridComponentTechnicalDesription.Font.FontFamily, Me.cmbgridComponentTechnicalDesription.Font.Size * 100 / g.DpiX)
            Me.cmbIncharged.Font = New Font(Me.cmbIncharged.Font.FontFamily, Me.cmbIncharged.Font.Size * 100 / g.DpiX)
            Me.cmbPriority.Font = New Font(Me.cmbPriority.Font.FontFamily, Me.cmbPriority.Font.Size * 100 / g.DpiX)
            Me.txtlblIssuedBy.Font = New Font(Me.txtlblIssuedBy.Font.FontFamily, Me.txtlblIssuedBy.Font.Size * 100 / g.DpiX)
            Me.dtplblIssueDate.Font = New Font(Me.dtplblIssueDate.Font.FontFamily, Me.dtplblIssueDate.Font.Size * 100 / g.DpiX)
            Me.cmbTechnicalManager.Font = New Font(Me.cmbTechnicalManager.Font.FontFamily, Me.cmbTechnicalManager.Font.Size * 100 / g.DpiX)
            Me.dtpDueDateBegin.Font = New Font(Me.dtpDueDateBegin.Font.FontFamily, Me.dtpDueDateBegin.Font.Size * 100 / g.DpiX)
            Me.cmbContractorType.Font = New Font(Me.cmbContractorType.Font.FontFamily, Me.cmbContractorType.Font.Size * 100 / g.DpiX)
            Me.cmbgridContractorDetails.Font = New Font(Me.cmbgridContractorDetails.Font.FontFamily, Me.cmbgridContractorDetails.Font.Size * 100 / g.DpiX)
            Me.dtpDueDateEnd.Font = New Font(Me.dtpDueDateEnd.Font.FontFamily, Me.dtpDueDateEnd.Font.Size * 100 / g.DpiX)
            Me.cmbWorkType.Font = New Font(Me.cmbWorkType.Font.FontFamily, Me.cmbWorkType.Font.Size * 100 / g.DpiX)
            Me.txtlblRescheduling.Font = New Font(Me.txtlblRescheduling.Font.FontFamily, Me.txtlblRescheduling.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.cmbgridLocation.Font = New Font(Me.cmbgridLocation.Font.FontFamily, Me.cmbgridLocation.Font.Size * 100 / g.DpiX)
            Me.txtlblOrderStatus.Font = New Font(Me.txtlblOrderStatus.Font.FontFamily, Me.txtlblOrderStatus.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.chkCancelOrder.Font = New Font(Me.chkCancelOrder.Font.FontFamily, Me.chkCancelOrder.Font.Size * 100 / g.DpiX)
            Me.chkRequisitionOrdersEnclosed.Font = New Font(Me.chkRequisitionOrdersEnclosed.Font.FontFamily, Me.chkRequisitionOrdersEnclosed.Font.Size * 100 / g.DpiX)
            Me.cmbchkRequisitionOrders.Font = New Font(Me.cmbchkRequisitionOrders.Font.FontFamily, Me.cmbchkRequisitionOrders.Font.Size * 100 / g.DpiX)
            Me.progAlreadyCompleted.Font = New Font(Me.progAlreadyCompleted.Font.FontFamily, Me.progAlreadyCompleted.Font.Size * 100 / g.DpiX)
            Me.chkCompleteOrder.Font = New Font(Me.chkCompleteOrder.Font.FontFamily, Me.chkCompleteOrder.Font.Size * 100 / g.DpiX)
            Me.memtxtDescription.Font = New Font(Me.memtxtDescription.Font.FontFamily, Me.memtxtDescription.Font.Size * 100 / g.DpiX)
            lstComponentsTree.Font = New Font(lstComponentsTree.Font.FontFamily, lstComponentsTree.Font.Size * 100 / g.DpiX)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX)
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX)
            LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / g.DpiX)
            LabelControl7.Font = New Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / g.DpiX)
            LabelControl8.Font = New Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100 / g.DpiX)
            LabelControl9.Font = New Font(LabelControl9.Font.FontFamily, LabelControl9.Font.Size * 100 / g.DpiX)
            LabelControl10.Font = New Font(LabelControl10.Font.FontFamily, LabelControl10.Font.Size * 100 / g.DpiX)
            LabelControl11.Font = New Font(LabelControl11.Font.FontFamily, LabelControl11.Font.Size * 100 / g.DpiX)
            LabelControl12.Font = New Font(LabelControl12.Font.FontFamily, LabelControl12.Font.Size * 100 / g.DpiX)
            LabelControl13.Font = New Font(LabelControl13.Font.FontFamily, LabelControl13.Font.Size * 100 / g.DpiX)
            LabelControl14.Font = New Font(LabelControl14.Font.FontFamily, LabelControl14.Font.Size * 100 / g.DpiX)
            LabelControl15.Font = New Font(LabelControl15.Font.FontFamily, LabelControl15.Font.Size * 100 / g.DpiX)
            LabelControl16.Font = New Font(LabelControl16.Font.FontFamily, LabelControl16.Font.Size * 100 / g.DpiX)
            LabelControl17.Font = New Font(LabelControl17.Font.FontFamily, LabelControl17.Font.Size * 100 / g.DpiX)
            LabelControl18.Font = New Font(LabelControl18.Font.FontFamily, LabelControl18.Font.Size * 100 / g.DpiX)
            LabelControl19.Font = New Font(LabelControl19.Font.FontFamily, LabelControl19.Font.Size * 100 / g.DpiX)
            LabelControl20.Font = New Font(LabelControl20.Font.FontFamily, LabelControl20.Font.Size * 100 / g.DpiX)
            LabelControl21.Font = New Font(LabelControl21.Font.FontFamily, LabelControl21.Font.Size * 100 / g.DpiX)
            LabelControl22.Font = New Font(LabelControl22.Font.FontFamily, LabelControl22.Font.Size * 100 / g.DpiX)
            ' Both branches end with the same fixed tool-window border, so only the font sizes
            ' depend on DPI.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        g.Dispose()

        ' The form is placed at X, Y before any data is loaded.
        SetFormLocation(Me, X, Y)
        ' All these lookup combos are filled before procGetWorkOrderData runs, so the values of
        ' the loaded work order are set after the lists exist.
        Call procRefreshCmbIncharged()
        Call procRefreshCmbGroups()
        Call procRefreshCmbTechnicalManager()
        Call procRefreshCmbLocations()
        Call procRefreshCmbContractorDetails()
        Call procRefreshCmbComponentManufacturer()
        Call procRefreshCmbComponentTechnicalDescription()
        Call procRefreshCmbRequisitionOrders()

        Call procGetWorkOrderData()
        ' The general-department list is filtered by the work order's CompanyDepartment, so it can
        ' only be filled once procGetWorkOrderData has run.
        Call procRefreshCmbGeneralDepartments(WorkOrderHeaderEdited.CompanyDepartment)
        Call procSetUpButtons()
        'set work order as readed
        If WorkOrderHeaderEdited.IsReaded = False Then
            ' The opener is refreshed only when SetAsReaded returns 1. Any other return value
            ' leaves the header unread on screen, with no refresh and no message.
            If WorkOrderHeaderEdited.SetAsReaded(Vessel.DBSystem) = 1 Then
                ' flagOpenFrom names the window that opened this popup, and each case refreshes
                ' that window's work order grid in its own way.
                Select Case flagOpenFrom
                    Case "ComponentsManager"
                        ' The selected key of the frame "COMP" plus the vessel stamp is pointed at
                        ' this work order before the refresh, so the grid can reselect it.
                        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = WorkOrderHeaderEdited.ItemStamp
                        ' The components manager is found by its caption, the vessel name plus " -
                        ' components manager". Only the first match is refreshed, and if none is
                        ' open, nothing is refreshed.
                        For i = 0 To Application.OpenForms.Count - 1
                            If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                                ' The DirectCast assumes that a form with that caption is a
                                ' frmComponentsManager.
                                DirectCast(Application.OpenForms(i), frmComponentsManager).RefreshDataWorkOrders(frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey, "Edit")
                                Exit For
                            End If
                        Next
                    Case "WorkOrdersManager"
                        ' The same selected-key update is made, here in the frame keyed "WOMAN"
                        ' plus the vessel stamp.
                        frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = WorkOrderHeaderEdited.ItemStamp
                        ' This case needs the popup to have been shown with a frmWorkOrdersManager
                        ' as its Owner, or DirectCast fails.
                        DirectCast(Me.Owner, frmWorkOrdersManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey, "Edit")
                    ' Opening from a job edit or the work orders log marks the order read but
                    ' refreshes no other window. Any unlisted flagOpenFrom value does the same.
                    Case "JobNewEdit", "WorkOrdersLog"
                End Select
            End If

        End If
        ' flagLoadingData is cleared only after loading and read-marking finish. An exception
        ' earlier in the load leaves it set.
        flagLoadingData = False
    End Sub

    Private Sub popWO_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' The main window is repainted each time this popup loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub popWO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' In View mode the close proceeds with no splash and no change to flagCanClose.
        If flagOpenMode <> "View" Then
            ' When flagCanClose is False, the first close only sets it to True and closes without
            ' the splash. When it is already True, the SplashUpdated dialog is shown modally
            ' before closing.
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
            Else
                ' ShowDialog blocks until the splash is dismissed, and only then does the form
                ' finish closing.
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub

End Class
