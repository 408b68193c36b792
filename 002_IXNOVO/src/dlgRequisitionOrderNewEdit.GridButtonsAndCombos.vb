' Handles the requisition order dialog's item grid, footer buttons and header editors, moving
' values between the controls and the edited header object RequisitionOrderHeaderEdited. The grid
' is bound to the header's item list, so data-source row indexes from grid events index that list
' directly. The focused row is mirrored into form fields and into the application's frame registry
' so the selection can be restored. Header editors write into the header as they change, skip that
' work while flagLoadingData is set, and mostly end with SetUpButtons. OK copies every editor into
' the header again, saves it as new or edited, and tells the opening window to refresh.
Imports DevExpress.Utils
Imports DevExpress.Utils.MVVM
Imports DevExpress.XtraMap
Imports DevExpress.XtraMap.Native
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Enums
Imports DevExpress.XtraGrid.Views.Grid.Selection
Partial Public Class dlgRequisitionOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "PUBLIC procedures"

    ''' <summary>
    ''' Rebinds the item grid to the header's current item list and re-evaluates the buttons.
    ''' flagLoadingData is raised for the duration so handlers that test it ignore changes fired by
    ''' the rebind. It must be lowered at the end, or those handlers would stay muted.
    ''' </summary>
    Public Sub RefreshRequisitionOrderItemsData()
        flagLoadingData = True
        gridRequisitionOrderItems.DataSource = RequisitionOrderHeaderEdited.RequisitionOrderItems
        gridRequisitionOrderItems.MainView.RefreshData()
        SetUpButtons()
        flagLoadingData = False
    End Sub
    ''' <summary>
    ''' Focuses the grid row whose ItemStamp display text matches the given stamp, searching from
    ''' row handle 0. The requested stamp is stored first, so the form field holds it even when no
    ''' row matches.
    ''' </summary>
    Public Sub RemoteSelectRequisitionOrderItem(ByVal SelectedRequisitionOrderItem As String)
        Dim SearchItem As Int32 = 0
        Dim ColumnSearched As GridColumn = gviewMainViewRequisitionOrderItems.Columns("ItemStamp")
        Try
            RequisitionOrderItemStampSelected = SelectedRequisitionOrderItem
            SearchItem = gviewMainViewRequisitionOrderItems.LocateByDisplayText(0, ColumnSearched, RequisitionOrderItemStampSelected)
        Catch ex As Exception
            ' If the lookup throws, the stamp of whatever row is focused replaces the requested
            ' one and is written to the frame's saved key for this grid. A missing frame or key
            ' entry is ignored. SearchItem then stays 0.
            If gviewMainViewRequisitionOrderItems.FocusedRowHandle <> Int32.MinValue Then
                Try
                    RequisitionOrderItemStampSelected = gviewMainViewRequisitionOrderItems.GetFocusedRowCellValue("ItemStamp").ToString
                    frmZALVINIA.ZALVINIA.Frames.Item("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridROItems").ItemKey = RequisitionOrderItemStampSelected
                Catch ex1 As Exception
                End Try
            End If
        End Try
        ' LocateByDisplayText returns Int32.MinValue when nothing matches. In that case focus is
        ' left where it was. Otherwise the matching row handle, or 0 after a caught exception,
        ' becomes focused.
        If SearchItem <> Int32.MinValue Then gviewMainViewRequisitionOrderItems.FocusedRowHandle = SearchItem
    End Sub
    ''' <summary>
    ''' Supplies values for the three unbound columns on read requests. Rows are looked up by
    ''' ListSourceRowIndex in the same list the grid is bound to, so sorting or filtering the view
    ''' does not shift the mapping.
    ''' </summary>
    Private Sub gviewMainViewRequisitionOrderItems_CustomUnboundColumnData(ByVal sender As Object, e As CustomColumnDataEventArgs) Handles gviewMainViewRequisitionOrderItems.CustomUnboundColumnData
        If e.Column.FieldName = "mycolStatus" And e.IsGetData = True Then
            ' Maps item status to an icon from imlIML. "Not received" and "Partly received" share
            ' image 6, "Completed" is image 5 and "Canceled" is image 4. Any other status gets
            ' image 12, which also serves as the no-icon value below.
            Select Case RequisitionOrderHeaderEdited.RequisitionOrderItems.Item(e.ListSourceRowIndex).OrderItemStatus
                Case "Not received"
                    e.Value = imlIML.Images(6)
                Case "Partly received"
                    e.Value = imlIML.Images(6)
                Case "Completed"
                    e.Value = imlIML.Images(5)
                Case "Canceled"
                    e.Value = imlIML.Images(4)
                Case Else
                    e.Value = imlIML.Images(12)
            End Select
        End If

        If e.Column.FieldName = "mycolSplit" And e.IsGetData = True Then
            ' Items with a non-empty SplitFrom show image 11. For example, an item whose SplitFrom
            ' holds another item's stamp gets the split icon, while an empty SplitFrom gets image
            ' 12.
            If RequisitionOrderHeaderEdited.RequisitionOrderItems.Item(e.ListSourceRowIndex).SplitFrom <> "" Then
                e.Value = imlIML.Images(11)
            Else
                e.Value = imlIML.Images(12)
            End If
        End If

        If e.Column.FieldName = "mycolDateReceive" And e.IsGetData = True Then
            Dim RequisitionOrderItem As clsRORequisitionOrderItem
            RequisitionOrderItem = RequisitionOrderHeaderEdited.RequisitionOrderItems.Item(e.ListSourceRowIndex)
            ' The receive date is shown only for completed items, as a short date in the current
            ' culture. Any other status shows "-", so a stored DateReceiving on an open item stays
            ' hidden.
            If RequisitionOrderItem.OrderItemStatus = "Completed" Then
                e.Value = RequisitionOrderItem.DateReceiving.ToShortDateString
            Else
                e.Value = "-"
            End If
        End If


    End Sub
    Private Sub gviewMainViewRequisitionOrderItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gviewMainViewRequisitionOrderItems.DoubleClick
        ' Editing takes priority over viewing. The Enabled state of the two actions, set by
        ' SetUpButtons, decides which one a double-click runs; if neither is enabled, nothing
        ' happens.
        If EditRequisitionOrderItem.Enabled = True Then procEditRequisitionOrderItem() : Exit Sub
        If ViewRequisitionOrderItem.Enabled = True Then procViewRequisitionOrderItem() : Exit Sub
    End Sub

    Private Sub gviewMainViewRequisitionOrderItems_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles gviewMainViewRequisitionOrderItems.FocusedRowChanged
        ' Copies the focused row's stamp, list index and ComponentNumber into form fields, using
        ' the data-source index so the values come from the bound list. With no focused row the
        ' fields are reset to "", -1 and "".
        If gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            RequisitionOrderItemStampSelected = RequisitionOrderHeaderEdited.RequisitionOrderItems.Item(gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex).ItemStamp
            RequisitionOrderItemIndex = gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex
            flagSelectedPartItemStamp = RequisitionOrderHeaderEdited.RequisitionOrderItems.Item(gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex).ComponentNumber
        Else
            RequisitionOrderItemStampSelected = ""
            RequisitionOrderItemIndex = -1
            flagSelectedPartItemStamp = ""
        End If
        Try
            ' Saves the selection in the frame registry under "RODLG" plus the vessel stamp, so
            ' the row can be reselected later. A missing frame or grid key is silently ignored.
            frmZALVINIA.ZALVINIA.Frames.Item("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridROItems").ItemKey = RequisitionOrderItemStampSelected
        Catch ex As Exception
        End Try
        ' Button availability depends on the selected item, so it is recomputed after every focus
        ' change.
        SetUpButtons()
    End Sub
    ''' <summary>
    ''' Opens the help page for this dialog according to three settings: the viewer (in-app help
    ''' form or external browser), the location (on-line or local server) and the language. Only
    ''' English and Polish are matched. For any other language no file name is set and the browser
    ''' branch opens nothing.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' The in-app form opens only if ManageFrame allows another Help window. Otherwise
                ' the user is told no more windows can be opened.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim HelpForm As New frmHelp
                    HelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    HelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When on-line help is configured but the connection test fails, the
                            ' form falls back to the local server. The file name is still chosen
                            ' by language.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                HelpForm.HelpFilesLocation = "Local server"
                            Else
                                HelpForm.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpForm.HelpFile = "10100_RequisitionOrderItemNewEditDelete.html"
                                Case "Polish"
                                    HelpForm.HelpFile = "10100_RequisitionOrderItemNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            HelpForm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpForm.HelpFile = "10100_RequisitionOrderItemNewEditDelete.html"
                                Case "Polish"
                                    HelpForm.HelpFile = "10100_RequisitionOrderItemNewEditDeletePOL.html"
                            End Select
                    End Select
                    HelpForm.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "10100_RequisitionOrderItemNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "10100_RequisitionOrderItemNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory is concatenated directly with the file name,
                                ' so HelpDirectoryLocal must already end with a path separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "10100_RequisitionOrderItemNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "10100_RequisitionOrderItemNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub
#End Region
#Region "Butons events"
    ''' <summary>
    ''' Closes without saving but first makes the opening window reselect and refresh this order.
    ''' The window is chosen by flagOpenFrom. For "RequisitionOrdersLog" and "AlertControl" nothing
    ''' is refreshed.
    ''' </summary>
    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Select Case flagOpenFrom
            Case "RequisitionOrdersManager"
                frmZALVINIA.ZALVINIA.Frames.Item("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey = RequisitionOrderHeaderEdited.ItemStamp
                CType(Me.Owner, frmRequisitionOrdersManager).RefreshData(frmZALVINIA.ZALVINIA.Frames.Item("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey, "Edit")
            Case "ComponentsManager"
                frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey = RequisitionOrderHeaderEdited.ItemStamp
                ' The components manager is found among open forms by its caption, the vessel name
                ' followed by " - components manager". Only the first match is refreshed, tree
                ' first and then its order list. A failing cast or refresh on any form is
                ' swallowed.
                For WindowsForms As Int32 = 0 To Application.OpenForms.Count() - 1
                    Try
                        If Application.OpenForms(WindowsForms).Text = Vessel.VesselName & " - components manager" Then
                            CType(Application.OpenForms(WindowsForms), frmComponentsManager).RefreshComponentsTree(CType(Application.OpenForms(WindowsForms), frmComponentsManager).SelectedComponentNumber, "Edit", False, False, False)
                            CType(Application.OpenForms(WindowsForms), frmComponentsManager).RefreshDataRequisitionOrders(frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey, "Edit")
                            Exit For
                        End If
                    Catch ex As Exception
                    End Try
                Next
            Case "RequisitionOrdersLog", "AlertControl"
        End Select
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves the header from the editors. In View mode it only closes, and it stops early when
    ''' validation fails. UpdateNew and UpdateEdit are expected to return 1 on success, so any other
    ''' result is reported as failure.
    ''' </summary>
    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        Dim UpdateReturn As Int32 = 0
        If flagOpenMode = "View" Then flagCanClose = True : Me.Close() : Exit Sub
        If funValidateControls() = False Then flagCanClose = False : Exit Sub
        With RequisitionOrderHeaderEdited
            ' For a new order the number is generated before the fields are copied, so it uses the
            ' department already stored in the header by the department combo handler, not the
            ' text copied on the next lines.
            If flagOpenMode = "New" Then .SetRequisitionOrderNumber(.GeneralDepartment, False)
            .RequisitionOrderTitle = txtRequisitionOrderTitle.Text
            .GeneralDepartment = cmbGeneralDepartment.Text
            ' Dates are overwritten only when their checkbox is on and the picker has a value.
            ' Otherwise the header keeps the date the checkbox handler set, which is DateIssue
            ' when unchecked.
            If chkIsOrderDate.Checked = True And dtpOrderDate.EditValue IsNot Nothing Then .DateOrder = dtpOrderDate.DateTime.Date
            If chkIsDeliveryDate.Checked = True And dtpDeliveryDate.EditValue IsNot Nothing Then .DateDelivery = dtpDeliveryDate.DateTime.Date
            ' Only "Urgent" and "Not urgent" change IsUrgent. Any other priority text leaves the
            ' stored flag as it is.
            Select Case cmbPriority.Text
                Case "Urgent"
                    .IsUrgent = True
                Case "Not urgent"
                    .IsUrgent = False
            End Select
            .Remarks = memtxtRemarks.Text
            ' The contact must be loaded by the selected name before its ItemStamp is read on the
            ' next line. The stamp stored on the header comes from that loaded record.
            .TechnicalManager.LoadByContactPerson(cmbTechnicalManager.Text)
            .TechnicalManagerItemStamp = .TechnicalManager.ItemStamp
            .TechnicalDescriptionComponentItemStamp = cmbgridComponentTechnicalDesription.EditValue.ToString
            .ManufacturerComponentItemStamp = cmbgridComponentManufacturer.EditValue.ToString
            .VendorItemStamp = cmbgridVendorSupplier.EditValue.ToString
            .DeliveryPlaceItemStamp = cmbgridDeliveryPlace.EditValue.ToString
            .DeliveryConditions = txtDeliveryCondition.Text
            .AgentItemStamp = cmbgridAgent.EditValue.ToString
            .InvoicingAddressItemStamp = cmbgridInvoicingAddress.EditValue.ToString
            Select Case flagOpenMode
                Case "New"
                    UpdateReturn = UpdateReturn + .UpdateNew(False, "")
                    ' On failure, Exit Select leaves the mode as "New", so the next OK attempts
                    ' another insert.
                    If UpdateReturn <> 1 Then XtraMessageBox.Show("Requisition order not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Select
                    ' After a successful insert the dialog switches to Edit mode, so pressing OK
                    ' again saves through UpdateEdit instead of adding a duplicate order.
                    flagOpenMode = "Edit"
                    Select Case flagOpenFrom
                        Case "RequisitionOrdersManager"
                            frmZALVINIA.ZALVINIA.Frames.Item("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey = RequisitionOrderHeaderEdited.ItemStamp
                            CType(Me.Owner, frmRequisitionOrdersManager).RefreshData(frmZALVINIA.ZALVINIA.Frames.Item("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey, "New")
                        Case "ComponentsManager"
                            frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey = RequisitionOrderHeaderEdited.ItemStamp
                            ' For a new order only the components manager's order list is
                            ' refreshed, with the "Edit" action. The component tree is not rebuilt
                            ' here.
                            For WindowsForms As Int32 = 0 To Application.OpenForms.Count() - 1
                                Try
                                    If Application.OpenForms(WindowsForms).Text = Vessel.VesselName & " - components manager" Then
                                        CType(Application.OpenForms(WindowsForms), frmComponentsManager).RefreshDataRequisitionOrders(frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey, "Edit")
                                        Exit For
                                    End If
                                Catch ex As Exception
                                End Try
                            Next
                        Case "RequisitionOrdersLog"
                    End Select
                    SetUpButtons()
                    ' The dialog stays open unless the user confirms. flagCanClose is set just
                    ' before Close on this path.
                    If XtraMessageBox.Show("Requisition order updated - close ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        flagCanClose = True
                        Me.Close()
                    End If
                Case "Edit"
                    UpdateReturn = UpdateReturn + .UpdateEdit(False, "")
                    If UpdateReturn <> 1 Then
                        XtraMessageBox.Show("Requisition order not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Select Case flagOpenFrom
                            Case "RequisitionOrdersManager"
                                frmZALVINIA.ZALVINIA.Frames.Item("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey = RequisitionOrderHeaderEdited.ItemStamp
                                CType(Me.Owner, frmRequisitionOrdersManager).RefreshData(frmZALVINIA.ZALVINIA.Frames.Item("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey, "Edit")
                            Case "ComponentsManager"
                                frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey = RequisitionOrderHeaderEdited.ItemStamp
                                For WindowsForms As Int32 = 0 To Application.OpenForms.Count() - 1
                                    Try
                                        If Application.OpenForms(WindowsForms).Text = Vessel.VesselName & " - components manager" Then
                                            CType(Application.OpenForms(WindowsForms), frmComponentsManager).RefreshComponentsTree(CType(Application.OpenForms(WindowsForms), frmComponentsManager).SelectedComponentNumber, "Edit", False, False, False)
                                            CType(Application.OpenForms(WindowsForms), frmComponentsManager).RefreshDataRequisitionOrders(frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey, "Edit")
                                            Exit For
                                        End If
                                    Catch ex As Exception
                                    End Try
                                Next
                            Case "RequisitionOrdersLog", "AlertControl"
                            Case "EventsManager"
                                Try
                                    ' TryCast gives Nothing when the owner's active control is not
                                    ' an events manager. The resulting exception is caught, so the
                                    ' refresh is simply skipped.
                                    TryCast(Me.Owner.ActiveControl, frmEventsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys("dbgEvents").ItemKey)
                                Catch ex As Exception
                                End Try
                        End Select
                        SetUpButtons()
                        If XtraMessageBox.Show("Requisition order updated - close ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            flagCanClose = True
                            Me.Close()
                        End If
                    End If
            End Select
        End With
    End Sub
#End Region
#Region "Combo events"
    ''' <summary>
    ''' A department change renumbers the order immediately and shows the new number in the label.
    ''' The second argument is True here, unlike the call made when saving.
    ''' </summary>
    Private Sub cmbGeneralDepartment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGeneralDepartment.SelectedIndexChanged
        If flagLoadingData Then Exit Sub
        RequisitionOrderHeaderEdited.GeneralDepartment = cmbGeneralDepartment.Text
        RequisitionOrderHeaderEdited.SetRequisitionOrderNumber(RequisitionOrderHeaderEdited.GeneralDepartment, True)
        txtlblROrderNumber.Text = RequisitionOrderHeaderEdited.RequisitionOrderNumber
        SetUpButtons()
        ' An empty department is flagged by the error provider. Any other value clears the flag.
        If cmbGeneralDepartment.Text = "" Then
            provErrEntry.SetError(cmbGeneralDepartment, "Empty field not alowed !")
        Else
            provErrEntry.SetError(cmbGeneralDepartment, "")
        End If
    End Sub
    ''' <summary>
    ''' Checking the box sets the order date to today. Unchecking falls back to the issue date and
    ''' blanks the picker. For example, unchecking on an order issued on the 3rd stores the 3rd as
    ''' DateOrder, so the header date is never left empty.
    ''' </summary>
    Private Sub chkIsOrderDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsOrderDate.CheckedChanged
        If flagLoadingData Then Exit Sub
        If chkIsOrderDate.Checked = True Then
            dtpOrderDate.DateTime = Today
            RequisitionOrderHeaderEdited.DateOrder = dtpOrderDate.DateTime.Date
        Else
            RequisitionOrderHeaderEdited.DateOrder = RequisitionOrderHeaderEdited.DateIssue
            dtpOrderDate.EditValue = Nothing
        End If
        SetUpButtons()
    End Sub
    ''' <summary>
    ''' Works like the order-date checkbox: checked means today, and unchecked stores DateIssue as
    ''' DateDelivery and clears the picker.
    ''' </summary>
    Private Sub chkIsDeliveryDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsDeliveryDate.CheckedChanged
        If flagLoadingData Then Exit Sub
        If chkIsDeliveryDate.Checked = True Then
            dtpDeliveryDate.DateTime = Today
            RequisitionOrderHeaderEdited.DateDelivery = dtpDeliveryDate.DateTime.Date
        Else
            RequisitionOrderHeaderEdited.DateDelivery = RequisitionOrderHeaderEdited.DateIssue
            dtpDeliveryDate.EditValue = Nothing
        End If
        SetUpButtons()
    End Sub
    ''' <summary>
    ''' Keeps IsUrgent in step with the combo. Unrecognised text leaves the flag unchanged, and the
    ''' buttons are not re-evaluated here.
    ''' </summary>
    Private Sub cmbPriority_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPriority.SelectedIndexChanged
        If flagLoadingData Then Exit Sub
        Select Case cmbPriority.Text
            Case "Urgent"
                RequisitionOrderHeaderEdited.IsUrgent = True
            Case "Not urgent"
                RequisitionOrderHeaderEdited.IsUrgent = False
        End Select
    End Sub
#End Region
#Region "grid events"
    Private Sub cmbgridComponentTechnicalDesription_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbgridComponentTechnicalDesription.ButtonClick
        ' Button index 1 is the editor's second button and clears the selection: the editor and
        ' the header stamp are emptied, then the header cards are refreshed. This handler does not
        ' check flagLoadingData.
        If e.Button.Index = 1 Then
            cmbgridComponentTechnicalDesription.EditValue = ""
            RequisitionOrderHeaderEdited.TechnicalDescriptionComponentItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub
    Private Sub cmbgridComponentTechnicalDesription_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridComponentTechnicalDesription.EditValueChanged
        If flagLoadingData Then Exit Sub
        ' Stores the chosen component's stamp on the header and refreshes its cards, so dependent
        ' data follows the new selection.
        RequisitionOrderHeaderEdited.TechnicalDescriptionComponentItemStamp = cmbgridComponentTechnicalDesription.EditValue.ToString
        RequisitionOrderHeaderEdited.RefreshCards()
        SetUpButtons()
    End Sub
    Private Sub cmbgridComponentManufacturer_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbgridComponentManufacturer.ButtonClick
        ' Clears the manufacturer selection the same way as the technical description clear
        ' button: the editor and stamp are emptied and the cards refreshed.
        If e.Button.Index = 1 Then
            cmbgridComponentManufacturer.EditValue = ""
            RequisitionOrderHeaderEdited.ManufacturerComponentItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub
    Private Sub cmbgridComponentManufacturer_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridComponentManufacturer.EditValueChanged
        If flagLoadingData Then Exit Sub
        RequisitionOrderHeaderEdited.ManufacturerComponentItemStamp = cmbgridComponentManufacturer.EditValue.ToString
        RequisitionOrderHeaderEdited.RefreshCards()
        SetUpButtons()
    End Sub
    ''' <summary>
    ''' Loads the technical manager by the selected contact name, copies its stamp to the header and
    ''' refreshes the cards. An empty name is then flagged by the error provider.
    ''' </summary>
    Private Sub cmbTechnicalManager_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTechnicalManager.SelectedIndexChanged
        If flagLoadingData Then Exit Sub
        RequisitionOrderHeaderEdited.TechnicalManager.LoadByContactPerson(cmbTechnicalManager.Text)
        RequisitionOrderHeaderEdited.TechnicalManagerItemStamp = RequisitionOrderHeaderEdited.TechnicalManager.ItemStamp
        RequisitionOrderHeaderEdited.RefreshCards()
        SetUpButtons()
        If cmbTechnicalManager.Text = "" Then
            provErrEntry.SetError(cmbTechnicalManager, "Empty field not alowed !")
        Else
            provErrEntry.SetError(cmbTechnicalManager, "")
        End If


    End Sub
#End Region
End Class
