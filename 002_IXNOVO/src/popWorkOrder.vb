' Backs the work order popup's header and item fields, copying each edit into the
' WorkOrderHeaderEdited and WorkOrderItemEdited objects and flagging invalid input through the
' provErrEntry error provider. Almost every change handler does nothing while flagLoadingData is
' set, so filling controls from data does not write back into the objects or raise errors. After a
' handler updates the objects it calls procSetUpButtons to refresh the buttons. Some fields are
' required only in some states: the contractor when the contractor type is "Service", the
' requisition orders and the technical description when their enclose flags are on.
' funIsInvalidField reads the errors these handlers leave behind.
Imports DevExpress.XtraEditors

Partial Public Class popWO
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Validation"

    ''' <summary>
    ''' Returns True when provErrEntry holds an error for the given control. In that case it also
    ''' shows the error in a message box and moves focus to the control, so a caller can check
    ''' fields one by one and stop at the first bad one.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        ' The error length is an Integer used as a Boolean, so any nonzero length counts as True.
        ' For example, "Empty field not alowed !" has 24 characters and counts as invalid, while a
        ' cleared error of length 0 counts as valid.
        If provErrEntry.GetError(ValidatedControl).Length Then

            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True

        Else

            funIsInvalidField = False

        End If

    End Function

    ''' <summary>
    ''' Sets the "empty" error on a TextEdit when its text is empty, and clears it otherwise.
    ''' cancel_event is passed ByVal, so it is a local copy: a True value coming in forces the error
    ''' regardless of the text, and the assignment below only affects this method. The four methods
    ''' after this one apply the same rule to other DevExpress editor types.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Same empty-text rule as above, for a CheckedComboBoxEdit. The check uses the displayed Text,
    ''' not the checked items.
    ''' </summary>
    Private Sub procValidateCmbChkNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.CheckedComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    ''' <summary>
    ''' Same empty-text rule, for a plain ComboBoxEdit.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    ''' <summary>
    ''' Same empty-text rule, for a LookUpEdit. It tests the displayed Text rather than EditValue.
    ''' </summary>
    Private Sub procValidateCmbGridNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.LookUpEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    ''' <summary>
    ''' Same empty-text rule, for a multi-line MemoEdit.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

#End Region

