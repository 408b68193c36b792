' Loads the work order being edited (WorkOrderHeaderEdited and WorkOrderItemEdited) into the
' dialog's editors, checks that required fields are filled, and handles the Help and Cancel
' buttons. RefreshWorkOrderData sets flagLoadingData, copies every value into the controls through
' procGetWorkOrderData, then calls SetUpButtons. The loader also moves the selection in an open
' components manager window to the last listed component or part. Each Validating handler records
' its result only as error text on provErrEntry. funValidateControls then triggers those handlers
' one field at a time and reads the text back, stopping at the first field that has an error.
Imports DevExpress.XtraEditors

Partial Public Class dlgWorkOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Data refresh and validation"

    ''' <summary>
    ''' Copies header fields first and item fields second. It normally runs inside
    ''' RefreshWorkOrderData, so flagLoadingData is True while the controls are assigned.
    ''' </summary>
    Private Sub procGetWorkOrderData()

        ' Used as the Case value so that Select Case on a Boolean property reads as a comparison
        ' with True.
        Dim flagTrue As Boolean = True

        '---------------------------------------------------------------------
        '                    ORDER LABOR HEADER
        '---------------------------------------------------------------------

        With WorkOrderHeaderEdited

            txtlblWorkOrderNumber.Text = .WorkOrderNumber
            txtWorkOrderTitle.Text = .WorkOrderTitle

            lstComponentsTree.Items.Clear()

            ' Language picks which title goes next to each component number. Any value other than
            ' Polish or English leaves the list empty, so the selection and sync block below is
            ' skipped.
            Select Case .Language
                Case "Polish"
                    For i As Integer = 0 To .ComponentsTree.Count - 1
                        ' Each entry reads "number - title". Entries are added in ElementAt order,
                        ' so list index i always matches ComponentsTree.ElementAt(i), and the code
                        ' below relies on that.
                        lstComponentsTree.Items.Add(WorkOrderHeaderEdited.ComponentsTree.ElementAt(i).Value.ComponentNumber & " - " & WorkOrderHeaderEdited.ComponentsTree.ElementAt(i).Value.ComponentTitleUni)
                    Next
                Case "English"
                    For i As Integer = 0 To .ComponentsTree.Count - 1
                        lstComponentsTree.Items.Add(WorkOrderHeaderEdited.ComponentsTree.ElementAt(i).Value.ComponentNumber & " - " & WorkOrderHeaderEdited.ComponentsTree.ElementAt(i).Value.ComponentTitleEng)
                    Next
            End Select

            If lstComponentsTree.Items.Count <> 0 Then
                ' Selects the last entry. For example, with three components the index is 2, and
                ' ElementAt(2) gives the component sent to the manager window.
                lstComponentsTree.SelectedIndex = lstComponentsTree.Items.Count - 1
                ' The components manager is found by its caption, which is the vessel name
                ' followed by " - components manager". Other open forms are ignored.
                For i As Integer = 0 To Application.OpenForms.Count - 1
                    ' An exception from the cast or the remote call is swallowed, and the scan
                    ' moves on to the next open form.
                    Try
                        If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                            ' A part is located by its ItemStamp, while a component is located by
                            ' its ComponentNumber.
                            If .IsPart = False Then
                                CType(Application.OpenForms.Item(i), frmComponentsManager).RemoteSelectComponent(WorkOrderHeaderEdited.ComponentsTree.ElementAt(lstComponentsTree.SelectedIndex).Value.ComponentNumber)
                            Else
                                CType(Application.OpenForms.Item(i), frmComponentsManager).RemoteSelectPart(WorkOrderHeaderEdited.ComponentsTree.ElementAt(lstComponentsTree.SelectedIndex).Value.ItemStamp)
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If

            Dim workOrderJobSourceList As New ArrayList
            ' Job sources are stored as one '#'-separated string. For example, "A#B" becomes two
            ' items, and both are checked.
            workOrderJobSourceList = ParseStringToArray(.WorkOrderJobSource, "#")
            ' Clearing first keeps repeated refreshes from duplicating items. It also makes
            ' Items(i) below the item that was just added.
            cmbWorkOrderSource.Properties.Items.Clear()
            For i As Integer = 0 To workOrderJobSourceList.Count - 1
                cmbWorkOrderSource.Properties.Items.Add(workOrderJobSourceList(i).ToString)
                cmbWorkOrderSource.Properties.Items(i).CheckState = CheckState.Checked
            Next

            cmbWorkOrderGroup.Text = .WorkOrderGroupTitle
            cmbCompanyDepartment.Text = .CompanyDepartment
            cmbGeneralDepartment.Text = .GeneralDepartment
            cmbIncharged.Text = .Incharged
            txtlblIssuedBy.Text = .CreatedBySingature
            cmbTechnicalManager.Text = .TechnicalManager.ContactPerson

            cmbContractorType.Text = .ContractorType
            ' The contractor lookup is filled only for Service contractors. For other types the
            ' editor keeps whatever value it already holds.
            If .ContractorType = "Service" Then
                cmbgridContractorDetails.EditValue = .ContractorItemStamp
            End If

            cmbWorkType.Text = .WorkType
            memtxtDescription.Text = .WorkDescription
            cmbgridComponentManufacturer.EditValue = .ManufacturerItemStamp
            chkEncloseComponentTechnicalDescription.Checked = .IsTechnicalDataEnclosed
            ' When no technical data is enclosed, the lookup is set to an empty string so that no
            ' description stays selected.
            If .IsTechnicalDataEnclosed Then
                cmbgridComponentTechnicalDesription.EditValue = .TechnicalDescriptionComponentItemStamp
            Else
                cmbgridComponentTechnicalDesription.EditValue = ""
            End If
            Select Case .IsUrgent
                Case flagTrue
                    cmbPriority.Text = "Urgent"
                Case Else
                    cmbPriority.Text = "Not urgent"
            End Select
            ' The due-date editors show the rescheduled dates, not any original ones.
            dtplblIssueDate.DateTime = .DateIssue

            dtpDueDateBegin.DateTime = .DateDueBeginRescheduled

            dtpDueDateEnd.DateTime = .DateDueEndRescheduled

            '-------------------------
            ' FIELD FOR SIGNATURES : ACCEPTED & MONIT
            '-------------------------

            chkApproveOrder.Checked = .IsApproved
            txtApprovedBySignature.Text = .ApprovedBySignature

            chkMonitOrder.Checked = .IsMonit
            ' The monit date is shown only for a monitored order. Nothing clears the editor
            ' otherwise.
            Select Case .IsMonit
                Case flagTrue
                    dtpMonitDate.EditValue = .DateMonit
                Case Else
                    dtpMonitDate.EditValue = Nothing
            End Select

            txtMonitBySignature.Text = .MonitBySignature

            ' order general status
            ' order description, date issued, dates rescheduled

            Dim rescheduling As String = ""
            ' Shows the begin/end rescheduling counts, with a dash wherever a count is zero. For
            ' example, begin 2 and end 0 give "2/-", and both zero give "-/-".
            If .ReschedulingBegin <> 0 Then
                rescheduling = .ReschedulingBegin.ToString & "/"
            Else
                rescheduling = "-/"
            End If
            If .ReschedulingEnd <> 0 Then
                rescheduling = rescheduling & .ReschedulingEnd.ToString
            Else
                rescheduling = rescheduling & "-"
            End If
            txtlblRescheduling.Text = rescheduling
            txtlblOrderStatus.Text = .StatusGeneral
            progAlreadyCompleted.Text = .PercentCompleted.ToString

            ' Both checkboxes are derived from status text. Cancel follows StatusGeneral and
            ' Complete follows StatusCompletion, each matched by exact string.
            If .StatusGeneral = "Canceled" Then
                chkCancelOrder.Checked = True
            Else
                chkCancelOrder.Checked = False
            End If

            If .StatusCompletion = "Completed" Then
                chkCompleteOrder.Checked = True
            Else
                chkCompleteOrder.Checked = False
            End If

        End With

        '---------------------------------------------------------------------
        '                    ORDER LABOR ITEM
        '---------------------------------------------------------------------

        With WorkOrderItemEdited

            ' Starts from the Location object's stamp. A non-empty LocationItemStamp set two lines
            ' below replaces it.
            cmbgridLocation.EditValue = .Location.ItemStamp

            chkRequisitionOrdersEnclosed.Checked = .IsRequisitionOrdersEnclosed
            If .LocationItemStamp <> "" Then cmbgridLocation.EditValue = .LocationItemStamp


            ' Each stored entry is passed to the checked-combo Items indexer. An entry with no
            ' matching item throws, the exception is swallowed, and that entry stays unchecked.
            If .IsRequisitionOrdersEnclosed Then
                For i As Integer = 0 To .RequisitionOrdersEnclosedList.Count - 1
                    Try
                        cmbchkRequisitionOrders.Properties.Items(.RequisitionOrdersEnclosedList(i)).CheckState = CheckState.Checked
                    Catch ex As Exception
                    End Try
                Next
            End If

        End With

    End Sub

    ''' <summary>
    ''' Public entry point for reloading the dialog. The flag is True only between the start of the
    ''' load and the end of SetUpButtons.
    ''' </summary>
    Public Sub RefreshWorkOrderData()

        flagLoadingData = True

        procGetWorkOrderData()
        SetUpButtons()

        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Returns True when the control HAS an error, despite the variable's name. Empty error text
    ''' returns False with no message. Otherwise the user sees the error text appended to "Improper
    ''' data entry !", and focus returns to the control so it can be corrected.
    ''' </summary>
    Public Function funIsInvalidField(ValidatedControl As Control) As Boolean

        Dim validating_ok As Boolean

        If provErrEntry.GetError(ValidatedControl).Length = 0 Then

            validating_ok = False

        Else

            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            validating_ok = True

        End If

        Return validating_ok

    End Function

    ''' <summary>
    ''' cancel_event is passed ByVal and acts as a local copy. It only chooses the branch below, so
    ''' the outcome is recorded solely as provErrEntry error text. Setting the text to empty clears
    ''' a previous error.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)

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
    ''' Same empty-text rule as the text box helper, applied to a checked combo. A combo with
    ''' nothing checked has empty Text.
    ''' </summary>
    Private Sub procValidateCmbChkNoEmptyDX(ByVal myCmb As CheckedComboBoxEdit, ByVal cancel_event As Boolean)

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
    ''' Same empty-text rule, applied to a plain combo box.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As ComboBoxEdit, ByVal cancel_event As Boolean)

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
    ''' Same empty-text rule, applied to a lookup editor. The rule reads the displayed Text, not
    ''' EditValue.
    ''' </summary>
    Private Sub procValidateCmbGridNoEmptyDX(ByVal myCmb As LookUpEdit, ByVal cancel_event As Boolean)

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
    ''' Same empty-text rule, applied to a memo editor.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As MemoEdit, ByVal cancel_event As Boolean)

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
    ''' e.Cancel is passed in as the starting flag. The helper decides by the field's text and
    ''' writes only to provErrEntry.
    ''' </summary>
    Private Sub txtWorkOrderTitle_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtWorkOrderTitle.Validating
        procValidateTxtNoEmptyDX(txtWorkOrderTitle, e.Cancel)
    End Sub

    Private Sub cmbCompanyDepartment_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbCompanyDepartment.Validating
        procValidateCmbNoEmptyDX(cmbCompanyDepartment, e.Cancel)
    End Sub

    Private Sub cmbGeneralDepartment_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbGeneralDepartment.Validating
        procValidateCmbNoEmptyDX(cmbGeneralDepartment, e.Cancel)
    End Sub

    Private Sub cmbIncharged_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbIncharged.Validating
        procValidateCmbNoEmptyDX(cmbIncharged, e.Cancel)
    End Sub

    Private Sub cmbTechnicalManager_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbTechnicalManager.Validating
        procValidateCmbNoEmptyDX(cmbTechnicalManager, e.Cancel)
    End Sub

    Private Sub cmbWorkType_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbWorkType.Validating
        ' Takes the control from sender. This handler is attached only to cmbWorkType, so it is
        ' the same combo.
        Dim myCmb As ComboBoxEdit = CType(sender, ComboBoxEdit)
        procValidateCmbNoEmptyDX(myCmb, e.Cancel)
    End Sub

    Private Sub memtxtDescription_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles memtxtDescription.Validating
        procValidateMemoNoEmptyDX(memtxtDescription, e.Cancel)
    End Sub

    ''' <summary>
    ''' Equal dates pass. For example, a begin on the 10th and an end on the 5th set the error,
    ''' while both on the 10th clear it.
    ''' </summary>
    Private Sub dtpDueDateBegin_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dtpDueDateBegin.Validating
        If dtpDueDateBegin.DateTime > dtpDueDateEnd.DateTime Then
            provErrEntry.SetError(dtpDueDateBegin, "Due date begin cannot be later than due date end !")
        Else
            provErrEntry.SetError(dtpDueDateBegin, "")
        End If
    End Sub

    ''' <summary>
    ''' Repeats the begin-versus-end comparison and attaches the message to the begin editor.
    ''' Editing either date therefore updates that one error.
    ''' </summary>
    Private Sub dtpDueDateEnd_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dtpDueDateEnd.Validating
        If dtpDueDateBegin.DateTime > dtpDueDateEnd.DateTime Then
            provErrEntry.SetError(dtpDueDateBegin, "Due date begin cannot be later than due date end !")
        Else
            provErrEntry.SetError(dtpDueDateBegin, "")
        End If
    End Sub

    ''' <summary>
    ''' The contractor must be chosen only for Service contractors. For other types any existing
    ''' error text is left as it is.
    ''' </summary>
    Private Sub cmbgridContractorDetails_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbgridContractorDetails.Validating
        If WorkOrderHeaderEdited.ContractorType = "Service" Then
            procValidateCmbGridNoEmptyDX(cmbgridContractorDetails, e.Cancel)
        End If
    End Sub

    ''' <summary>
    ''' Requisition orders are required only when the item says they are enclosed.
    ''' </summary>
    Private Sub cmbchkRequisitionOrders_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbchkRequisitionOrders.Validating
        If WorkOrderItemEdited.IsRequisitionOrdersEnclosed = True Then
            procValidateCmbChkNoEmptyDX(cmbchkRequisitionOrders, e.Cancel)
        End If
    End Sub

    ''' <summary>
    ''' A technical description is required only when the header says technical data is enclosed.
    ''' </summary>
    Private Sub cmbgridComponentTechnicalDesription_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbgridComponentTechnicalDesription.Validating
        If WorkOrderHeaderEdited.IsTechnicalDataEnclosed = True Then
            procValidateCmbGridNoEmptyDX(cmbgridComponentTechnicalDesription, e.Cancel)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if every checked field is free of error text. Fields are checked in screen
    ''' order, and the first failure shows its message and returns False.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        ' Focusing the field and then btnHelp makes focus leave the field, which raises its
        ' Validating handler. That handler refreshes provErrEntry before funIsInvalidField reads
        ' it, and each pair below uses the same order.
        txtWorkOrderTitle.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtWorkOrderTitle) Then Return False

        cmbCompanyDepartment.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbCompanyDepartment) Then Return False

        cmbGeneralDepartment.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbGeneralDepartment) Then Return False

        cmbIncharged.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbIncharged) Then Return False

        cmbTechnicalManager.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbTechnicalManager) Then Return False

        cmbWorkType.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbWorkType) Then Return False

        memtxtDescription.Focus()
        btnHelp.Focus()
        If funIsInvalidField(memtxtDescription) Then Return False

        ' The due-date pair goes through the same focus-then-read sequence. Their Validating
        ' handlers put the begin-after-end message on dtpDueDateBegin.
        dtpDueDateBegin.Focus()
        btnHelp.Focus()
        If funIsInvalidField(dtpDueDateBegin) Then Return False

        dtpDueDateEnd.Focus()
        btnHelp.Focus()
        If funIsInvalidField(dtpDueDateEnd) Then Return False

        ' The optional fields are checked under the same conditions their Validating handlers use.
        ' Skipped fields cannot block the result.
        If WorkOrderHeaderEdited.ContractorType = "Service" Then
            cmbgridContractorDetails.Focus()
            btnHelp.Focus()
            If funIsInvalidField(cmbgridContractorDetails) Then Return False
        End If


        If WorkOrderItemEdited.IsRequisitionOrdersEnclosed Then
            cmbchkRequisitionOrders.Focus()
            btnHelp.Focus()
            If funIsInvalidField(cmbchkRequisitionOrders) Then Return False
        End If

        If WorkOrderHeaderEdited.IsTechnicalDataEnclosed Then
            cmbgridComponentTechnicalDesription.Focus()
            btnHelp.Focus()
            If funIsInvalidField(cmbgridComponentTechnicalDesription) Then Return False
        End If

        Return True

    End Function

#End Region

#Region "Buttons"

    ''' <summary>
    ''' HelpFilesViewer chooses between the built-in frmHelp window and the system's default
    ''' browser. Any other value does nothing. In both cases HelpLanguage picks the English page or
    ''' the Polish page ending in POL.
    ''' </summary>
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        Dim frmActiveHelp As frmHelp

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            Case "Help viewer"

                ' A False result from ManageFrame means no window is opened, and the user sees the
                ' "Can't open more windows" message instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                    frmActiveHelp = New frmHelp

                    ' The online address is built from HelpDirectoryOnLine and passed to the
                    ' viewer, which is also given the local directory.
                    frmActiveHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmActiveHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when
                            ' TestInternetConnection returns False.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                frmActiveHelp.HelpFilesLocation = "Local server"
                            Else
                                frmActiveHelp.HelpFilesLocation = "On-line"
                            End If

                            ' With a language other than English or Polish, HelpFile is never set
                            ' before the window is shown.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmActiveHelp.HelpFile = "11100_WorkOrdersNewEditDelete.html"
                                Case "Polish"
                                    frmActiveHelp.HelpFile = "11100_WorkOrdersNewEditDeletePOL.html"
                            End Select

                        Case "Local server"

                            frmActiveHelp.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmActiveHelp.HelpFile = "11100_WorkOrdersNewEditDelete.html"
                                Case "Polish"
                                    frmActiveHelp.HelpFile = "11100_WorkOrdersNewEditDeletePOL.html"
                            End Select
                    End Select

                    frmActiveHelp.Show()

                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ' The browser path runs no connection test. Process.Start opens the page with the
            ' default handler for that address or file.
            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/11100_WorkOrdersNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/11100_WorkOrdersNewEditDeletePOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' HelpDirectoryLocal is joined to the file name with no separator,
                                ' so it must already end in one.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "11100_WorkOrdersNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "11100_WorkOrdersNewEditDeletePOL.html")
                        End Select

                End Select

        End Select
    End Sub

    ''' <summary>
    ''' flagOpenFrom names the window that opened this dialog. That window's grid selection is
    ''' pointed at this work order's ItemStamp and then refreshed in "Edit" mode before the dialog
    ''' closes.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As System.Object, e As System.EventArgs) Handles cbtCancel.Click

        Select Case flagOpenFrom

            Case "ComponentsManager"
                ' The selected key is stored under the frame key "COMP" plus the vessel's
                ' ItemStamp, in that frame's gridWorkOrders entry.
                frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = WorkOrderHeaderEdited.ItemStamp

                ' Looks for the manager by caption and refreshes only the first match. Errors from
                ' the cast or the refresh are swallowed.
                For i As Integer = 0 To Application.OpenForms.Count - 1
                    Try
                        If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                            CType(Application.OpenForms.Item(i), frmComponentsManager).RefreshDataWorkOrders(frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey, "Edit")
                            Exit For
                        End If
                    Catch ex As Exception
                    End Try
                Next

            Case "WorkOrdersManager"
                frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = WorkOrderHeaderEdited.ItemStamp
                ' The cast requires that this dialog was shown with a frmWorkOrdersManager as its
                ' Owner.
                CType(Owner, frmWorkOrdersManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey, "Edit")

            ' These callers get no refresh. The dialog simply closes.
            Case "JobNewEdit"

            Case "WorkOrdersLog"

            Case "Event control"

        End Select


        ' Closes the dialog in every case, whether or not a caller was refreshed.
        Me.Close()

    End Sub

#End Region

End Class
