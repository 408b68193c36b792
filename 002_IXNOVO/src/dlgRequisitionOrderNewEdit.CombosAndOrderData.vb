' Fills the requisition order dialog's address lookups and copies the edited order header into its
' controls. Each refresh routine loads one category of addresses from the vessel database. Four of
' them bind the list as a grid lookup's data source, while the technical manager combo gets plain
' contact-person strings. procGetRequisitionOrderData then sets those lookups' edit values from
' item stamps on RequisitionOrderHeaderEdited, and the lookups resolve these against the bound
' lists. It also lists the order's components, selects the last one and asks an open components
' manager window to select the same component.
Partial Public Class dlgRequisitionOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Only names are stored, so the manager is later shown by matching ContactPerson text rather
    ''' than by any key.
    ''' </summary>
    Private Sub procRefreshCmbTechnicalManager()
        Dim TechnicalManagersList As New clsMAAddressList("TechnicalManager", Vessel.DatabaseConnectionString)
        cmbTechnicalManager.Properties.Items.Clear()
        For i = 0 To TechnicalManagersList.Count - 1
            cmbTechnicalManager.Properties.Items.Add(TechnicalManagersList.Item(i).ContactPerson)
        Next
    End Sub
    ''' <summary>
    ''' The list object itself becomes the data source, and a new list is built on every call.
    ''' </summary>
    Private Sub procRefreshCmbVendorSupplier()
        Dim VendorsList As New clsMAAddressList("Vendor", Vessel.DatabaseConnectionString)
        cmbgridVendorSupplier.Properties.DataSource = VendorsList
        cmbgridVendorSupplier.Refresh()
    End Sub
    Private Sub procRefreshCmbDeliveryPlace()
        Dim DeliveryAddressList As New clsMAAddressList("DeliveryAddress", Vessel.DatabaseConnectionString)
        cmbgridDeliveryPlace.Properties.DataSource = DeliveryAddressList
        cmbgridDeliveryPlace.Refresh()
    End Sub
    Private Sub procRefreshCmbAgent()
        Dim AgentList As New clsMAAddressList("Agent", Vessel.DatabaseConnectionString)
        cmbgridAgent.Properties.DataSource = AgentList
        cmbgridAgent.Refresh()
    End Sub
    Private Sub procRefreshCmbInvoicingAddress()
        Dim InvoicingAddressList As New clsMAAddressList("InvoicingAddress", Vessel.DatabaseConnectionString)
        cmbgridInvoicingAddress.Properties.DataSource = InvoicingAddressList
        cmbgridInvoicingAddress.Refresh()
    End Sub
    Private Sub procGetRequisitionOrderData()
        With RequisitionOrderHeaderEdited
            txtlblROrderNumber.Text = .RequisitionOrderNumber
            txtRequisitionOrderTitle.Text = .RequisitionOrderTitle
            lstComponentsTree.Items.Clear()
            ' Only "Polish" and "English" fill the list. Any other language leaves it empty, which
            ' also skips the selection block below. Each entry reads "number - title", so number
            ' 601 with title Pump shows as "601 - Pump".
            Select Case .Language
                Case "Polish"
                    For j = 0 To .ComponentsTree.Count - 1
                        lstComponentsTree.Items.Add(RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(j).Value.ComponentNumber + " - " + RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(j).Value.ComponentTitleUni)
                    Next
                Case "English"
                    For j = 0 To .ComponentsTree.Count - 1
                        lstComponentsTree.Items.Add(RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(j).Value.ComponentNumber + " - " + RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(j).Value.ComponentTitleEng)
                    Next
            End Select

            If lstComponentsTree.Items.Count <> 0 Then
                ' The selected index is reused as an ElementAt position in ComponentsTree, which
                ' holds only while the list mirrors the tree entry for entry.
                lstComponentsTree.SelectedIndex = lstComponentsTree.Items.Count - 1

                ' The components manager is found by its caption. Any exception from the cast or
                ' the call is swallowed, so loading continues without it.
                For i = 0 To Application.OpenForms.Count - 1
                    Try
                        If Application.OpenForms(i).Text = Vessel.VesselName + " - components manager" Then
                            Dim frmChildTemp As frmComponentsManager = Application.OpenForms(i)
                            frmChildTemp.RemoteSelectComponent(RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(lstComponentsTree.SelectedIndex).Value.ComponentNumber)
                        End If
                    Catch ex As Exception

                    End Try
                Next
            End If

            cmbGeneralDepartment.Text = .GeneralDepartment
            dtplblIssueDate.DateTime = .DateIssue
            txtlblIssuedBy.Text = .CreatedBySingature
            txtlblOrderedBy.Text = .OrderedBySignature
            memtxtRemarks.Text = .Remarks

            dtpOrderDate.Properties.MinValue = .DateIssue
            ' Only the short date text is compared, so times are ignored. An order dated on the
            ' issue day therefore counts as unset and the picker is cleared. For example, issue
            ' 08:00 and order 15:00 on the same day leave the box unchecked.
            If .DateOrder.ToShortDateString <> .DateIssue.ToShortDateString Then
                chkIsOrderDate.Checked = True
                dtpOrderDate.DateTime = .DateOrder
            Else
                chkIsOrderDate.Checked = False
                dtpOrderDate.EditValue = Nothing
            End If

            ' The sent and received dates are filled only for these statuses; otherwise the
            ' pickers keep whatever they held.
            If .SendingStatus <> "Not sent" Then dtplblSentDate.DateTime = .DateSending
            If .ReceivingStatus = "Completed" Then dtplblReceiveDate.DateTime = .DateReceiving

            dtpDeliveryDate.Properties.MinValue = .DateIssue
            ' The same day-only comparison applies here, so a delivery due on the issue day shows
            ' as no delivery date.
            If .DateDelivery.ToShortDateString <> .DateIssue.ToShortDateString Then
                chkIsDeliveryDate.Checked = True
                dtpDeliveryDate.DateTime = .DateDelivery
            Else
                chkIsDeliveryDate.Checked = False
                dtpDeliveryDate.EditValue = Nothing
            End If

            ' The boolean is mapped to the two priority texts the combo uses.
            Select Case .IsUrgent
                Case False : cmbPriority.Text = "Not urgent"
                Case True : cmbPriority.Text = "Urgent"
            End Select

            chkApproveOrder.Checked = .IsApproved
            txtApprovedBySignature.Text = .ApprovedBySignature
            chkMonitOrder.Checked = .IsMonit
            Select Case .IsMonit
                Case False : dtpMonitDate.EditValue = Nothing
                Case True : dtpMonitDate.EditValue = .DateMonit
            End Select
            txtMonitBySignature.Text = .MonitBySignature

            cmbgridComponentTechnicalDesription.EditValue = .TechnicalDescriptionComponentItemStamp

            ' A stamp already on the header wins. Otherwise the manufacturer is looked up on the
            ' component itself, and an empty stamp clears the lookup.
            If .ManufacturerComponentItemStamp <> "" Then
                cmbgridComponentManufacturer.EditValue = .ManufacturerComponentItemStamp
            ' The fallback reads the manufacturer from the component only when the number is
            ' set and is not "Consumables".
            ElseIf .ComponentNumber <> "" And .ComponentNumber <> "Consumables" Then
                Dim ComponentTemp As New clsMAComponent(.ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
                If ComponentTemp.ManufacturerItemStamp <> "" Then
                    ' The found stamp is written back onto the header, so the edited order keeps
                    ' it after this display step.
                    .ManufacturerComponentItemStamp = ComponentTemp.ManufacturerItemStamp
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
            ' The grid is bound directly to the header's item collection, and its view is
            ' refreshed so the current rows are shown.
            gridRequisitionOrderItems.DataSource = .RequisitionOrderItems
            gridRequisitionOrderItems.MainView.RefreshData()

        End With
    End Sub

End Class