#Region "Work Order Header Validations"

    ''' <summary>
    ''' Each of these Validating handlers casts sender to its editor type and passes e.Cancel to the
    ''' matching empty-check helper, which sets or clears the error on that control.
    ''' </summary>
    Private Sub txtWorkOrderTitle_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtWorkOrderTitle.Validating
        Dim myTextBox As DevExpress.XtraEditors.TextEdit = CType(sender, DevExpress.XtraEditors.TextEdit)
        Call procValidateTxtNoEmptyDX(myTextBox, e.Cancel)
    End Sub
    Private Sub cmbCompanyDepartment_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbCompanyDepartment.Validating
        Dim myCmb As DevExpress.XtraEditors.ComboBoxEdit = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)
        Call procValidateCmbNoEmptyDX(myCmb, e.Cancel)
    End Sub
    Private Sub cmbGeneralDepartment_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbGeneralDepartment.Validating
        Dim myCmb As DevExpress.XtraEditors.ComboBoxEdit = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)
        Call procValidateCmbNoEmptyDX(myCmb, e.Cancel)
    End Sub
    Private Sub cmbIncharged_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbIncharged.Validating
        Dim myCmb As DevExpress.XtraEditors.ComboBoxEdit = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)
        Call procValidateCmbNoEmptyDX(myCmb, e.Cancel)
    End Sub
    Private Sub cmbTechnicalManager_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbTechnicalManager.Validating
        Dim myCmb As DevExpress.XtraEditors.ComboBoxEdit = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)
        Call procValidateCmbNoEmptyDX(myCmb, e.Cancel)
    End Sub
    Private Sub cmbWorkType_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbWorkType.Validating
        Dim myCmb As DevExpress.XtraEditors.ComboBoxEdit = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)
        Call procValidateCmbNoEmptyDX(myCmb, e.Cancel)
    End Sub
    Private Sub memtxtDescription_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles memtxtDescription.Validating
        Dim myTextBox As DevExpress.XtraEditors.MemoEdit = CType(sender, DevExpress.XtraEditors.MemoEdit)
        Call procValidateMemoNoEmptyDX(myTextBox, e.Cancel)
    End Sub
    ''' <summary>
    ''' Marks the begin picker when the begin date is later than the end date. Equal dates pass,
    ''' because the test is a strict greater-than.
    ''' </summary>
    Private Sub dtpDueDateBegin_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dtpDueDateBegin.Validating
        If Me.dtpDueDateBegin.DateTime > Me.dtpDueDateEnd.DateTime Then
            provErrEntry.SetError(Me.dtpDueDateBegin, "Due date begin cannot be later than due date end !")
        Else
            provErrEntry.SetError(Me.dtpDueDateBegin, "")
        End If
    End Sub
    ''' <summary>
    ''' Compares the same two dates as the begin handler and puts the result on the begin picker,
    ''' not on this end picker.
    ''' </summary>
    Private Sub dtpDueDateEnd_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dtpDueDateEnd.Validating
        If Me.dtpDueDateBegin.DateTime > Me.dtpDueDateEnd.DateTime Then
            provErrEntry.SetError(Me.dtpDueDateBegin, "Due date begin cannot be later than due date end !")
        Else
            provErrEntry.SetError(Me.dtpDueDateBegin, "")
        End If
    End Sub
    ''' <summary>
    ''' A contractor is required only when the header's contractor type is "Service". For any other
    ''' type, such as "Ship", the field is not checked and any existing error is left alone.
    ''' </summary>
    Private Sub cmbgridContractorDetails_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbgridContractorDetails.Validating
        If WorkOrderHeaderEdited.ContractorType = "Service" Then
            Dim myCmb As DevExpress.XtraEditors.LookUpEdit = CType(sender, DevExpress.XtraEditors.LookUpEdit)
            Call procValidateCmbGridNoEmptyDX(myCmb, e.Cancel)
        Else
            'nimic
        End If
    End Sub
    ''' <summary>
    ''' The requisition order list is required only while the item's IsRequisitionOrdersEnclosed
    ''' flag is True. That flag is set by chkRequisitionOrdersEnclosed_CheckedChanged.
    ''' </summary>
    Private Sub cmbchkRequisitionOrders_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbchkRequisitionOrders.Validating
        If WorkOrderItemEdited.IsRequisitionOrdersEnclosed = True Then
            Dim myCmb As DevExpress.XtraEditors.CheckedComboBoxEdit = CType(sender, DevExpress.XtraEditors.CheckedComboBoxEdit)
            Call procValidateCmbChkNoEmptyDX(myCmb, e.Cancel)
        Else
            'nimic
        End If
    End Sub
    ''' <summary>
    ''' The technical description is required only while IsTechnicalDataEnclosed is True. That flag
    ''' is set by chkEncloseComponentTechnicalDescription_CheckedChanged.
    ''' </summary>
    Private Sub cmbgridComponentTechnicalDesription_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbgridComponentTechnicalDesription.Validating
        If WorkOrderHeaderEdited.IsTechnicalDataEnclosed = True Then
            Dim myCmb As DevExpress.XtraEditors.LookUpEdit = CType(sender, DevExpress.XtraEditors.LookUpEdit)
            Call procValidateCmbGridNoEmptyDX(myCmb, e.Cancel)
        Else
            'nimic
        End If
    End Sub

#End Region

