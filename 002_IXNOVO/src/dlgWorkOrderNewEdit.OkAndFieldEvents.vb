' Handles the work order dialog's OK button and the change events of its fields. Each field event
' writes its edit straight into WorkOrderHeaderEdited or WorkOrderItemEdited, then calls
' SetUpButtons and sets or clears that field's mark on provErrEntry. Every field event is skipped
' while flagLoadingData is set, so filling the form from code does not change the objects. The OK
' handler reads every control into the two objects again and checks funValidateControls. It then
' saves the header before the item, through UpdateNew or UpdateEdit according to flagOpenMode.
' After a save it copies the drawing files, refreshes the window named by flagOpenFrom, and asks
' whether to close.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class dlgWorkOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Controls' event functions"

    ''' <summary>
    ''' View mode closes at once without saving. Otherwise all controls are copied again here rather
    ''' than trusting the field events alone, so the saved objects match the form even for fields
    ''' whose events never fired.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        ' Sums the results of the two Update calls, and the save counts as done only at 2. For
        ' example, a header returning 1 and an item returning 0 gives 1, which shows the failure
        ' message and keeps the dialog open.
        Dim countSuccess As Integer = 0

        ' close form in View mode
        If flagOpenMode = "View" Then

            ' flagCanClose is raised before every Close() in this method and lowered when
            ' validation fails.
            flagCanClose = True
            Close()
            Exit Sub

        End If

        ' allowed closing only when all alarms are cleared
        If Not funValidateControls() Then

            ' A failed validation leaves both objects untouched, because nothing has been copied
            ' yet.
            flagCanClose = False
            Exit Sub

        End If

        With WorkOrderHeaderEdited

            .WorkOrderTitle = txtWorkOrderTitle.Text
            .WorkOrderGroupTitle = cmbWorkOrderGroup.Text

            If flagOpenMode = "New" Then

                .SetWorkOrderNumber(.CompanyDepartment, .GeneralDepartment, False)
                .DateDueBegin = dtpDueDateBegin.DateTime.Date
                .DateDueEnd = dtpDueDateEnd.DateTime.Date
                ' The rescheduled dates start equal to the original due dates. .Date drops the
                ' time part.
                .DateDueBeginRescheduled = dtpDueDateBegin.DateTime.Date
                .DateDueEndRescheduled = dtpDueDateEnd.DateTime.Date

            End If

            .CompanyDepartment = cmbCompanyDepartment.Text
            .GeneralDepartment = cmbGeneralDepartment.Text
            .Incharged = cmbIncharged.Text
            ' The manager must be loaded by the name shown before its ItemStamp can be copied on
            ' the next line.
            .TechnicalManager.LoadByContactPerson(cmbTechnicalManager.Text)
            .TechnicalManagerItemStamp = WorkOrderHeaderEdited.TechnicalManager.ItemStamp
            .ContractorType = cmbContractorType.Text
            ' With nothing selected EditValue can be Nothing, so ToString throws and the Catch
            ' stores an empty stamp instead.
            Try
                .ContractorItemStamp = cmbgridContractorDetails.EditValue.ToString
            Catch ex As Exception
                .ContractorItemStamp = ""
            End Try

            .WorkType = cmbWorkType.Text
            Try
                .ManufacturerItemStamp = cmbgridComponentManufacturer.EditValue.ToString
            Catch ex As Exception
                .ManufacturerItemStamp = ""
            End Try

            .IsTechnicalDataEnclosed = chkEncloseComponentTechnicalDescription.Checked
            ' A description stamp is kept only while the enclose box is checked, so unchecking it
            ' discards any earlier choice.
            If chkEncloseComponentTechnicalDescription.Checked Then

                .TechnicalDescriptionComponentItemStamp = cmbgridComponentTechnicalDesription.EditValue.ToString

            Else

                .TechnicalDescriptionComponentItemStamp = ""

            End If

            ' Only these two texts change IsUrgent; any other text leaves its previous value.
            Select Case cmbPriority.Text

                Case "Urgent"

                    .IsUrgent = True

                Case "Not urgent"

                    .IsUrgent = False

            End Select

            .WorkDescription = memtxtDescription.Text

        End With

        With WorkOrderItemEdited

            Try
                .LocationItemStamp = cmbgridLocation.EditValue.ToString
            Catch ex As Exception
                .LocationItemStamp = ""
            End Try

            .IsRequisitionOrdersEnclosed = chkRequisitionOrdersEnclosed.Checked
            ' The checked requisition orders are rebuilt from scratch as a list and as a string
            ' with "#" after each value. For example, checking A and C gives the list {A, C} and
            ' the string "A#C#".
            If chkRequisitionOrdersEnclosed.Checked Then

                .RequisitionOrdersEnclosedList.Clear()
                .RequisitionOrdersEnclosed = ""
                For i = 0 To cmbchkRequisitionOrders.Properties.Items.Count - 1

                    If cmbchkRequisitionOrders.Properties.Items(i).CheckState = CheckState.Checked Then

                        .RequisitionOrdersEnclosedList.Add(cmbchkRequisitionOrders.Properties.Items(i).Value.ToString)
                        .RequisitionOrdersEnclosed = .RequisitionOrdersEnclosed & cmbchkRequisitionOrders.Properties.Items(i).Value.ToString & "#"

                    End If

                Next

            Else

                ' With the box unchecked, both forms are emptied so no stale orders are saved.
                .RequisitionOrdersEnclosedList.Clear()
                .RequisitionOrdersEnclosed = ""

            End If

        End With
        ' Header and item are saved in that order in both modes.
        Select Case flagOpenMode

            Case "New"

                ' handle header
                WorkOrderItemEdited.WorkOrderNumber = WorkOrderHeaderEdited.WorkOrderNumber
                ' The item takes the header's generated number first so both rows carry the same
                ' number.
                countSuccess += WorkOrderHeaderEdited.UpdateNew(False, "")

                ' handle item
                countSuccess += WorkOrderItemEdited.UpdateNew(False, "")

                If countSuccess <> 2 Then

                    XtraMessageBox.Show("Work order not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub

                End If

                ' save drawings
                If WorkOrderHeaderEdited.Drawings <> "" Then

                    ' Each drawing named in DrawingsList is copied from the path of entry 5 to the
                    ' path of entry 2 of the vessel path collection, overwriting any existing
                    ' file. A failed copy is ignored so the remaining files are still copied and
                    ' the saved order stands.
                    For I = 0 To WorkOrderHeaderEdited.DrawingsList.Count - 1

                        Try
                            Dim FileInfo As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection.Item(5).Path & (WorkOrderHeaderEdited.DrawingsList.Item(I).ToString))
                            FileInfo.CopyTo((Vessel.VesselPaths.VesselPathCollection.Item(2).Path & (WorkOrderHeaderEdited.DrawingsList.Item(I).ToString)), True)
                        Catch ex As Exception

                        End Try

                    Next

                End If

                ' new mode is set to edit, because of the already filled item number we put in defect and jobs ...
                flagOpenMode = "Edit"

                ' Only a components manager caller is refreshed after an insert; the other origins
                ' need nothing here.
                Select Case flagOpenFrom

                    Case "ComponentsManager"

                        ' The new order's ItemStamp is stored as the selected key of this vessel's
                        ' components frame, so the refreshed grid can select it.
                        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridWorkOrders").ItemKey = WorkOrderHeaderEdited.ItemStamp

                        ' The open components manager is found by its caption, vessel name plus "
                        ' - components manager". Only the first match is refreshed.
                        For I = 0 To Application.OpenForms.Count - 1

                            Try

                                ' refresh the open components manager of this vessel
                                If Application.OpenForms(I).Text = (Vessel.VesselName & " - components manager") Then

                                    DirectCast(Application.OpenForms(I), frmComponentsManager).RefreshDataWorkOrders(frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridWorkOrders").ItemKey, "New")
                                    Exit For

                                End If

                            Catch ex As Exception

                            End Try

                        Next

                    Case "WorkOrdersManager"

                    Case "JobNewEdit"

                    Case "WorkOrdersLog"

                End Select

                ' The buttons are reset after the switch to Edit. If the user answers No, the
                ' dialog stays open, and the next OK updates the saved order instead of inserting
                ' it again.
                SetUpButtons()
                If XtraMessageBox.Show("Work order updated - close ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    flagCanClose = True
                    Close()

                End If

            ' The item already carries its number, so no number copying is done before the
            ' updates.
            Case "Edit"

                countSuccess += WorkOrderHeaderEdited.UpdateEdit(False, "")
                countSuccess += WorkOrderItemEdited.UpdateEdit(False, "")
                If countSuccess <> 2 Then

                    XtraMessageBox.Show("Work order not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub

                End If

                ' save drawings
                If WorkOrderHeaderEdited.Drawings <> "" Then

                    For I = 0 To WorkOrderHeaderEdited.DrawingsList.Count - 1

                        Try
                            Dim FileInfo As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection.Item(5).Path & (WorkOrderHeaderEdited.DrawingsList.Item(I).ToString))
                            FileInfo.CopyTo((Vessel.VesselPaths.VesselPathCollection.Item(2).Path & (WorkOrderHeaderEdited.DrawingsList.Item(I).ToString)), True)
                        Catch ex As Exception

                        End Try

                    Next

                End If

                Select Case flagOpenFrom

                    Case "ComponentsManager"

                        ' The stored key lets the components manager reselect the edited order
                        ' after its refresh.
                        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridWorkOrders").ItemKey = WorkOrderHeaderEdited.ItemStamp

                        For I = 0 To Application.OpenForms.Count - 1

                            Try

                                ' refresh the open components manager of this vessel
                                If Application.OpenForms(I).Text = (Vessel.VesselName & " - components manager") Then

                                    DirectCast(Application.OpenForms(I), frmComponentsManager).RefreshDataWorkOrders(frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridWorkOrders").ItemKey, "Edit")
                                    Exit For

                                End If

                            Catch ex As Exception

                            End Try

                        Next

                    Case "WorkOrdersManager"

                        ' The work orders manager is this dialog's Owner, and it is refreshed with
                        ' the edited order as the selected key.
                        frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridWorkOrders").ItemKey = WorkOrderHeaderEdited.ItemStamp
                        DirectCast(Owner, frmWorkOrdersManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridWorkOrders").ItemKey, "Edit")

                    Case "JobNewEdit"

                    Case "WorkOrdersLog"

                    Case "Event control"

                    Case "Events manager"

                        ' The events manager is reached through the Owner's active control. Any
                        ' failure here is ignored, so the save result and the close prompt are
                        ' unaffected.
                        Try

                            With TryCast(Owner.ActiveControl, IXNOVO.frmEventsManager)

                                .RefreshData(frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys.Item("dbgEvents").ItemKey)

                            End With

                        Catch ex As Exception

                        End Try

                End Select

                SetUpButtons()
                If XtraMessageBox.Show("Work order updated - close ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    flagCanClose = True
                    Close()

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Only the group title is stored here; the number is left alone.
    ''' </summary>
    Private Sub cmbWorkOrderGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWorkOrderGroup.SelectedIndexChanged

        If Not flagLoadingData Then

            WorkOrderHeaderEdited.WorkOrderGroupTitle = cmbWorkOrderGroup.Text
            SetUpButtons()

        End If

    End Sub

    ''' <summary>
    ''' A new company department reloads the general departments and clears the chosen one, because
    ''' it belonged to the old list. The number is then regenerated from the pair, with the general
    ''' part empty, and shown in the label.
    ''' </summary>
    Private Sub cmbCompanyDepartment_SelectedIndexChanged(ByVal sender As System.Object, e As EventArgs) Handles cmbCompanyDepartment.SelectedIndexChanged

        If Not flagLoadingData Then

            procRefreshCmbGeneralDepartments(cmbCompanyDepartment.Text)
            WorkOrderHeaderEdited.CompanyDepartment = cmbCompanyDepartment.Text
            cmbGeneralDepartment.Text = ""
            WorkOrderHeaderEdited.GeneralDepartment = cmbGeneralDepartment.Text
            WorkOrderHeaderEdited.SetWorkOrderNumber(WorkOrderHeaderEdited.CompanyDepartment, WorkOrderHeaderEdited.GeneralDepartment, True)
            txtlblWorkOrderNumber.Text = WorkOrderHeaderEdited.WorkOrderNumber
            SetUpButtons()

            If cmbCompanyDepartment.Text = "" Then

                ' An empty company department is marked at once. The same rule is applied for the
                ' empty general department below.
                provErrEntry.SetError(cmbCompanyDepartment, "Empty field not alowed !")

            Else

                provErrEntry.SetError(cmbCompanyDepartment, "")

            End If

        End If

    End Sub

    ''' <summary>
    ''' A changed general department regenerates and shows the number, then reloads the requisition
    ''' order choices.
    ''' </summary>
    Private Sub cmbGeneralDepartment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGeneralDepartment.SelectedIndexChanged

        If Not flagLoadingData Then

            WorkOrderHeaderEdited.GeneralDepartment = cmbGeneralDepartment.Text
            WorkOrderHeaderEdited.SetWorkOrderNumber(WorkOrderHeaderEdited.CompanyDepartment, WorkOrderHeaderEdited.GeneralDepartment, True)
            txtlblWorkOrderNumber.Text = WorkOrderHeaderEdited.WorkOrderNumber
            procRefreshCmbRequisitionOrders()
            SetUpButtons()

            If cmbGeneralDepartment.Text = "" Then

                provErrEntry.SetError(cmbGeneralDepartment, "Empty field not alowed !")

            Else

                provErrEntry.SetError(cmbGeneralDepartment, "")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Stores the person in charge and marks the field when it is empty.
    ''' </summary>
    Private Sub cmbIncharged_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIncharged.SelectedIndexChanged

        If Not flagLoadingData Then

            WorkOrderHeaderEdited.Incharged = cmbIncharged.Text
            SetUpButtons()

            If cmbIncharged.Text = "" Then

                provErrEntry.SetError(cmbIncharged, "Empty field not alowed !")

            Else

                provErrEntry.SetError(cmbIncharged, "")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the manager and copies its stamp in the same order as the OK handler.
    ''' </summary>
    Private Sub cmbTechnicalManager_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTechnicalManager.SelectedIndexChanged

        If Not flagLoadingData Then

            WorkOrderHeaderEdited.TechnicalManager.LoadByContactPerson(cmbTechnicalManager.Text)
            WorkOrderHeaderEdited.TechnicalManagerItemStamp = WorkOrderHeaderEdited.TechnicalManager.ItemStamp
            SetUpButtons()

            If cmbTechnicalManager.Text = "" Then

                provErrEntry.SetError(cmbTechnicalManager, "Empty field not alowed !")

            Else

                provErrEntry.SetError(cmbTechnicalManager, "")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Either contractor type clears the chosen contractor. Ship also clears the contractor's error
    ''' mark, because the empty check applies only to Service. Any other text changes nothing.
    ''' </summary>
    Private Sub cmbContractorType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbContractorType.SelectedIndexChanged

        If Not flagLoadingData Then

            Select Case cmbContractorType.Text

                Case "Ship"

                    WorkOrderHeaderEdited.ContractorType = "Ship"
                    WorkOrderHeaderEdited.ContractorItemStamp = ""
                    cmbgridContractorDetails.EditValue = ""
                    provErrEntry.SetError(cmbgridContractorDetails, "")

                Case "Service"

                    WorkOrderHeaderEdited.ContractorType = "Service"
                    WorkOrderHeaderEdited.ContractorItemStamp = ""
                    cmbgridContractorDetails.EditValue = ""

            End Select

            SetUpButtons()

        End If

    End Sub

    ''' <summary>
    ''' Button 1 clears the selection. Setting EditValue raises EditValueChanged when the value
    ''' changes, and that handler then updates the header.
    ''' </summary>
    Private Sub cmbgridContractorDetails_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbgridContractorDetails.ButtonClick

        If e.Button.Index = 1 Then

            cmbgridContractorDetails.EditValue = ""

            If WorkOrderHeaderEdited.ContractorType = "Service" Then

                If cmbgridContractorDetails.EditValue Is "" Then

                    provErrEntry.SetError(cmbgridContractorDetails, "Empty field not alowed !")

                Else

                    provErrEntry.SetError(cmbgridContractorDetails, "")

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing into an empty string, so clearing the contractor stores an
    ''' empty stamp instead of throwing.
    ''' </summary>
    Private Sub cmbgridContractorDetails_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridContractorDetails.EditValueChanged

        If Not flagLoadingData Then

            WorkOrderHeaderEdited.Contractor.LoadByItemStamp(Convert.ToString(cmbgridContractorDetails.EditValue))
            WorkOrderHeaderEdited.ContractorItemStamp = Convert.ToString(cmbgridContractorDetails.EditValue)
            WorkOrderHeaderEdited.RefreshCards()
            SetUpButtons()

            If WorkOrderHeaderEdited.ContractorType = "Service" Then

                If cmbgridContractorDetails.EditValue Is "" Then

                    provErrEntry.SetError(cmbgridContractorDetails, "Empty field not alowed !")

                Else

                    provErrEntry.SetError(cmbgridContractorDetails, "")

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Button 1 clears the manufacturer; the change handler then writes the empty stamp to the
    ''' header.
    ''' </summary>
    Private Sub cmbgridComponentManufacturer_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbgridComponentManufacturer.ButtonClick

        If e.Button.Index = 1 Then

            cmbgridComponentManufacturer.EditValue = ""

        End If

    End Sub

    ''' <summary>
    ''' The stamp is stored before the manufacturer is loaded by it. RefreshCards then runs on the
    ''' updated header.
    ''' </summary>
    Private Sub cmbgridComponentManufacturer_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridComponentManufacturer.EditValueChanged

        If Not flagLoadingData Then

            WorkOrderHeaderEdited.ManufacturerItemStamp = cmbgridComponentManufacturer.EditValue.ToString
            WorkOrderHeaderEdited.Manufacturer.LoadByItemStamp(cmbgridComponentManufacturer.EditValue.ToString)
            WorkOrderHeaderEdited.RefreshCards()
            SetUpButtons()

        End If

    End Sub

    Private Sub chkEncloseComponentTechnicalDescription_CheckedChanged(sender As Object, e As EventArgs) Handles chkEncloseComponentTechnicalDescription.CheckedChanged

        ' case1 is always True, so the Select acts as an If/Else on Checked.
        Dim case1 As Boolean

        case1 = True

        If Not flagLoadingData Then

            Select Case chkEncloseComponentTechnicalDescription.Checked

                Case case1

                    WorkOrderHeaderEdited.IsTechnicalDataEnclosed = True

                Case Else

                    WorkOrderHeaderEdited.IsTechnicalDataEnclosed = False
                    ' Unchecking removes the description's error mark, because the description is
                    ' required only while enclosed.
                    provErrEntry.SetError(cmbgridComponentTechnicalDesription, "")

            End Select

            SetUpButtons()

        End If

    End Sub

    ''' <summary>
    ''' Clearing the description also unchecks the enclose box. Through CheckedChanged, that sets
    ''' IsTechnicalDataEnclosed to False and removes the error mark.
    ''' </summary>
    Private Sub cmbgridComponentTechnicalDesription_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbgridComponentTechnicalDesription.ButtonClick

        If e.Button.Index = 1 Then

            cmbgridComponentTechnicalDesription.EditValue = ""
            WorkOrderHeaderEdited.TechnicalDescriptionComponentItemStamp = ""
            WorkOrderHeaderEdited.RefreshCards()
            chkEncloseComponentTechnicalDescription.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' The stamp is always stored, but the empty check applies only while the description is
    ''' enclosed.
    ''' </summary>
    Private Sub cmbgridComponentTechnicalDesription_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridComponentTechnicalDesription.EditValueChanged

        If Not flagLoadingData Then

            WorkOrderHeaderEdited.TechnicalDescriptionComponentItemStamp = cmbgridComponentTechnicalDesription.EditValue.ToString
            SetUpButtons()

            If WorkOrderHeaderEdited.IsTechnicalDataEnclosed Then

                If cmbgridComponentTechnicalDesription.EditValue Is "" Then

                    provErrEntry.SetError(cmbgridComponentTechnicalDesription, "Empty field not alowed !")

                Else

                    provErrEntry.SetError(cmbgridComponentTechnicalDesription, "")

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Button 1 clears the location; the change handler below copies the empty stamp to the item.
    ''' </summary>
    Private Sub cmbgridLocation_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbgridLocation.ButtonClick

        If e.Button.Index = 1 Then

            cmbgridLocation.EditValue = ""

        End If

    End Sub

    ''' <summary>
    ''' The location belongs to the item object, not the header, so the item's cards are the ones
    ''' refreshed.
    ''' </summary>
    Private Sub cmbgridLocation_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridLocation.EditValueChanged

        If Not flagLoadingData Then

            WorkOrderItemEdited.LocationItemStamp = cmbgridLocation.EditValue.ToString
            WorkOrderItemEdited.Location.LoadByItemStamp(cmbgridLocation.EditValue.ToString)
            WorkOrderItemEdited.RefreshCards()
            SetUpButtons()

        End If

    End Sub

    ''' <summary>
    ''' Stores the chosen work type on the header; nothing else depends on it here.
    ''' </summary>
    Private Sub cmbWorkType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWorkType.SelectedIndexChanged

        If Not flagLoadingData Then

            WorkOrderHeaderEdited.WorkType = cmbWorkType.Text
            SetUpButtons()

        End If

    End Sub

    Private Sub chkRequisitionOrdersEnclosed_CheckedChanged(sender As Object, e As EventArgs) Handles chkRequisitionOrdersEnclosed.CheckedChanged

        If Not flagLoadingData Then

            If chkRequisitionOrdersEnclosed.Checked Then

                WorkOrderItemEdited.IsRequisitionOrdersEnclosed = True

            Else

                WorkOrderItemEdited.IsRequisitionOrdersEnclosed = False
                ' Unchecking removes the requisition error mark, since the list is required only
                ' while enclosed.
                provErrEntry.SetError(cmbchkRequisitionOrders, "")

            End If

            SetUpButtons()

        End If

    End Sub


    ''' <summary>
    ''' Cancelling sets the general status to Canceled, and unchecking returns it to Project. The
    ''' status label is kept in step.
    ''' </summary>
    Private Sub chkCancelOrder_CheckedChanged(sender As Object, e As EventArgs) Handles chkCancelOrder.CheckedChanged

        If Not flagLoadingData Then

            If chkCancelOrder.Checked Then

                WorkOrderHeaderEdited.StatusGeneral = "Canceled"
                txtlblOrderStatus.Text = "Canceled"

            Else

                WorkOrderHeaderEdited.StatusGeneral = "Project"
                txtlblOrderStatus.Text = "Project"

            End If

            SetUpButtons()

        End If

    End Sub

    ''' <summary>
    ''' Completing sets Completed and Filed, and unchecking sets Not completed and Sent. Unlike
    ''' cancelling, no label is updated here.
    ''' </summary>
    Private Sub chkCompleteOrder_CheckedChanged(sender As Object, e As EventArgs) Handles chkCompleteOrder.CheckedChanged

        If Not flagLoadingData Then

            If chkCompleteOrder.Checked Then

                WorkOrderHeaderEdited.StatusCompletion = "Completed"
                WorkOrderHeaderEdited.StatusGeneral = "Filed"

            Else

                WorkOrderHeaderEdited.StatusCompletion = "Not completed"
                WorkOrderHeaderEdited.StatusGeneral = "Sent"

            End If

            SetUpButtons()

        End If

    End Sub

    ''' <summary>
    ''' While enclosed, the checked orders are rebuilt in the same list and "#" format as the OK
    ''' handler. While not enclosed, the stored list is left as it was.
    ''' </summary>
    Private Sub cmbchkRequisitionOrders_EditValueChanged(sender As Object, e As EventArgs) Handles cmbchkRequisitionOrders.EditValueChanged

        If Not flagLoadingData Then

            If WorkOrderItemEdited.IsRequisitionOrdersEnclosed Then

                If cmbchkRequisitionOrders.EditValue Is "" Then

                    provErrEntry.SetError(cmbchkRequisitionOrders, "Empty field not alowed !")

                Else

                    provErrEntry.SetError(cmbchkRequisitionOrders, "")

                End If

                WorkOrderItemEdited.RequisitionOrdersEnclosedList.Clear()
                WorkOrderItemEdited.RequisitionOrdersEnclosed = ""
                For i = 0 To cmbchkRequisitionOrders.Properties.Items.Count - 1

                    If cmbchkRequisitionOrders.Properties.Items(i).CheckState = CheckState.Checked Then

                        WorkOrderItemEdited.RequisitionOrdersEnclosedList.Add(cmbchkRequisitionOrders.Properties.Items(i).Value.ToString)
                        WorkOrderItemEdited.RequisitionOrdersEnclosed = WorkOrderItemEdited.RequisitionOrdersEnclosed & cmbchkRequisitionOrders.Properties.Items(i).Value.ToString & "#"

                    End If

                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Only marks an empty description; the text itself reaches the header when OK is clicked.
    ''' </summary>
    Private Sub memtxtDescription_EditValueChanged(sender As Object, e As EventArgs) Handles memtxtDescription.EditValueChanged

        If Not flagLoadingData Then

            If memtxtDescription.Text = "" Then

                provErrEntry.SetError(memtxtDescription, "Empty field not alowed !")

            Else

                provErrEntry.SetError(memtxtDescription, "")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Compares full DateTime values, time included, while OK stores only the dates. For example, a
    ''' begin of 10 May and an end of 9 May marks both pickers, and equal values clear both marks.
    ''' </summary>
    Private Sub dtpDueDateBegin_EditValueChanged(sender As Object, e As EventArgs) Handles dtpDueDateBegin.EditValueChanged

        If Not flagLoadingData Then

            If dtpDueDateBegin.DateTime > dtpDueDateEnd.DateTime Then

                provErrEntry.SetError(dtpDueDateBegin, "Due date begin cannot be later than due date end !")
                provErrEntry.SetError(dtpDueDateEnd, "Due date begin cannot be later than due date end !")

            Else

                provErrEntry.SetError(dtpDueDateBegin, "")
                provErrEntry.SetError(dtpDueDateEnd, "")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs the same begin/end check for the picker's DateTimeChanged event.
    ''' </summary>
    Private Sub dtpDueDateBegin_DateTimeChanged(sender As Object, e As EventArgs) Handles dtpDueDateBegin.DateTimeChanged

        If Not flagLoadingData Then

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

End Class
