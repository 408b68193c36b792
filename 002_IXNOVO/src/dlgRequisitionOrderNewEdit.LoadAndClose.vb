' Prepares the requisition order dialog when it opens and controls how it closes. On load it
' rescales control fonts when the screen is not at 96 DPI, calls GetFormSize, and fills the
' department, component, manufacturer and other lookup editors. It then reads the order data, sets
' up the buttons, optionally jumps to the item matching flagPartNumber, and clears flagLoadingData
' as the very last step. On close, outside View mode, it blocks the close until flagCanClose is
' set; it then saves the form size and tells the main frame to close the entry keyed by the vessel
' stamp. The lookup fillers read the shared Vessel connection strings, and the
' technical-description filler also reads RequisitionOrderHeaderEdited, so that object must
' already exist before Load runs.
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports Newtonsoft.Json.Linq


Partial Public Class dlgRequisitionOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs once when the form first loads; the order of steps matters because some lookup fillers
    ''' read RequisitionOrderHeaderEdited and the item selection needs the order items already
    ''' loaded.
    ''' </summary>
    Private Sub dlgRequisitionOrderNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Graphics object is only needed to read the horizontal DPI; it is disposed after both
        ' branches finish.
        Dim g As System.Drawing.Graphics = CreateGraphics()
        ' At exactly 96 DPI every designer font is left untouched and only the border style is
        ' set.
        If g.DpiX = 96 Then
            FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            ' Each font is rebuilt at size × 100 / DpiX; at 120 DPI a 9 pt font becomes 9 × 100 /
            ' 120 = 7.5 pt, so text shrinks as DPI rises to offset system scaling.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100.0F / g.DpiX)
            ' The popup menu alone uses 96 instead of 100 as the numerator; at 120 DPI a 9 pt menu
            ' font becomes 7.2 pt, slightly smaller than the other controls.
            popmnuRequisitionOrderItems.Font = New System.Drawing.Font(popmnuRequisitionOrderItems.Font.FontFamily, popmnuRequisitionOrderItems.Font.Size * 96.0F / g.DpiX)
            ' The two-argument Font constructor used for most controls gives a regular style, so
            ' the header, order number and title are rebuilt with FontStyle.Bold explicitly to
            ' stay bold.
            lblHeader.Font = New System.Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100.0F / g.DpiX, FontStyle.Bold)
            tabBase.Appearance.Font = New System.Drawing.Font(tabBase.Appearance.Font.FontFamily, tabBase.Appearance.Font.Size * 100.0F / g.DpiX)
            tabBase.Font = New System.Drawing.Font(tabBase.Font.FontFamily, tabBase.Font.Size * 100.0F / g.DpiX)
            cbtSendOrder.Font = New System.Drawing.Font(cbtSendOrder.Font.FontFamily, cbtSendOrder.Font.Size * 100.0F / g.DpiX)
            cbtSendBack.Font = New System.Drawing.Font(cbtSendBack.Font.FontFamily, cbtSendBack.Font.Size * 100.0F / g.DpiX)
            cbtDeliveryReport.Font = New System.Drawing.Font(cbtDeliveryReport.Font.FontFamily, cbtDeliveryReport.Font.Size * 100.0F / g.DpiX)
            cbtPrintOrder.Font = New System.Drawing.Font(cbtPrintOrder.Font.FontFamily, cbtPrintOrder.Font.Size * 100.0F / g.DpiX)
            cbtTransactionsHistory.Font = New System.Drawing.Font(cbtTransactionsHistory.Font.FontFamily, cbtTransactionsHistory.Font.Size * 100.0F / g.DpiX)
            cbtChangesHistory.Font = New System.Drawing.Font(cbtChangesHistory.Font.FontFamily, cbtChangesHistory.Font.Size * 100.0F / g.DpiX)
            cbtAddItem.Font = New System.Drawing.Font(cbtAddItem.Font.FontFamily, cbtAddItem.Font.Size * 100.0F / g.DpiX)
            cbtEditItem.Font = New System.Drawing.Font(cbtEditItem.Font.FontFamily, cbtEditItem.Font.Size * 100.0F / g.DpiX)
            cbtCancelItem.Font = New System.Drawing.Font(cbtCancelItem.Font.FontFamily, cbtCancelItem.Font.Size * 100.0F / g.DpiX)
            cbtReceiveItem.Font = New System.Drawing.Font(cbtReceiveItem.Font.FontFamily, cbtReceiveItem.Font.Size * 100.0F / g.DpiX)
            cbtCompleteItem.Font = New System.Drawing.Font(cbtCompleteItem.Font.FontFamily, cbtCompleteItem.Font.Size * 100.0F / g.DpiX)
            cbtSplitItem.Font = New System.Drawing.Font(cbtSplitItem.Font.FontFamily, cbtSplitItem.Font.Size * 100.0F / g.DpiX)
            cbtSplitHistory.Font = New System.Drawing.Font(cbtSplitHistory.Font.FontFamily, cbtSplitHistory.Font.Size * 100.0F / g.DpiX)
            cbtOK.Font = New System.Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100.0F / g.DpiX)
            cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100.0F / g.DpiX)
            txtlblROrderNumber.Font = New System.Drawing.Font(txtlblROrderNumber.Font.FontFamily, txtlblROrderNumber.Font.Size * 100.0F / g.DpiX, FontStyle.Bold)
            txtRequisitionOrderTitle.Font = New System.Drawing.Font(txtRequisitionOrderTitle.Font.FontFamily, txtRequisitionOrderTitle.Font.Size * 100.0F / g.DpiX, FontStyle.Bold)
            cmbGeneralDepartment.Font = New System.Drawing.Font(cmbGeneralDepartment.Font.FontFamily, cmbGeneralDepartment.Font.Size * 100.0F / g.DpiX)
            dtplblIssueDate.Font = New System.Drawing.Font(dtplblIssueDate.Font.FontFamily, dtplblIssueDate.Font.Size * 100.0F / g.DpiX)
            txtlblIssuedBy.Font = New System.Drawing.Font(txtlblIssuedBy.Font.FontFamily, txtlblIssuedBy.Font.Size * 100.0F / g.DpiX)
            txtlblOrderedBy.Font = New System.Drawing.Font(txtlblOrderedBy.Font.FontFamily, txtlblOrderedBy.Font.Size * 100.0F / g.DpiX)
            memtxtRemarks.Font = New System.Drawing.Font(memtxtRemarks.Font.FontFamily, memtxtRemarks.Font.Size * 100.0F / g.DpiX)
            chkIsOrderDate.Font = New System.Drawing.Font(chkIsOrderDate.Font.FontFamily, chkIsOrderDate.Font.Size * 100.0F / g.DpiX)
            dtpOrderDate.Font = New System.Drawing.Font(dtpOrderDate.Font.FontFamily, dtpOrderDate.Font.Size * 100.0F / g.DpiX)
            dtplblSentDate.Font = New System.Drawing.Font(dtplblSentDate.Font.FontFamily, dtplblSentDate.Font.Size * 100.0F / g.DpiX)
            dtplblReceiveDate.Font = New System.Drawing.Font(dtplblReceiveDate.Font.FontFamily, dtplblReceiveDate.Font.Size * 100.0F / g.DpiX)
            chkIsDeliveryDate.Font = New System.Drawing.Font(chkIsDeliveryDate.Font.FontFamily, chkIsDeliveryDate.Font.Size * 100.0F / g.DpiX)
            dtpDeliveryDate.Font = New System.Drawing.Font(dtpDeliveryDate.Font.FontFamily, dtpDeliveryDate.Font.Size * 100.0F / g.DpiX)
            cmbPriority.Font = New System.Drawing.Font(cmbPriority.Font.FontFamily, cmbPriority.Font.Size * 100.0F / g.DpiX)
            cmbgridComponentTechnicalDesription.Font = New System.Drawing.Font(cmbgridComponentTechnicalDesription.Font.FontFamily, cmbgridComponentTechnicalDesription.Font.Size * 100.0F / g.DpiX)
            cmbgridComponentManufacturer.Font = New System.Drawing.Font(cmbgridComponentManufacturer.Font.FontFamily, cmbgridComponentManufacturer.Font.Size * 100.0F / g.DpiX)
            cmbTechnicalManager.Font = New System.Drawing.Font(cmbTechnicalManager.Font.FontFamily, cmbTechnicalManager.Font.Size * 100.0F / g.DpiX)
            cmbgridVendorSupplier.Font = New System.Drawing.Font(cmbgridVendorSupplier.Font.FontFamily, cmbgridVendorSupplier.Font.Size * 100.0F / g.DpiX)
            cmbgridDeliveryPlace.Font = New System.Drawing.Font(cmbgridDeliveryPlace.Font.FontFamily, cmbgridDeliveryPlace.Font.Size * 100.0F / g.DpiX)
            txtDeliveryCondition.Font = New System.Drawing.Font(txtDeliveryCondition.Font.FontFamily, txtDeliveryCondition.Font.Size * 100.0F / g.DpiX)
            cmbgridAgent.Font = New System.Drawing.Font(cmbgridAgent.Font.FontFamily, cmbgridAgent.Font.Size * 100.0F / g.DpiX)
            cmbgridInvoicingAddress.Font = New System.Drawing.Font(cmbgridInvoicingAddress.Font.FontFamily, cmbgridInvoicingAddress.Font.Size * 100.0F / g.DpiX)
            lstComponentsTree.Font = New System.Drawing.Font(lstComponentsTree.Font.FontFamily, lstComponentsTree.Font.Size * 100.0F / g.DpiX)
            chkApproveOrder.Font = New System.Drawing.Font(chkApproveOrder.Font.FontFamily, chkApproveOrder.Font.Size * 100.0F / g.DpiX)
            chkMonitOrder.Font = New System.Drawing.Font(chkMonitOrder.Font.FontFamily, chkMonitOrder.Font.Size * 100.0F / g.DpiX)
            dtpMonitDate.Font = New System.Drawing.Font(dtpMonitDate.Font.FontFamily, dtpMonitDate.Font.Size * 100.0F / g.DpiX)
            ' The numbered labels get the same 100 / DpiX scaling as the editors so captions and
            ' fields stay in proportion.
            LabelControl1.Font = New System.Drawing.Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100.0F / g.DpiX)
            LabelControl2.Font = New System.Drawing.Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100.0F / g.DpiX)
            LabelControl3.Font = New System.Drawing.Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100.0F / g.DpiX)
            LabelControl4.Font = New System.Drawing.Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100.0F / g.DpiX)
            LabelControl5.Font = New System.Drawing.Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100.0F / g.DpiX)
            LabelControl6.Font = New System.Drawing.Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100.0F / g.DpiX)
            LabelControl7.Font = New System.Drawing.Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100.0F / g.DpiX)
            LabelControl8.Font = New System.Drawing.Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100.0F / g.DpiX)
            LabelControl9.Font = New System.Drawing.Font(LabelControl9.Font.FontFamily, LabelControl9.Font.Size * 100.0F / g.DpiX)
            LabelControl10.Font = New System.Drawing.Font(LabelControl10.Font.FontFamily, LabelControl10.Font.Size * 100.0F / g.DpiX)
            LabelControl11.Font = New System.Drawing.Font(LabelControl11.Font.FontFamily, LabelControl11.Font.Size * 100.0F / g.DpiX)
            LabelControl12.Font = New System.Drawing.Font(LabelControl12.Font.FontFamily, LabelControl12.Font.Size * 100.0F / g.DpiX)
            LabelControl13.Font = New System.Drawing.Font(LabelControl13.Font.FontFamily, LabelControl13.Font.Size * 100.0F / g.DpiX)
            LabelControl14.Font = New System.Drawing.Font(LabelControl14.Font.FontFamily, LabelControl14.Font.Size * 100.0F / g.DpiX)
            LabelControl15.Font = New System.Drawing.Font(LabelControl15.Font.FontFamily, LabelControl15.Font.Size * 100.0F / g.DpiX)
            LabelControl16.Font = New System.Drawing.Font(LabelControl16.Font.FontFamily, LabelControl16.Font.Size * 100.0F / g.DpiX)
            LabelControl17.Font = New System.Drawing.Font(LabelControl17.Font.FontFamily, LabelControl17.Font.Size * 100.0F / g.DpiX)
            LabelControl18.Font = New System.Drawing.Font(LabelControl18.Font.FontFamily, LabelControl18.Font.Size * 100.0F / g.DpiX)
            LabelControl19.Font = New System.Drawing.Font(LabelControl19.Font.FontFamily, LabelControl19.Font.Size * 100.0F / g.DpiX)
            txtApprovedBySignature.Font = New System.Drawing.Font(txtApprovedBySignature.Font.FontFamily, txtApprovedBySignature.Font.Size * 100.0F / g.DpiX)
            txtMonitBySignature.Font = New System.Drawing.Font(txtMonitBySignature.Font.FontFamily, txtMonitBySignature.Font.Size * 100.0F / g.DpiX)

            'Items Grid
            gridRequisitionOrderItems.Font = New System.Drawing.Font(gridRequisitionOrderItems.Font.FontFamily, gridRequisitionOrderItems.Font.Size * 100.0F / g.DpiX)
            ' Grid columns keep separate header and cell appearances, so each column needs both
            ' fonts rescaled; setting only the grid font above does not reach them.
            colCount.AppearanceHeader.Font = New System.Drawing.Font(colCount.AppearanceHeader.Font.FontFamily, colCount.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            colCount.AppearanceCell.Font = New System.Drawing.Font(colCount.AppearanceCell.Font.FontFamily, colCount.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            colComponentNumber.AppearanceHeader.Font = New System.Drawing.Font(colComponentNumber.AppearanceHeader.Font.FontFamily, colComponentNumber.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            colComponentNumber.AppearanceCell.Font = New System.Drawing.Font(colComponentNumber.AppearanceCell.Font.FontFamily, colComponentNumber.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            colCodeNumber.AppearanceHeader.Font = New System.Drawing.Font(colCodeNumber.AppearanceHeader.Font.FontFamily, colCodeNumber.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            colCodeNumber.AppearanceCell.Font = New System.Drawing.Font(colCodeNumber.AppearanceCell.Font.FontFamily, colCodeNumber.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            colComponentTitle.AppearanceHeader.Font = New System.Drawing.Font(colComponentTitle.AppearanceHeader.Font.FontFamily, colComponentTitle.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            colComponentTitle.AppearanceCell.Font = New System.Drawing.Font(colComponentTitle.AppearanceCell.Font.FontFamily, colComponentTitle.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            colRemarks.AppearanceHeader.Font = New System.Drawing.Font(colRemarks.AppearanceHeader.Font.FontFamily, colRemarks.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            colRemarks.AppearanceCell.Font = New System.Drawing.Font(colRemarks.AppearanceCell.Font.FontFamily, colRemarks.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            colUnitTitle.AppearanceHeader.Font = New System.Drawing.Font(colUnitTitle.AppearanceHeader.Font.FontFamily, colUnitTitle.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            colUnitTitle.AppearanceCell.Font = New System.Drawing.Font(colUnitTitle.AppearanceCell.Font.FontFamily, colUnitTitle.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            colQuantityOrdered.AppearanceHeader.Font = New System.Drawing.Font(colQuantityOrdered.AppearanceHeader.Font.FontFamily, colQuantityOrdered.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            colQuantityOrdered.AppearanceCell.Font = New System.Drawing.Font(colQuantityOrdered.AppearanceCell.Font.FontFamily, colQuantityOrdered.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            colQuantityReceived.AppearanceHeader.Font = New System.Drawing.Font(colQuantityReceived.AppearanceHeader.Font.FontFamily, colQuantityReceived.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            colQuantityReceived.AppearanceCell.Font = New System.Drawing.Font(colQuantityReceived.AppearanceCell.Font.FontFamily, colQuantityReceived.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            mycolDateReceive.AppearanceHeader.Font = New System.Drawing.Font(mycolDateReceive.AppearanceHeader.Font.FontFamily, mycolDateReceive.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            mycolDateReceive.AppearanceCell.Font = New System.Drawing.Font(mycolDateReceive.AppearanceCell.Font.FontFamily, mycolDateReceive.AppearanceCell.Font.Size * 100.0F / g.DpiX)

            ' The fixed dialog border is set in both branches, so the outcome does not depend on
            ' the DPI test.
            FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        ' Disposing here releases the handle created by CreateGraphics; g must not be used after
        ' this line.
        g.Dispose()
        ' Called only after all fonts are final, with the form itself and True as arguments.
        Call GetFormSize(Me, True)

        ' The department list is requested for the "Ship" value of CompanyDepartment.
        procRefreshCmbGeneralDepartments("Ship")
        ' The technical description lookup is filled only for non-consumable orders; for
        ' consumables that editor keeps whatever data source it had.
        If flagIsConsumable = False Then procRefreshCmbComponentTechnicalDescription()
        procRefreshCmbManufacturer()
        procRefreshCmbTechnicalManager()
        procRefreshCmbVendorSupplier()
        procRefreshCmbDeliveryPlace()
        procRefreshCmbAgent()
        procRefreshCmbInvoicingAddress()

        ' The lookup editors are filled before the order data is read, so they are already
        ' populated when procGetRequisitionOrderData runs.
        procGetRequisitionOrderData()

        ' Buttons are set up after the order data is loaded.
        SetUpButtons()

        ' An empty flagPartNumber skips the search. Otherwise the first item whose ComponentNumber
        ' equals it is selected by its ItemStamp and the Items tab is shown; Exit For means later
        ' duplicates are ignored, and when nothing matches the current tab stays as it is.
        If flagPartNumber <> "" Then
            For X As Integer = 0 To RequisitionOrderHeaderEdited.RequisitionOrderItems.Count - 1
                If RequisitionOrderHeaderEdited.RequisitionOrderItems(X).ComponentNumber = flagPartNumber Then
                    RemoteSelectRequisitionOrderItem(RequisitionOrderHeaderEdited.RequisitionOrderItems(X).ItemStamp)
                    tabBase.SelectedTabPage = tabBaseItems
                    Exit For
                End If
            Next
        End If

        ' Cleared only after loading, button setup and the optional item selection are done, so
        ' any code that tests flagLoadingData sees loading as still in progress until this point.
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Each time this dialog loses focus, the main form is refreshed.
    ''' </summary>
    Private Sub dlgRequisitionOrderNewEdit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Runs after FormClosing has allowed the close: it saves the form size, then calls ManageFrame
    ''' with "Close", a key built from "RODLG" plus the vessel stamp (stamp 42 gives "RODLG42"), 1
    ''' and the open mode.
    ''' </summary>
    Private Sub dlgRequisitionOrderNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "RODLG" & Vessel.ItemStamp, 1, flagOpenMode)
    End Sub

    ''' <summary>
    ''' Decides whether the dialog may close; FormClosed only runs when this handler leaves e.Cancel
    ''' False.
    ''' </summary>
    Private Sub dlgRequisitionOrderNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' In View mode nothing can have been edited, so the close goes ahead with no check and no
        ' splash.
        If flagOpenMode = "View" Then
            Exit Sub
        End If

        ' While flagCanClose is False the user is told to update the order first, and setting
        ' e.Cancel keeps the form open.
        If Not flagCanClose Then
            XtraMessageBox.Show("Update requisition order before close.", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            e.Cancel = True
            Exit Sub
        End If

        ' SplashUpdated is shown modally, owned by this form, so closing waits until the splash is
        ' dismissed.
        SplashUpdated.ShowDialog(Me)
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Rebuilds the department combo from clsMAGeneralDepartmentList for the given
    ''' CompanyDepartment, using the vessels connection string.
    ''' </summary>
    Private Sub procRefreshCmbGeneralDepartments(CompanyDepartment As String)
        Dim clsGeneralDepartmentList As New clsMAGeneralDepartmentList(CompanyDepartment, Vessel.VesselsConnectionString)
        Dim Count As Integer
        ' Clearing first means repeated calls replace the items instead of appending duplicates;
        ' an empty list leaves the combo with no choices.
        cmbGeneralDepartment.Properties.Items.Clear()
        ' Only each entry's GeneralDepartmentTitle is added, so the combo holds plain strings in
        ' list order.
        For Count = 0 To clsGeneralDepartmentList.Count - 1
            cmbGeneralDepartment.Properties.Items.Add(clsGeneralDepartmentList(Count).GeneralDepartmentTitle)
        Next
    End Sub

    ''' <summary>
    ''' Binds the technical description lookup to a component list built from the edited header's
    ''' ComponentNumber, the database language and both connection strings.
    ''' </summary>
    Private Sub procRefreshCmbComponentTechnicalDescription()
        Dim clsMAComponentList As New clsMAComponentList(RequisitionOrderHeaderEdited.ComponentNumber, True, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        ' The whole list object becomes the data source, replacing any earlier one, and Refresh
        ' redraws the editor with it.
        cmbgridComponentTechnicalDesription.Properties.DataSource = clsMAComponentList
        cmbgridComponentTechnicalDesription.Refresh()
    End Sub

    ''' <summary>
    ''' Binds the manufacturer lookup to an address list built with the "Manufacturer" argument and
    ''' the database connection string, replacing any earlier data source.
    ''' </summary>
    Private Sub procRefreshCmbManufacturer()
        Dim clsMAAddressList As New clsMAAddressList("Manufacturer", Vessel.DatabaseConnectionString)
        cmbgridComponentManufacturer.Properties.DataSource = clsMAAddressList
        cmbgridComponentManufacturer.Refresh()
    End Sub

End Class