#Region "Work Order Header Changes"

    ''' <summary>
    ''' Stores the group title as the displayed text, not as an index or key.
    ''' </summary>
    Private Sub cmbWorkOrderGroup_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbWorkOrderGroup.SelectedIndexChanged
        If Not (flagLoadingData) Then
            'fill vessel object group details
            WorkOrderHeaderEdited.WorkOrderGroupTitle = Me.cmbWorkOrderGroup.Text
            Call procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' A company department change resets the dependent fields: it refills the general department
    ''' list for the new company, clears the chosen general department and rebuilds the work order
    ''' number from the two values.
    ''' </summary>
    Private Sub cmbCompanyDepartment_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbCompanyDepartment.SelectedIndexChanged
        If Not (flagLoadingData) Then

            ' The list is refilled before the general department is cleared, so the combo then
            ' offers only the entries for the newly chosen company.
            Call procRefreshCmbGeneralDepartments(cmbCompanyDepartment.Text)
            WorkOrderHeaderEdited.CompanyDepartment = cmbCompanyDepartment.Text
            ' Clearing the general department keeps a value that belonged to the old company from
            ' being kept with the new one. The header's copy is set to match right after.
            cmbGeneralDepartment.Text = ""
            WorkOrderHeaderEdited.GeneralDepartment = cmbGeneralDepartment.Text

            ' The work order number is built from the company and general departments, so it is
            ' rebuilt after any change to either and shown in txtlblWorkOrderNumber.
            WorkOrderHeaderEdited.SetWorkOrderNumber(WorkOrderHeaderEdited.CompanyDepartment, WorkOrderHeaderEdited.GeneralDepartment, True)
            txtlblWorkOrderNumber.Text = WorkOrderHeaderEdited.WorkOrderNumber
            Call procSetUpButtons()

            If Me.cmbCompanyDepartment.Text = "" Then
                provErrEntry.SetError(Me.cmbCompanyDepartment, "Empty field not alowed !")
            Else
                provErrEntry.SetError(Me.cmbCompanyDepartment, "")
            End If

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the work order number from the current company department and this new general
    ''' department, then refills the requisition order list.
    ''' </summary>
    Private Sub cmbGeneralDepartment_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbGeneralDepartment.SelectedIndexChanged
        If Not (flagLoadingData) Then
            WorkOrderHeaderEdited.GeneralDepartment = cmbGeneralDepartment.Text
            WorkOrderHeaderEdited.SetWorkOrderNumber(WorkOrderHeaderEdited.CompanyDepartment, WorkOrderHeaderEdited.GeneralDepartment, True)
            txtlblWorkOrderNumber.Text = WorkOrderHeaderEdited.WorkOrderNumber
            ' The requisition order list is refilled here, after the header has been updated.
            Call procRefreshCmbRequisitionOrders()
            Call procSetUpButtons()
            If Me.cmbGeneralDepartment.Text = "" Then
                provErrEntry.SetError(Me.cmbGeneralDepartment, "Empty field not alowed !")
            Else
                provErrEntry.SetError(Me.cmbGeneralDepartment, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the person in charge as plain text, then sets or clears the empty error on the combo.
    ''' </summary>
    Private Sub cmbIncharged_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbIncharged.SelectedIndexChanged
        If Not (flagLoadingData) Then
            WorkOrderHeaderEdited.Incharged = cmbIncharged.Text
            Call procSetUpButtons()

            If Me.cmbIncharged.Text = "" Then
                provErrEntry.SetError(Me.cmbIncharged, "Empty field not alowed !")
            Else
                provErrEntry.SetError(Me.cmbIncharged, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The technical manager is looked up by the contact name shown in the combo. The header then
    ''' keeps the ItemStamp of the loaded record, so the stored link is the stamp, not the name.
    ''' </summary>
    Private Sub cmbTechnicalManager_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbTechnicalManager.SelectedIndexChanged
        If Not (flagLoadingData) Then

            WorkOrderHeaderEdited.TechnicalManager.LoadByContactPerson(Me.cmbTechnicalManager.Text)
            WorkOrderHeaderEdited.TechnicalManagerItemStamp = WorkOrderHeaderEdited.TechnicalManager.ItemStamp
            Call procSetUpButtons()

            If Me.cmbTechnicalManager.Text = "" Then
                provErrEntry.SetError(Me.cmbTechnicalManager, "Empty field not alowed !")
            Else
                provErrEntry.SetError(Me.cmbTechnicalManager, "")
            End If

        End If
    End Sub
    ''' <summary>
    ''' Switching the contractor type always clears the chosen contractor, both the stamp and the
    ''' lookup value. Other types leave the header unchanged.
    ''' </summary>
    Private Sub cmbContractorType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbContractorType.SelectedIndexChanged
        If Not (flagLoadingData) Then
            Select Case cmbContractorType.Text
                Case "Ship"
                    WorkOrderHeaderEdited.ContractorType = "Ship"
                    WorkOrderHeaderEdited.ContractorItemStamp = ""
                    ' The type is set before EditValue is reset. So when EditValueChanged runs for
                    ' this reset, it already sees the new type when deciding whether the empty
                    ' contractor is an error.
                    Me.cmbgridContractorDetails.EditValue = ""
                    ' For "Ship" the contractor is optional, so any empty error left from
                    ' "Service" is removed.
                    provErrEntry.SetError(Me.cmbgridContractorDetails, "")
                Case "Service"
                    WorkOrderHeaderEdited.ContractorType = "Service"
                    WorkOrderHeaderEdited.ContractorItemStamp = ""
                    Me.cmbgridContractorDetails.EditValue = ""
            End Select
            Call procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Button index 1 of the lookup acts as a clear button. It empties the contractor and, for
    ''' "Service", flags the field as required.
    ''' </summary>
    Private Sub cmbgridContractorDetails_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridContractorDetails.ButtonClick
        If e.Button.Index = 1 Then
            Me.cmbgridContractorDetails.EditValue = ""
            If WorkOrderHeaderEdited.ContractorType = "Service" Then
                ' "Is" compares references, not string contents. It matches here because EditValue
                ' was just set to the "" literal.
                If Me.cmbgridContractorDetails.EditValue Is "" Then
                    provErrEntry.SetError(Me.cmbgridContractorDetails, "Empty field not alowed !")
                Else
                    provErrEntry.SetError(Me.cmbgridContractorDetails, "")
                End If
            Else
                'nimic
            End If
        End If
    End Sub
    ''' <summary>
    ''' An EditValue of Nothing is read as an empty stamp. The clear buttons set it to "".
    ''' </summary>
    Private Sub cmbgridContractorDetails_EditValueChanged(sender As Object, e As System.EventArgs) Handles cmbgridContractorDetails.EditValueChanged
        If Not (flagLoadingData) Then
            WorkOrderHeaderEdited.Contractor.LoadByItemStamp(Convert.ToString(Me.cmbgridContractorDetails.EditValue))
            WorkOrderHeaderEdited.ContractorItemStamp = Convert.ToString(Me.cmbgridContractorDetails.EditValue)
            ' RefreshCards runs after the contractor object and its stamp are both updated, so
            ' whatever it rebuilds reflects the new selection.
            WorkOrderHeaderEdited.RefreshCards()
            Call procSetUpButtons()
            If WorkOrderHeaderEdited.ContractorType = "Service" Then
                If Me.cmbgridContractorDetails.EditValue Is "" Then
                    provErrEntry.SetError(Me.cmbgridContractorDetails, "Empty field not alowed !")
                Else
                    provErrEntry.SetError(Me.cmbgridContractorDetails, "")
                End If
            Else
                'nimic
            End If
        End If
    End Sub
    ''' <summary>
    ''' Button index 1 clears the manufacturer. The EditValueChanged handler below then stores the
    ''' empty stamp.
    ''' </summary>
    Private Sub cmbgridComponentManufacturer_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridComponentManufacturer.ButtonClick
        If e.Button.Index = 1 Then
            Me.cmbgridComponentManufacturer.EditValue = ""
        End If
    End Sub
    ''' <summary>
    ''' Stores the manufacturer's ItemStamp first, then loads the record by that same stamp and
    ''' refreshes the cards.
    ''' </summary>
    Private Sub cmbgridComponentManufacturer_EditValueChanged(sender As Object, e As System.EventArgs) Handles cmbgridComponentManufacturer.EditValueChanged
        If Not (flagLoadingData) Then
            WorkOrderHeaderEdited.ManufacturerItemStamp = Me.cmbgridComponentManufacturer.EditValue.ToString
            WorkOrderHeaderEdited.Manufacturer.LoadByItemStamp(Me.cmbgridComponentManufacturer.EditValue.ToString)
            WorkOrderHeaderEdited.RefreshCards()
            Call procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Unchecking makes the technical description optional again, so its error is cleared in that
    ''' branch. Checking only sets the flag; the empty check happens on the next edit or Validating
    ''' event.
    ''' </summary>
    Private Sub chkEncloseComponentTechnicalDescription_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkEncloseComponentTechnicalDescription.CheckedChanged
        If Not (flagLoadingData) Then
            Select Case Me.chkEncloseComponentTechnicalDescription.Checked
                Case Is = True
                    WorkOrderHeaderEdited.IsTechnicalDataEnclosed = True
                Case Else
                    WorkOrderHeaderEdited.IsTechnicalDataEnclosed = False
                    provErrEntry.SetError(Me.cmbgridComponentTechnicalDesription, "")
            End Select
            Call procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Clearing the technical description also unchecks the enclose box. Through CheckedChanged,
    ''' that turns IsTechnicalDataEnclosed off and clears the description's error.
    ''' </summary>
    Private Sub cmbgridComponentTechnicalDesription_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridComponentTechnicalDesription.ButtonClick
        If e.Button.Index = 1 Then
            ' This can raise EditValueChanged while the enclose flag is still on, which briefly
            ' sets the empty error. Unchecking the box at the end of this handler removes it
            ' again.
            Me.cmbgridComponentTechnicalDesription.EditValue = ""
            WorkOrderHeaderEdited.TechnicalDescriptionComponentItemStamp = ""
            WorkOrderHeaderEdited.RefreshCards()
            Me.chkEncloseComponentTechnicalDescription.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Stores the chosen component's ItemStamp. The empty error is applied only when technical data
    ''' is marked as enclosed.
    ''' </summary>
    Private Sub cmbgridComponentTechnicalDesription_EditValueChanged(sender As Object, e As System.EventArgs) Handles cmbgridComponentTechnicalDesription.EditValueChanged
        If Not (flagLoadingData) Then
            WorkOrderHeaderEdited.TechnicalDescriptionComponentItemStamp = Me.cmbgridComponentTechnicalDesription.EditValue.ToString
            Call procSetUpButtons()
            If WorkOrderHeaderEdited.IsTechnicalDataEnclosed = True Then
                If Me.cmbgridComponentTechnicalDesription.EditValue Is "" Then
                    provErrEntry.SetError(Me.cmbgridComponentTechnicalDesription, "Empty field not alowed !")
                Else
                    provErrEntry.SetError(Me.cmbgridComponentTechnicalDesription, "")
                End If
            Else
                'nimic
            End If
        End If
    End Sub
    ''' <summary>
    ''' Button index 1 clears the location. The EditValueChanged handler below stores the empty
    ''' stamp.
    ''' </summary>
    Private Sub cmbgridLocation_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridLocation.ButtonClick
        If e.Button.Index = 1 Then
            Me.cmbgridLocation.EditValue = ""
        End If
    End Sub
    ''' <summary>
    ''' The location belongs to the work order item, not the header, so it updates
    ''' WorkOrderItemEdited and refreshes that item's cards.
    ''' </summary>
    Private Sub cmbgridLocation_EditValueChanged(sender As Object, e As System.EventArgs) Handles cmbgridLocation.EditValueChanged
        If Not (flagLoadingData) Then
            WorkOrderItemEdited.LocationItemStamp = Me.cmbgridLocation.EditValue.ToString
            WorkOrderItemEdited.Location.LoadByItemStamp(Me.cmbgridLocation.EditValue.ToString)
            WorkOrderItemEdited.RefreshCards()
            Call procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Stores the work type as the displayed text.
    ''' </summary>
    Private Sub cmbWorkType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbWorkType.SelectedIndexChanged
        If Not (flagLoadingData) Then
            WorkOrderHeaderEdited.WorkType = cmbWorkType.Text
            Call procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Turning off "requisition orders enclosed" makes the list optional, so its error is cleared.
    ''' Turning it on only sets the flag.
    ''' </summary>
    Private Sub chkRequisitionOrdersEnclosed_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkRequisitionOrdersEnclosed.CheckedChanged
        If Not (flagLoadingData) Then
            Select Case Me.chkRequisitionOrdersEnclosed.Checked
                Case Is = True
                    WorkOrderItemEdited.IsRequisitionOrdersEnclosed = True
                Case Else
                    WorkOrderItemEdited.IsRequisitionOrdersEnclosed = False
                    provErrEntry.SetError(Me.cmbchkRequisitionOrders, "")
            End Select
            Call procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Cancelling sets the general status to "Canceled"; unchecking returns it to "Project". The
    ''' status label is updated to match.
    ''' </summary>
    Private Sub chkCancelOrder_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkCancelOrder.CheckedChanged
        If Not (flagLoadingData) Then
            If Me.chkCancelOrder.Checked = True Then
                WorkOrderHeaderEdited.StatusGeneral = "Canceled"
                txtlblOrderStatus.Text = "Canceled"
            Else
                WorkOrderHeaderEdited.StatusGeneral = "Project"
                txtlblOrderStatus.Text = "Project"
            End If
            Call procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Completing an order sets the completion status to "Completed" and the general status to
    ''' "Filed". Unchecking sets "Not completed" and "Sent". Both order checkboxes write
    ''' StatusGeneral, so the last one changed decides its value.
    ''' </summary>
    Private Sub chkCompleteOrder_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkCompleteOrder.CheckedChanged
        If Not (flagLoadingData) Then
            If Me.chkCompleteOrder.Checked = True Then
                WorkOrderHeaderEdited.StatusCompletion = "Completed"
                WorkOrderHeaderEdited.StatusGeneral = "Filed"
            Else
                WorkOrderHeaderEdited.StatusCompletion = "Not completed"
                WorkOrderHeaderEdited.StatusGeneral = "Sent"
            End If
            Call procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the item's enclosed requisition orders from the checked entries, but only while
    ''' enclosing is on. When it is off, the stored list is left as it was.
    ''' </summary>
    Private Sub cmbchkRequisitionOrders_EditValueChanged(sender As Object, e As System.EventArgs) Handles cmbchkRequisitionOrders.EditValueChanged
        If Not (flagLoadingData) Then
            If WorkOrderItemEdited.IsRequisitionOrdersEnclosed = True Then

                If Me.cmbchkRequisitionOrders.EditValue Is "" Then
                    provErrEntry.SetError(Me.cmbchkRequisitionOrders, "Empty field not alowed !")
                Else
                    provErrEntry.SetError(Me.cmbchkRequisitionOrders, "")
                End If

                ' The list and the string are cleared first so that each rebuild reflects only the
                ' current check states. Otherwise earlier selections would pile up.
                WorkOrderItemEdited.RequisitionOrdersEnclosedList.Clear()
                WorkOrderItemEdited.RequisitionOrdersEnclosed = ""
                For cont = 0 To Me.cmbchkRequisitionOrders.Properties.Items.Count - 1
                    If Me.cmbchkRequisitionOrders.Properties.Items(cont).CheckState = CheckState.Checked Then
                        WorkOrderItemEdited.RequisitionOrdersEnclosedList.Add(CType(Me.cmbchkRequisitionOrders.Properties.Items(cont).Value, Object).ToString)
                        ' Each checked value is followed by "#", including the last one. For
                        ' example, checked values A and C give the list {A, C} and the string
                        ' "A#C#".
                        WorkOrderItemEdited.RequisitionOrdersEnclosed = WorkOrderItemEdited.RequisitionOrdersEnclosed + CType(Me.cmbchkRequisitionOrders.Properties.Items(cont).Value, Object).ToString + "#"
                    End If
                Next
            Else
                'nimic
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks the description as it is typed, so the empty error appears or clears before the
    ''' control loses focus.
    ''' </summary>
    Private Sub memtxtDescription_EditValueChanged(sender As Object, e As System.EventArgs) Handles memtxtDescription.EditValueChanged
        If Not (flagLoadingData) Then
            If memtxtDescription.Text = "" Then
                provErrEntry.SetError(Me.memtxtDescription, "Empty field not alowed !")
            Else
                provErrEntry.SetError(Me.memtxtDescription, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' While the begin date is later than the end date, both pickers are marked. When the order is
    ''' correct, both are cleared. The next three handlers repeat the same check, so whichever
    ''' picker or event fires leaves the two errors in the same state.
    ''' </summary>
    Private Sub dtpDueDateBegin_EditValueChanged(sender As Object, e As System.EventArgs) Handles dtpDueDateBegin.EditValueChanged
        If Not (flagLoadingData) Then
            If Me.dtpDueDateBegin.DateTime > Me.dtpDueDateEnd.DateTime Then
                provErrEntry.SetError(Me.dtpDueDateBegin, "Due date begin cannot be later than due date end !")
                provErrEntry.SetError(Me.dtpDueDateEnd, "Due date begin cannot be later than due date end !")
            Else
                provErrEntry.SetError(Me.dtpDueDateBegin, "")
                provErrEntry.SetError(Me.dtpDueDateEnd, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same begin/end check, run when the begin picker's DateTime changes.
    ''' </summary>
    Private Sub dtpDueDateBegin_DateTimeChanged(sender As Object, e As System.EventArgs) Handles dtpDueDateBegin.DateTimeChanged
        If Not (flagLoadingData) Then
            If Me.dtpDueDateBegin.DateTime > Me.dtpDueDateEnd.DateTime Then
                provErrEntry.SetError(Me.dtpDueDateBegin, "Due date begin cannot be later than due date end !")
                provErrEntry.SetError(Me.dtpDueDateEnd, "Due date begin cannot be later than due date end !")
            Else
                provErrEntry.SetError(Me.dtpDueDateBegin, "")
                provErrEntry.SetError(Me.dtpDueDateEnd, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same begin/end check, run when the end picker's EditValue changes.
    ''' </summary>
    Private Sub dtpDueDateEnd_EditValueChanged(sender As Object, e As System.EventArgs) Handles dtpDueDateEnd.EditValueChanged
        If Not (flagLoadingData) Then
            If Me.dtpDueDateBegin.DateTime > Me.dtpDueDateEnd.DateTime Then
                provErrEntry.SetError(Me.dtpDueDateBegin, "Due date begin cannot be later than due date end !")
                provErrEntry.SetError(Me.dtpDueDateEnd, "Due date begin cannot be later than due date end !")
            Else
                provErrEntry.SetError(Me.dtpDueDateBegin, "")
                provErrEntry.SetError(Me.dtpDueDateEnd, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same begin/end check, run when the end picker's DateTime changes.
    ''' </summary>
    Private Sub dtpDueDateEnd_DateTimeChanged(sender As Object, e As System.EventArgs) Handles dtpDueDateEnd.DateTimeChanged
        If Not (flagLoadingData) Then
            If Me.dtpDueDateBegin.DateTime > Me.dtpDueDateEnd.DateTime Then
                provErrEntry.SetError(Me.dtpDueDateBegin, "Due date begin cannot be later than due date end !")
                provErrEntry.SetError(Me.dtpDueDateEnd, "Due date begin cannot be later than due date end !")
            Else
                provErrEntry.SetError(Me.dtpDueDateBegin, "")
                provErrEntry.SetError(Me.dtpDueDateEnd, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the rich-text dialog on the remarks section, modal to this form. It is read-only when
    ''' the form was opened in "View" mode and editable otherwise. The notes and reason buttons
    ''' below work the same way with their own section names.
    ''' </summary>
    Private Sub cbtRemarks_Click(sender As Object, e As System.EventArgs) Handles cbtRemarks.Click
        If flagOpenMode <> "View" Then
            Dim popFrm As New dlgRemarksRtf(Me.WorkOrderHeaderEdited, Me.WorkOrderItemEdited, "WorkOrderRemarks", "Edit", Me.Vessel.VesselStatus.DBLanguage)
            popFrm.ShowDialog(Me)
        Else
            Dim popFrm As New dlgRemarksRtf(Me.WorkOrderHeaderEdited, Me.WorkOrderItemEdited, "WorkOrderRemarks", "View", Me.Vessel.VesselStatus.DBLanguage)
            popFrm.ShowDialog(Me)
        End If
    End Sub
    ''' <summary>
    ''' Same dialog, on the "WorkOrderNotes" section.
    ''' </summary>
    Private Sub cbtNotes_Click(sender As Object, e As System.EventArgs) Handles cbtNotes.Click
        If flagOpenMode <> "View" Then
            Dim popFrm As New dlgRemarksRtf(Me.WorkOrderHeaderEdited, Me.WorkOrderItemEdited, "WorkOrderNotes", "Edit", Me.Vessel.VesselStatus.DBLanguage)
            popFrm.ShowDialog(Me)
        Else
            Dim popFrm As New dlgRemarksRtf(Me.WorkOrderHeaderEdited, Me.WorkOrderItemEdited, "WorkOrderNotes", "View", Me.Vessel.VesselStatus.DBLanguage)
            popFrm.ShowDialog(Me)
        End If
    End Sub
    ''' <summary>
    ''' Same dialog, on the "WorkOrderBreakdownReason" section.
    ''' </summary>
    Private Sub cbtReason_Click(sender As Object, e As System.EventArgs) Handles cbtReason.Click
        If flagOpenMode <> "View" Then
            Dim popFrm As New dlgRemarksRtf(Me.WorkOrderHeaderEdited, Me.WorkOrderItemEdited, "WorkOrderBreakdownReason", "Edit", Me.Vessel.VesselStatus.DBLanguage)
            popFrm.ShowDialog(Me)
        Else
            Dim popFrm As New dlgRemarksRtf(Me.WorkOrderHeaderEdited, Me.WorkOrderItemEdited, "WorkOrderBreakdownReason", "View", Me.Vessel.VesselStatus.DBLanguage)
            popFrm.ShowDialog(Me)
        End If
    End Sub
    ''' <summary>
    ''' Only the two known texts change IsUrgent. Any other text, including empty, leaves the flag
    ''' as it was.
    ''' </summary>
    Private Sub cmbPriority_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPriority.SelectedIndexChanged
        If Not (flagLoadingData) Then
            Select Case cmbPriority.Text
                Case "Urgent"
                    WorkOrderHeaderEdited.IsUrgent = True
                Case "Not urgent"
                    WorkOrderHeaderEdited.IsUrgent = False
                Case Else
                    'nimic
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Opens the pictures dialog with the header, the vessel and the form's open mode, so the
    ''' dialog follows the same view or edit mode as this form.
    ''' </summary>
    Private Sub cbtDrawings_Click(sender As Object, e As System.EventArgs) Handles cbtDrawings.Click
        Dim popFrm As New dlgPictiresWORO(Me.WorkOrderHeaderEdited, Me.Vessel, Me.flagOpenMode)
        popFrm.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Follows the selection in the components list into an open components manager for this
    ''' vessel, if there is one. That window is found by its exact caption, for example vessel
    ''' "Alpha" gives "Alpha - components manager".
    ''' </summary>
    Private Sub lstComponentsTree_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstComponentsTree.SelectedIndexChanged
        If Not (flagLoadingData) Then

            For i = 0 To Application.OpenForms.Count - 1
                If Application.OpenForms.Item(i).Text = Vessel.VesselName + " - components manager" Then
                    ' The list's SelectedIndex is used as a position in ComponentsTree, so the
                    ' list must show the components in the same order as that collection.
                    CType(Application.OpenForms.Item(i), IXNOVO.frmComponentsManager).RemoteSelectComponent(WorkOrderHeaderEdited.ComponentsTree.ElementAt(Me.lstComponentsTree.SelectedIndex).Value.ComponentNumber)
                End If
            Next
        End If
    End Sub

#End Region


End Class
