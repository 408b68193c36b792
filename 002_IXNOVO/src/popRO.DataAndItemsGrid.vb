' Fills and controls the header area and the items grid of a requisition order form from the
' shared RequisitionOrderHeaderEdited object. procGetRequisitionOrderData copies the header into
' the editors and binds the items list to the grid. SetUpButtons then locks or unlocks the editors
' according to flagOpenMode and the order status. The grid handlers read the same items list by
' source row index and publish the selected item's stamp to an external frame. flagLoadingData
' lets a rebind run without the department handler writing control values back into the header.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class popRO
    Inherits Form

    ''' <summary>
    ''' Copies every header field of RequisitionOrderHeaderEdited into its editor, fills the
    ''' component list in the order's language, and binds the items collection to the grid. Some
    ''' editors are left untouched when their condition fails, such as the sent and received dates,
    ''' so values already shown in them stay.
    ''' </summary>
    Private Sub procGetRequisitionOrderData()

        Dim flagLocationNotice As Boolean = True

        With RequisitionOrderHeaderEdited

            ' The list is cleared first so that a repeated load does not append a second copy of
            ' the tree.
            lstComponentsTree.Items.Clear()

            ' Component tree
            Select Case .Language
                Case "Polish"
                    For p = 0 To .ComponentsTree.Count - 1
                        lstComponentsTree.Items.Add(RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(p).Value.ComponentNumber + " - " + RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(p).Value.ComponentTitleUni)
                    Next
                Case "English"
                    For p = 0 To .ComponentsTree.Count - 1
                        lstComponentsTree.Items.Add(RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(p).Value.ComponentNumber + " - " + RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(p).Value.ComponentTitleEng)
                    Next
            End Select
            ' The last entry is selected, and its index is used with ElementAt on ComponentsTree.
            ' This lines up only because the entries were added in the same order as the tree.
            If lstComponentsTree.Items.Count <> 0 Then
                lstComponentsTree.SelectedIndex = lstComponentsTree.Items.Count - 1
                ' Finds any open form whose caption is "<vessel name> - components manager" and
                ' makes it select the same component, keeping both windows on one component.
                For p = 0 To Application.OpenForms.Count - 1
                    If Application.OpenForms.Item(p).Text = Vessel.VesselName & " - components manager" Then
                        Dim frmComp As frmComponentsManager = Application.OpenForms.Item(p)
                        frmComp.RemoteSelectComponent(RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(lstComponentsTree.SelectedIndex).Value.ComponentNumber)
                    End If
                Next
            End If

            cmbGeneralDepartment.Text = .GeneralDepartment
            dtplblIssueDate.DateTime = .DateIssue
            txtlblIssuedBy.Text = .CreatedBySingature
            txtlblOrderedBy.Text = .OrderedBySignature
            memtxtRemarks.Text = .Remarks

            ' Setting MinValue to the issue date stops the user from picking an order date earlier
            ' than the day the order was issued.
            dtpOrderDate.Properties.MinValue = .DateIssue
            ' An order date is treated as unset when it falls on the same calendar day as the
            ' issue date. Dates are compared as short date strings, so the time of day is ignored.
            ' For example, an order time later on the issue day still clears the checkbox and
            ' empties the picker.
            If .DateOrder.ToShortDateString <> .DateIssue.ToShortDateString Then
                chkIsOrderDate.Checked = True
                dtpOrderDate.DateTime = .DateOrder
            Else
                chkIsOrderDate.Checked = False
                dtpOrderDate.EditValue = Nothing
            End If

            ' The sent date is shown only once the sending status is anything other than "Not
            ' sent"; otherwise the picker keeps whatever it held before.
            If .SendingStatus <> "Not sent" Then
                dtplblSentDate.DateTime = .DateSending
            End If

            ' The receive date is filled only for a "Completed" receiving status.
            If .ReceivingStatus = "Completed" Then
                dtplblReceiveDate.DateTime = .DateReceiving
            End If

            dtpDeliveryDate.Properties.MinValue = .DateIssue
            ' Uses the same same-day rule as the order date: a delivery date on the issue day
            ' counts as not set, and the picker is emptied.
            If .DateDelivery.ToShortDateString <> .DateIssue.ToShortDateString Then
                chkIsDeliveryDate.Checked = True
                dtpDeliveryDate.DateTime = .DateDelivery
            Else
                chkIsDeliveryDate.Checked = False
                dtpDeliveryDate.EditValue = Nothing
            End If

            ' The boolean urgency flag is shown as one of two fixed combo texts.
            Select Case .IsUrgent
                Case True
                    cmbPriority.Text = "Urgent"
                Case Else
                    cmbPriority.Text = "Not urgent"
            End Select

            cmbgridComponentTechnicalDesription.EditValue = .TechnicalDescriptionComponentItemStamp

            ' A stored manufacturer stamp takes priority. Otherwise, only for the component number
            ' "Consumables", the component record is loaded and its manufacturer stamp is copied
            ' into the edited header as well as shown. Every other case shows an empty
            ' manufacturer.
            If .ManufacturerComponentItemStamp <> "" Then
                cmbgridComponentManufacturer.EditValue = .ManufacturerComponentItemStamp
            ElseIf .ComponentNumber <> "" And .ComponentNumber = "Consumables" Then
                Dim MAComponent As New clsMAComponent(.ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
                If MAComponent.ManufacturerItemStamp <> "" Then
                    .ManufacturerComponentItemStamp = MAComponent.ManufacturerItemStamp
                    cmbgridComponentManufacturer.EditValue = .ManufacturerComponentItemStamp
                Else
                    cmbgridComponentManufacturer.EditValue = ""
                End If

            Else
                cmbgridComponentManufacturer.EditValue = ""
            End If

            cmbTechnicalManager.Text = .TechnicalManager.ContactPerson

            cmbgridVendorSupplier.EditValue = .VendorItemStamp
            cmbgridDeliveryPlace.EditValue = .DeliveryPlaceItemStamp
            txtDeliveryCondition.Text = .DeliveryConditions
            cmbgridAgent.EditValue = .AgentItemStamp
            cmbgridInvoicingAddress.EditValue = .InvoicingAddressItemStamp

            ' The grid is bound directly to the header's item list. The unbound column handler
            ' relies on this when it indexes RequisitionOrderItems by ListSourceRowIndex.
            gridRequisitionOrderItems.DataSource = .RequisitionOrderItems
            gridRequisitionOrderItems.MainView.RefreshData()

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the caption and sets the read-only state of every header editor. All editors are
    ''' first unlocked and their second editor button enabled, so a mode not listed below leaves the
    ''' form fully editable. "New" keeps everything editable. "View" locks everything. "Edit" locks
    ''' only the department while the order is "Active", and locks everything otherwise.
    ''' </summary>
    Public Sub SetUpButtons()

        ' The caption includes the current order number, so calling this after a renumber shows
        ' the new number.
        Me.Text = "Requisition order: " & RequisitionOrderHeaderEdited.RequisitionOrderNumber & " - " & "[" & flagOpenMode & "]"

        cmbGeneralDepartment.Properties.ReadOnly = False
        memtxtRemarks.Properties.ReadOnly = False
        chkIsOrderDate.Properties.ReadOnly = False
        dtpOrderDate.Properties.ReadOnly = False
        chkIsDeliveryDate.Properties.ReadOnly = False
        dtpDeliveryDate.Properties.ReadOnly = False
        cmbPriority.Properties.ReadOnly = False
        cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
        cmbgridComponentTechnicalDesription.Properties.Buttons(1).Enabled = True
        cmbgridComponentManufacturer.Properties.ReadOnly = False
        cmbgridComponentManufacturer.Properties.Buttons(1).Enabled = True
        cmbTechnicalManager.Properties.ReadOnly = False
        cmbgridVendorSupplier.Properties.ReadOnly = False
        cmbgridVendorSupplier.Properties.Buttons(1).Enabled = True
        cmbgridDeliveryPlace.Properties.ReadOnly = False
        cmbgridDeliveryPlace.Properties.Buttons(1).Enabled = True
        txtDeliveryCondition.Properties.ReadOnly = False
        cmbgridAgent.Properties.ReadOnly = False
        cmbgridAgent.Properties.Buttons(1).Enabled = True
        cmbgridInvoicingAddress.Properties.ReadOnly = False
        cmbgridInvoicingAddress.Properties.Buttons(1).Enabled = True

        Select Case flagOpenMode
            Case "New"
                cmbGeneralDepartment.Properties.ReadOnly = False
                memtxtRemarks.Properties.ReadOnly = False
                chkIsOrderDate.Properties.ReadOnly = False
                dtpOrderDate.Properties.ReadOnly = False
                chkIsDeliveryDate.Properties.ReadOnly = False
                dtpDeliveryDate.Properties.ReadOnly = False
                cmbPriority.Properties.ReadOnly = False
                cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
                cmbgridComponentTechnicalDesription.Properties.Buttons(1).Enabled = True
                cmbgridComponentManufacturer.Properties.ReadOnly = False
                cmbgridComponentManufacturer.Properties.Buttons(1).Enabled = True
                cmbTechnicalManager.Properties.ReadOnly = False
                cmbgridVendorSupplier.Properties.ReadOnly = False
                cmbgridVendorSupplier.Properties.Buttons(1).Enabled = True
                cmbgridDeliveryPlace.Properties.ReadOnly = False
                cmbgridDeliveryPlace.Properties.Buttons(1).Enabled = True
                txtDeliveryCondition.Properties.ReadOnly = False
                cmbgridAgent.Properties.ReadOnly = False
                cmbgridAgent.Properties.Buttons(1).Enabled = True
                cmbgridInvoicingAddress.Properties.ReadOnly = False
                cmbgridInvoicingAddress.Properties.Buttons(1).Enabled = True

            Case "Edit"
                ' In an active order only the general department is locked. Changing the
                ' department renumbers the order through SetRequisitionOrderNumber in
                ' cmbGeneralDepartment_SelectedIndexChanged, so this keeps the number from
                ' changing that way.
                If RequisitionOrderHeaderEdited.OrderStatus = "Active" Then
                    cmbGeneralDepartment.Properties.ReadOnly = True
                    memtxtRemarks.Properties.ReadOnly = False
                    chkIsOrderDate.Properties.ReadOnly = False
                    dtpOrderDate.Properties.ReadOnly = False
                    chkIsDeliveryDate.Properties.ReadOnly = False
                    dtpDeliveryDate.Properties.ReadOnly = False
                    cmbPriority.Properties.ReadOnly = False
                    cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
                    cmbgridComponentTechnicalDesription.Properties.Buttons(1).Enabled = True
                    cmbgridComponentManufacturer.Properties.ReadOnly = False
                    cmbgridComponentManufacturer.Properties.Buttons(1).Enabled = True
                    cmbTechnicalManager.Properties.ReadOnly = False
                    cmbgridVendorSupplier.Properties.ReadOnly = False
                    cmbgridVendorSupplier.Properties.Buttons(1).Enabled = True
                    cmbgridDeliveryPlace.Properties.ReadOnly = False
                    cmbgridDeliveryPlace.Properties.Buttons(1).Enabled = True
                    txtDeliveryCondition.Properties.ReadOnly = False
                    cmbgridAgent.Properties.ReadOnly = False
                    cmbgridAgent.Properties.Buttons(1).Enabled = True
                    cmbgridInvoicingAddress.Properties.ReadOnly = False
                    cmbgridInvoicingAddress.Properties.Buttons(1).Enabled = True
                Else
                    cmbGeneralDepartment.Properties.ReadOnly = True
                    memtxtRemarks.Properties.ReadOnly = True
                    chkIsOrderDate.Properties.ReadOnly = True
                    dtpOrderDate.Properties.ReadOnly = True
                    chkIsDeliveryDate.Properties.ReadOnly = True
                    dtpDeliveryDate.Properties.ReadOnly = True
                    cmbPriority.Properties.ReadOnly = True
                    cmbgridComponentTechnicalDesription.Properties.ReadOnly = True
                    cmbgridComponentTechnicalDesription.Properties.Buttons(1).Enabled = False
                    cmbgridComponentManufacturer.Properties.ReadOnly = True
                    cmbgridComponentManufacturer.Properties.Buttons(1).Enabled = False
                    cmbTechnicalManager.Properties.ReadOnly = True
                    cmbgridVendorSupplier.Properties.ReadOnly = True
                    cmbgridVendorSupplier.Properties.Buttons(1).Enabled = False
                    cmbgridDeliveryPlace.Properties.ReadOnly = True
                    cmbgridDeliveryPlace.Properties.Buttons(1).Enabled = False
                    txtDeliveryCondition.Properties.ReadOnly = True
                    cmbgridAgent.Properties.ReadOnly = True
                    cmbgridAgent.Properties.Buttons(1).Enabled = False
                    cmbgridInvoicingAddress.Properties.ReadOnly = True
                    cmbgridInvoicingAddress.Properties.Buttons(1).Enabled = False

                End If

            Case "View"
                cmbGeneralDepartment.Properties.ReadOnly = True
                memtxtRemarks.Properties.ReadOnly = True
                chkIsOrderDate.Properties.ReadOnly = True
                dtpOrderDate.Properties.ReadOnly = True
                chkIsDeliveryDate.Properties.ReadOnly = True
                dtpDeliveryDate.Properties.ReadOnly = True
                cmbPriority.Properties.ReadOnly = True
                cmbgridComponentTechnicalDesription.Properties.ReadOnly = True
                cmbgridComponentTechnicalDesription.Properties.Buttons(1).Enabled = False
                cmbgridComponentManufacturer.Properties.ReadOnly = True
                cmbgridComponentManufacturer.Properties.Buttons(1).Enabled = False
                cmbTechnicalManager.Properties.ReadOnly = True
                cmbgridVendorSupplier.Properties.ReadOnly = True
                cmbgridVendorSupplier.Properties.Buttons(1).Enabled = False
                cmbgridDeliveryPlace.Properties.ReadOnly = True
                cmbgridDeliveryPlace.Properties.Buttons(1).Enabled = False
                txtDeliveryCondition.Properties.ReadOnly = True
                cmbgridAgent.Properties.ReadOnly = True
                cmbgridAgent.Properties.Buttons(1).Enabled = False
                cmbgridInvoicingAddress.Properties.ReadOnly = True
                cmbgridInvoicingAddress.Properties.Buttons(1).Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Rebinds the grid to the current items list and reapplies the editor states. flagLoadingData
    ''' is held true for the whole rebind so that change handlers checking it, such as the
    ''' department handler, do not copy control values back into the header.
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
    ''' row handle 0. LocateByDisplayText returns Int32.MinValue when no row matches, and focus is
    ''' then left unchanged.
    ''' </summary>
    Public Sub RemoteSelectRequisitionOrderItem(ByVal SelectedRequisitionOrderItem As String)

        Dim RowSelected As Integer = 0
        Dim mycolStamp As GridColumn = gviewMainViewRequisitionOrderItems.Columns("ItemStamp")

        Try
            RequisitionOrderItemStampSelected = SelectedRequisitionOrderItem
            RowSelected = gviewMainViewRequisitionOrderItems.LocateByDisplayText(0, mycolStamp, RequisitionOrderItemStampSelected)
        Catch ex As Exception
            If gviewMainViewRequisitionOrderItems.FocusedRowHandle <> Integer.MinValue Then
                Try
                    RequisitionOrderItemStampSelected = gviewMainViewRequisitionOrderItems.GetFocusedDataRow()("ItemStamp").ToString
                    frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys("gridROItems").ItemKey = RequisitionOrderItemStampSelected
                Catch exx As Exception
                End Try
            End If
        End Try

        If RowSelected <> Int32.MinValue Then
            gviewMainViewRequisitionOrderItems.FocusedRowHandle = RowSelected
        End If

    End Sub

    ''' <summary>
    ''' Supplies values for the three unbound columns on read requests only. Each value is computed
    ''' from the item at ListSourceRowIndex in the header's list, so the list and the grid's source
    ''' must stay the same collection.
    ''' </summary>
    Private Sub gviewMainViewRequisitionOrderItems_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewRequisitionOrderItems.CustomUnboundColumnData

        If e.Column.FieldName = "mycolStatus" And e.IsGetData Then
            With RequisitionOrderHeaderEdited.RequisitionOrderItems(e.ListSourceRowIndex)
                ' "Not received" and "Partly received" share one image. Any unrecognised status
                ' gets image 12, the same image used for rows that are not split.
                Select Case .OrderItemStatus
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
            End With

        End If

        If e.Column.FieldName = "mycolSplit" And e.IsGetData Then
            With RequisitionOrderHeaderEdited.RequisitionOrderItems(e.ListSourceRowIndex)
                ' Any non-empty SplitFrom value marks the row as split off from another item.
                If .SplitFrom <> "" Then
                    e.Value = imlIML.Images(11)
                Else
                    e.Value = imlIML.Images(12)
                End If
            End With
        End If

        ' The receive date is shown only for completed items, as a short date string; all other
        ' statuses display "-".
        If e.Column.FieldName = "mycolDateReceive" And e.IsGetData Then
            With RequisitionOrderHeaderEdited.RequisitionOrderItems(e.ListSourceRowIndex)
                If .OrderItemStatus = "Completed" Then
                    e.Value = .DateReceiving.ToShortDateString
                Else
                    e.Value = "-"
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Keeps the selected item's stamp, its source index and its component number in form fields
    ''' whenever focus moves. It then publishes the stamp to the external frame and reapplies the
    ''' editor states.
    ''' </summary>
    Private Sub gviewMainViewRequisitionOrderItems_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewRequisitionOrderItems.FocusedRowChanged
        ' A source index of Int32.MinValue is taken to mean that no data row is focused. In that
        ' case the stamp and component number are cleared and the index is set to -1.
        If Me.gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            RequisitionOrderItemStampSelected = RequisitionOrderHeaderEdited.RequisitionOrderItems.Item(Me.gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex).ItemStamp
            RequisitionOrderItemIndex = Me.gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex
            flagSelectedPartItemStamp = RequisitionOrderHeaderEdited.RequisitionOrderItems.Item(Me.gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex).ComponentNumber
        Else
            RequisitionOrderItemStampSelected = ""
            RequisitionOrderItemIndex = -1
            flagSelectedPartItemStamp = ""
        End If
        ' The frame is looked up by "RODLG" plus the vessel stamp. Any exception, for example when
        ' that frame or key does not exist, is swallowed so a focus change never fails because of
        ' it.
        Try
            frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys("gridROItems").ItemKey = RequisitionOrderItemStampSelected
        Catch ex As Exception
        End Try
        SetUpButtons()
    End Sub

    ''' <summary>
    ''' Writes a user-chosen department back to the header and regenerates the order number from it.
    ''' While flagLoadingData is true, the change is ignored.
    ''' </summary>
    Private Sub cmbGeneralDepartment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGeneralDepartment.SelectedIndexChanged
        If flagLoadingData = False Then
            RequisitionOrderHeaderEdited.GeneralDepartment = cmbGeneralDepartment.Text
            RequisitionOrderHeaderEdited.SetRequisitionOrderNumber(RequisitionOrderHeaderEdited.GeneralDepartment, True)
            ' Called after the renumber so that the caption built in SetUpButtons shows the new
            ' order number.
            SetUpButtons()
            ' An empty department raises an error marker on the combo. Passing an empty message
            ' clears that marker once a value is chosen.
            If cmbGeneralDepartment.Text = "" Then
                provErrEntry.SetError(CType(cmbGeneralDepartment, Control), "Empty field not alowed !")
            Else
                provErrEntry.SetError(CType(cmbGeneralDepartment, Control), "")
            End If
        End If

    End Sub

End Class
