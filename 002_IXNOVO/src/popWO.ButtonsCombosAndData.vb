' Loads a work order into the popup form's controls and then locks or unlocks those controls to
' suit how the form was opened. RefreshWorkOrderData is the entry point: it sets flagLoadingData,
' copies fields from WorkOrderHeaderEdited and WorkOrderItemEdited into the controls through
' procGetWorkOrderData, and then applies editability through procSetUpButtons according to
' flagOpenMode. The procRefreshCmb routines fill combo item lists or set lookup data sources from
' the vessel's databases. They are separate from the data load, but the values assigned later must
' match what they loaded. A requisition order key that is not in the checked list is silently left
' unchecked.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Partial Public Class popWO
    Inherits Form

    ''' <summary>
    ''' Sets editability in two passes. First, every control is unlocked. Then the branch for
    ''' flagOpenMode ("New", "Edit" or "View") locks what that mode forbids. For any other mode, the
    ''' unlocked defaults stay, except the Enabled state of the cancel and complete checkboxes,
    ''' which only the branches set.
    ''' </summary>
    Private Sub procSetUpButtons()
        Dim currentStatus As String
        Dim currentStatusCompletion As String


        'setting button to default state
        Me.Text = "Work order: " & WorkOrderHeaderEdited.WorkOrderNumber & " - [" & flagOpenMode & "]"
        ' Everything is reset to editable first, so that a control locked by an earlier call, such
        ' as a previous "View" pass, is unlocked before the mode branch decides again.
        Me.txtWorkOrderTitle.Properties.ReadOnly = False
        Me.cmbWorkOrderGroup.Properties.ReadOnly = False
        Me.cmbCompanyDepartment.Properties.ReadOnly = False
        Me.cmbGeneralDepartment.Properties.ReadOnly = False
        Me.cmbIncharged.Properties.ReadOnly = False
        Me.cmbTechnicalManager.Properties.ReadOnly = False
        Me.cmbContractorType.Properties.ReadOnly = False
        Me.cmbgridContractorDetails.Properties.ReadOnly = False
        ' Index 1 is the editor's second button. It is enabled or disabled together with ReadOnly
        ' in every branch, so the lookup cannot be used through its button while the field itself
        ' is locked.
        CType(Me.cmbgridContractorDetails.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
        Me.cmbWorkType.Properties.ReadOnly = False
        Me.cmbgridLocation.Properties.ReadOnly = False
        CType(Me.cmbgridLocation.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
        Me.chkRequisitionOrdersEnclosed.Properties.ReadOnly = False
        Me.memtxtDescription.Properties.ReadOnly = False
        Me.cbtReason.Enabled = True
        Me.cmbchkRequisitionOrders.Properties.ReadOnly = False
        Me.cmbgridComponentManufacturer.Properties.ReadOnly = False
        CType(Me.cmbgridComponentManufacturer.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
        Me.chkEncloseComponentTechnicalDescription.Properties.ReadOnly = False
        Me.cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
        CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
        Me.cmbPriority.Properties.ReadOnly = False
        Me.dtpDueDateBegin.Properties.ReadOnly = False
        Me.dtpDueDateEnd.Properties.ReadOnly = False
        Me.chkCancelOrder.Properties.ReadOnly = False
        Me.chkCompleteOrder.Properties.ReadOnly = False
        Me.cbtRemarks.Enabled = True
        Me.cbtNotes.Enabled = True
        Me.cbtDrawings.Enabled = True

        ' The branches repeat most of the defaults. What differs between them is which fields are
        ' locked and how the order checkboxes and the Drawings button are set.
        Select Case flagOpenMode
            Case "New"
                'header
                Me.txtWorkOrderTitle.Properties.ReadOnly = False
                Me.cmbWorkOrderGroup.Properties.ReadOnly = False
                Me.cmbCompanyDepartment.Properties.ReadOnly = False
                Me.cmbGeneralDepartment.Properties.ReadOnly = False
                Me.cmbIncharged.Properties.ReadOnly = False
                Me.cmbTechnicalManager.Properties.ReadOnly = False
                Me.cmbContractorType.Properties.ReadOnly = False
                Me.cmbgridContractorDetails.Properties.ReadOnly = False
                CType(Me.cmbgridContractorDetails.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
                Me.cmbWorkType.Properties.ReadOnly = False
                Me.cmbgridLocation.Properties.ReadOnly = False
                CType(Me.cmbgridLocation.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
                Me.chkRequisitionOrdersEnclosed.Properties.ReadOnly = False
                Me.cmbchkRequisitionOrders.Properties.ReadOnly = False
                'items
                Me.memtxtDescription.Properties.ReadOnly = False
                Me.cbtReason.Enabled = True
                Me.cmbgridComponentManufacturer.Properties.ReadOnly = False
                CType(Me.cmbgridComponentManufacturer.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
                Me.chkEncloseComponentTechnicalDescription.Properties.ReadOnly = False
                Me.cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
                CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
                Me.cmbPriority.Properties.ReadOnly = False
                Me.dtpDueDateBegin.Properties.ReadOnly = False
                Me.dtpDueDateEnd.Properties.ReadOnly = False
                'order
                Me.chkCancelOrder.Enabled = False
                Me.chkCompleteOrder.Enabled = False
                Me.cbtRemarks.Enabled = True
                Me.cbtNotes.Enabled = True
                Me.cbtDrawings.Enabled = True
            Case "Edit"
                'header
                Me.txtWorkOrderTitle.Properties.ReadOnly = False
                Me.cmbWorkOrderGroup.Properties.ReadOnly = False
                ' In Edit mode, company department, general department, work type and the due
                ' dates become read-only. The rest of the header stays editable.
                Me.cmbCompanyDepartment.Properties.ReadOnly = True
                Me.cmbGeneralDepartment.Properties.ReadOnly = True
                Me.cmbIncharged.Properties.ReadOnly = False
                Me.cmbTechnicalManager.Properties.ReadOnly = False
                Me.cmbContractorType.Properties.ReadOnly = False
                Me.cmbgridContractorDetails.Properties.ReadOnly = False
                CType(Me.cmbgridContractorDetails.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
                Me.cmbWorkType.Properties.ReadOnly = True
                Me.cmbgridLocation.Properties.ReadOnly = False
                CType(Me.cmbgridLocation.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
                Me.chkRequisitionOrdersEnclosed.Properties.ReadOnly = False
                ' The Edit branch sets the requisition checkbox from the item again, and enables
                ' the checked list only when orders are enclosed. This is done through Enabled,
                ' while the list's ReadOnly stays False from the defaults.
                If WorkOrderItemEdited.IsRequisitionOrdersEnclosed = True Then
                    Me.chkRequisitionOrdersEnclosed.Checked = True
                    Me.cmbchkRequisitionOrders.Enabled = True
                Else
                    Me.chkRequisitionOrdersEnclosed.Checked = False
                    Me.cmbchkRequisitionOrders.Enabled = False
                End If
                'items
                Me.memtxtDescription.Properties.ReadOnly = False
                Me.cbtReason.Enabled = True
                Me.cmbgridComponentManufacturer.Properties.ReadOnly = False
                CType(Me.cmbgridComponentManufacturer.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
                Me.chkEncloseComponentTechnicalDescription.Properties.ReadOnly = False
                ' The technical description lookup and its button are usable only when the header
                ' says technical data is enclosed. Otherwise both are locked and the checkbox is
                ' cleared.
                If WorkOrderHeaderEdited.IsTechnicalDataEnclosed = True Then
                    Me.chkEncloseComponentTechnicalDescription.Checked = True
                    Me.cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
                    CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = True
                Else
                    Me.chkEncloseComponentTechnicalDescription.Checked = False
                    Me.cmbgridComponentTechnicalDesription.Properties.ReadOnly = True
                    CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = False
                End If

                Me.cmbPriority.Properties.ReadOnly = False
                Me.dtpDueDateBegin.Properties.ReadOnly = True
                Me.dtpDueDateEnd.Properties.ReadOnly = True
                'order
                Me.chkCancelOrder.Enabled = True
                ' Completing is allowed only at exactly 100 percent. For example, PercentCompleted
                ' = 99 leaves the checkbox disabled, while cancelling is always enabled in Edit.
                If WorkOrderHeaderEdited.PercentCompleted = 100 Then
                    Me.chkCompleteOrder.Enabled = True
                Else
                    Me.chkCompleteOrder.Enabled = False
                End If
                Me.cbtRemarks.Enabled = True
                Me.cbtNotes.Enabled = True
                Me.cbtDrawings.Enabled = True
                ' Drawings stays enabled for "Project" and is disabled for "Sent", "Filed" and
                ' "Canceled". Any other status keeps the True set just above.
                Select Case WorkOrderHeaderEdited.StatusGeneral
                    Case "Project"
                        Me.cbtDrawings.Enabled = True
                    Case "Sent"
                        Me.cbtDrawings.Enabled = False
                    Case "Filed"
                        Me.cbtDrawings.Enabled = False
                    Case "Canceled"
                        Me.cbtDrawings.Enabled = False
                End Select
            ' View mode makes every data field read-only and disables all lookup buttons and the
            ' order checkboxes. The Reason, Remarks, Notes and Drawings buttons still stay
            ' enabled.
            Case "View"
                'header
                Me.txtWorkOrderTitle.Properties.ReadOnly = True
                Me.cmbWorkOrderGroup.Properties.ReadOnly = True
                Me.cmbCompanyDepartment.Properties.ReadOnly = True
                Me.cmbGeneralDepartment.Properties.ReadOnly = True
                Me.cmbIncharged.Properties.ReadOnly = True
                Me.cmbTechnicalManager.Properties.ReadOnly = True
                Me.cmbContractorType.Properties.ReadOnly = True
                Me.cmbgridContractorDetails.Properties.ReadOnly = True
                CType(Me.cmbgridContractorDetails.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = False
                Me.cmbWorkType.Properties.ReadOnly = True
                Me.cmbgridLocation.Properties.ReadOnly = True
                CType(Me.cmbgridLocation.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = False
                Me.chkRequisitionOrdersEnclosed.Properties.ReadOnly = True
                Me.cmbchkRequisitionOrders.Properties.ReadOnly = True
                'items
                Me.memtxtDescription.Properties.ReadOnly = True
                Me.cbtReason.Enabled = True
                Me.cmbgridComponentManufacturer.Properties.ReadOnly = True
                CType(Me.cmbgridComponentManufacturer.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = False
                Me.chkEncloseComponentTechnicalDescription.Properties.ReadOnly = True
                Me.cmbgridComponentTechnicalDesription.Properties.ReadOnly = True
                CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemButtonEdit).Buttons.Item(1).Enabled = False
                Me.cmbPriority.Properties.ReadOnly = True
                Me.dtpDueDateBegin.Properties.ReadOnly = True
                Me.dtpDueDateEnd.Properties.ReadOnly = True
                'order
                Me.chkCancelOrder.Enabled = False
                Me.chkCompleteOrder.Enabled = False
                Me.cbtRemarks.Enabled = True
                Me.cbtNotes.Enabled = True
                Me.cbtDrawings.Enabled = True
        End Select

    End Sub
    ''' <summary>
    ''' Procedure refreshing list of general department from joined list for selection of chosen department
    ''' </summary>
    Private Sub procRefreshCmbGeneralDepartments(ByVal CompanyDepartment As String)
        ' The list is filtered by the company department passed in. Items are cleared first so
        ' that repeated calls replace the entries rather than append to them.
        Dim generaldepartments As New clsMAGeneralDepartmentList(CompanyDepartment, Vessel.VesselsConnectionString)
        Me.cmbGeneralDepartment.Properties.Items.Clear()
        For i = 0 To generaldepartments.Count - 1
            Me.cmbGeneralDepartment.Properties.Items.Add(generaldepartments(i).GeneralDepartmentTitle)
        Next
    End Sub
    ''' <summary>
    ''' Procedure refreshing all work order groups
    ''' </summary>
    Private Sub procRefreshCmbGroups()
        Dim groups As New clsWOWorkOrderGroupList(Vessel.DatabaseConnectionString)
        Me.cmbWorkOrderGroup.Properties.Items.Clear()
        ' A blank entry is put first, so a work order with no group title still matches an item
        ' when procGetWorkOrderData assigns the combo text.
        Me.cmbWorkOrderGroup.Properties.Items.Add("")
        For i = 0 To groups.Count - 1
            Me.cmbWorkOrderGroup.Properties.Items.Add(groups(i).GroupTitle)
        Next

    End Sub
    ''' <summary>
    ''' Procedure refreshing combo list of incharged persons
    ''' </summary>
    Private Sub procRefreshCmbIncharged()
        Dim incharged As New clsPositionList(Vessel.VesselsConnectionString)
        Me.cmbIncharged.Properties.Items.Clear()
        For i = 0 To incharged.Count - 1
            ' The combo shows the PositionPolish title of each position. procGetWorkOrderData
            ' later sets the combo by text from the header's Incharged value.
            Me.cmbIncharged.Properties.Items.Add(incharged(i).PositionPolish)
        Next

    End Sub
    ''' <summary>
    ''' Procedure refreshing combo list of technical managers(offices)
    ''' </summary>
    Private Sub procRefreshCmbTechnicalManager()
        ' The address list is filtered by the category string "TechnicalManager". Only
        ' ContactPerson is shown, and procGetWorkOrderData matches it by text against the header's
        ' TechnicalManager.ContactPerson.
        Dim technicalmanagers As New clsMAAddressList("TechnicalManager", Vessel.DatabaseConnectionString)
        Me.cmbTechnicalManager.Properties.Items.Clear()
        For i = 0 To technicalmanagers.Count - 1
            Me.cmbTechnicalManager.Properties.Items.Add(technicalmanagers(i).ContactPerson)
        Next
    End Sub
    ''' <summary>
    ''' Procedure refreshing combo list of locations on Vessel
    ''' </summary>
    Private Sub procRefreshCmbLocations()
        Dim locations As New clsMALocationList(Vessel.DatabaseConnectionString)
        ' The lookup gets the whole location list as its data source, not text items.
        ' procGetWorkOrderData assigns item stamps as EditValue, which the lookup resolves against
        ' this source.
        CType(Me.cmbgridLocation.Properties, RepositoryItemLookUpEditBase).DataSource = locations
        Me.cmbgridLocation.Refresh()
    End Sub
    ''' <summary>
    ''' Procedure refreshing list of requisition orders to chosen list box
    ''' </summary>
    Private Sub procRefreshCmbRequisitionOrders()
        ' The empty SortedList made here is replaced by the list returned on the next statement.
        ' Only the returned one is used.
        Dim RequisitionOrders As New SortedList(Of String, String)
        Dim RequisitionOrdersHeaders As New clsRORequisitionOrderHeaderList
        ' The orders are looked up for the header's general department, using both the vessel
        ' database and the vessels connection.
        RequisitionOrders = RequisitionOrdersHeaders.GetForRequisitionOrderOrders(WorkOrderHeaderEdited.GeneralDepartment, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        ' A SortedList enumerates in ascending key order, so reversing it puts the highest key
        ' first. For example, keys "A1","B2" become "B2","A1" in the checked list.
        Dim ReversedRequisitionOrders = RequisitionOrders.Reverse().ToList()

        For i = 0 To ReversedRequisitionOrders.Count - 1
            ' The key is stored as the item value and "key - value" as its display text. The
            ' check-setting code in procGetWorkOrderData looks items up by this key.
            Me.cmbchkRequisitionOrders.Properties.Items.Add(ReversedRequisitionOrders(i).Key, ReversedRequisitionOrders(i).Key & " - " & ReversedRequisitionOrders(i).Value)
        Next
    End Sub
    ''' <summary>
    ''' Procedure refreshing combo list of  contractor details. List is gridded by Item stamp and Title
    ''' </summary>
    Private Sub procRefreshCmbContractorDetails()
        ' The same address list class is used with category "Vendor"; the header's
        ' ContractorItemStamp is later set as this lookup's EditValue.
        Dim ContractorDetails As New clsMAAddressList("Vendor", Vessel.DatabaseConnectionString)
        CType(Me.cmbgridContractorDetails.Properties, RepositoryItemLookUpEditBase).DataSource = ContractorDetails
        Me.cmbgridContractorDetails.Refresh()

    End Sub
    ''' <summary>
    ''' Procedure refreshing combo list of Component manufacturers. List is gridded by Item stamp and Title
    ''' </summary>
    Private Sub procRefreshCmbComponentManufacturer()
        ' Category "Manufacturer" supplies the manufacturer lookup. The value set into it is
        ' ManufacturerItemStamp from the header.
        Dim ComponentManufacturer As New clsMAAddressList("Manufacturer", Vessel.DatabaseConnectionString)
        CType(Me.cmbgridComponentManufacturer.Properties, RepositoryItemLookUpEditBase).DataSource = ComponentManufacturer
        Me.cmbgridComponentManufacturer.Refresh()

    End Sub
    ''' <summary>
    ''' Procedure refreshing combo list of technical descriptions (Component number and Title). List is gridded by Item stamp and Title
    ''' </summary>
    Private Sub procRefreshCmbComponentTechnicalDescription()
        ' The component list is built from the header's ComponentNumber and the vessel's
        ' DBLanguage. The stamp set as EditValue later must belong to this list to be shown.
        Dim ComponentTechnicalDescription As New clsMAComponentList(WorkOrderHeaderEdited.ComponentNumber, True, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemLookUpEditBase).DataSource = ComponentTechnicalDescription
        Me.cmbgridComponentTechnicalDesription.Refresh()

    End Sub
    ''' <summary>
    ''' Procedure getting work order data from created work order header and items in repository
    ''' </summary>
    Private Sub procGetWorkOrderData()
        'work order basic data
        Dim WORequested As Boolean = True
        Dim WOAccepted As Boolean = False
        Dim ModifiedDate As DateTime
        Dim shortRescheduling As String

        ' The header fills the title, components tree, source, department, people, contractor,
        ' description, technical data, priority, dates and status controls. The item block after
        ' it fills location and requisition orders.
        With WorkOrderHeaderEdited
            txtlblWorkOrderNumber.Text = .WorkOrderNumber
            txtWorkOrderTitle.Text = .WorkOrderTitle
            'components tree
            lstComponentsTree.Items.Clear()
            ' The header's Language picks the Polish title (ComponentTitleUni) or the English
            ' title (ComponentTitleEng). Any other value leaves the tree list empty, which also
            ' skips the selection block below.
            Select Case .Language
                Case "Polish"
                    For i = 0 To .ComponentsTree.Count - 1
                        lstComponentsTree.Items.Add(.ComponentsTree.ElementAt(i).Value.ComponentNumber & " - " & .ComponentsTree.ElementAt(i).Value.ComponentTitleUni)
                    Next
                Case "English"
                    For i = 0 To .ComponentsTree.Count - 1
                        lstComponentsTree.Items.Add(.ComponentsTree.ElementAt(i).Value.ComponentNumber & " - " & .ComponentsTree.ElementAt(i).Value.ComponentTitleEng)
                    Next
            End Select
            ' The last entry is selected, and each open form captioned "<vessel name> - components
            ' manager" is asked to select the same component. ElementAt(SelectedIndex) finds that
            ' component because the list entries were added in the same order as ComponentsTree
            ' enumerates.
            If lstComponentsTree.Items.Count <> 0 Then
                lstComponentsTree.SelectedIndex = lstComponentsTree.Items.Count - 1
                For i = 0 To Application.OpenForms.Count - 1
                    If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                        Dim CmpMan As frmComponentsManager
                        CmpMan = Application.OpenForms(i)
                        CmpMan.RemoteSelectComponent(.ComponentsTree.ElementAt(lstComponentsTree.SelectedIndex).Value.ComponentNumber)
                    End If
                Next
            End If
            Dim jobsource As New ArrayList
            ' The job source string is split on "#", and every part becomes a checked entry. For
            ' example, "A#B" gives two checked items, "A" and "B".
            jobsource = ParseStringToArray(.WorkOrderJobSource, "#")
            Me.cmbWorkOrderSource.Properties.Items.Clear()
            For i = 0 To jobsource.Count - 1
                Me.cmbWorkOrderSource.Properties.Items.Add(jobsource(i).ToString)
                ' Items(i) is the entry just added because the source list is cleared before
                ' the loop.
                Me.cmbWorkOrderSource.Properties.Items(i).CheckState = CheckState.Checked
            Next
            ' These combos are set through Text, so the stored value is only shown as a selected
            ' item when it equals an item loaded by the refresh routines.
            Me.cmbWorkOrderGroup.Text = .WorkOrderGroupTitle
            Me.cmbCompanyDepartment.Text = .CompanyDepartment
            Me.cmbGeneralDepartment.Text = .GeneralDepartment
            Me.cmbIncharged.Text = .Incharged
            Me.txtlblIssuedBy.Text = .CreatedBySingature
            Me.cmbTechnicalManager.Text = .TechnicalManager.ContactPerson
            Me.cmbContractorType.Text = .ContractorType
            ' The contractor lookup is set only for contractor type "Service". For other types it
            ' keeps whatever EditValue it already had.
            If .ContractorType = "Service" Then
                Me.cmbgridContractorDetails.EditValue = .ContractorItemStamp
            End If
            Me.cmbWorkType.Text = .WorkType

            Me.memtxtDescription.Text = .WorkDescription

            Me.cmbgridComponentManufacturer.EditValue = .ManufacturerItemStamp
            Me.chkEncloseComponentTechnicalDescription.Checked = .IsTechnicalDataEnclosed
            ' When no technical data is enclosed, the lookup is cleared with an empty EditValue
            ' instead of keeping a previous stamp.
            If .IsTechnicalDataEnclosed = True Then
                Me.cmbgridComponentTechnicalDesription.EditValue = .TechnicalDescriptionComponentItemStamp
            Else
                Me.cmbgridComponentTechnicalDesription.EditValue = ""
            End If

            ' The Boolean urgency flag is mapped to the two priority texts "Urgent" and "Not
            ' urgent".
            Select Case .IsUrgent
                Case True
                    Me.cmbPriority.Text = "Urgent"
                Case False
                    Me.cmbPriority.Text = "Not urgent"
            End Select
            Me.dtplblIssueDate.DateTime = .DateIssue
            ' The due date pickers show the rescheduled dates, not original due dates.
            Me.dtpDueDateBegin.DateTime = .DateDueBeginRescheduled
            Me.dtpDueDateEnd.DateTime = .DateDueEndRescheduled
            ' The label reads "begin/end", with "-" for a zero count. For example,
            ' ReschedulingBegin = 2 and ReschedulingEnd = 0 give "2/-", and both zero give "-/-".
            shortRescheduling = ""
            If .ReschedulingBegin <> 0 Then
                shortRescheduling = .ReschedulingBegin.ToString & "/"
            Else
                shortRescheduling = "-/"
            End If
            If .ReschedulingEnd <> 0 Then
                shortRescheduling = shortRescheduling & .ReschedulingEnd.ToString
            Else
                shortRescheduling = shortRescheduling & "-"
            End If
            Me.txtlblRescheduling.Text = shortRescheduling

            Me.txtlblOrderStatus.Text = .StatusGeneral
            Me.progAlreadyCompleted.Text = .PercentCompleted.ToString
            ' The cancel checkbox follows StatusGeneral, while the complete checkbox follows the
            ' separate StatusCompletion field.
            If .StatusGeneral = "Canceled" Then
                Me.chkCancelOrder.Checked = True
            Else
                Me.chkCancelOrder.Checked = False
            End If
            If .StatusCompletion = "Completed" Then
                Me.chkCompleteOrder.Checked = True
            Else
                Me.chkCompleteOrder.Checked = False
            End If

        End With

        With WorkOrderItemEdited
            ' The location is first taken from the Location object's stamp, then replaced by
            ' LocationItemStamp when that string is not empty. The direct stamp wins when both are
            ' present.
            Me.cmbgridLocation.EditValue = .Location.ItemStamp
            Me.chkRequisitionOrdersEnclosed.Checked = .IsRequisitionOrdersEnclosed
            If .LocationItemStamp <> "" Then
                Me.cmbgridLocation.EditValue = .LocationItemStamp
            End If

            ' Each enclosed order key is looked up in the checked list loaded by
            ' procRefreshCmbRequisitionOrders. A lookup that throws is caught and ignored, so that
            ' order simply stays unchecked.
            If .IsRequisitionOrdersEnclosed = True Then
                For i = 0 To .RequisitionOrdersEnclosedList.Count - 1
                    Try
                        Me.cmbchkRequisitionOrders.Properties.Items.Item(.RequisitionOrdersEnclosedList(i)).CheckState = CheckState.Checked
                    Catch ex As Exception
                    End Try
                Next
            End If

        End With
    End Sub
    ''' <summary>
    ''' Set of proecures to refresh basic data in created Work order header and items
    ''' </summary>
    Public Sub RefreshWorkOrderData()

        ' flagLoadingData is True for the whole of both calls and False after them. Anything that
        ' reads it while the controls change can see that a load is in progress.
        flagLoadingData = True
        procGetWorkOrderData()
        ' The buttons are set up after the data, so the Edit branch's checkbox states and enabled
        ' lists, which it takes from the same header and item fields, are the last values applied.
        procSetUpButtons()
        flagLoadingData = False

    End Sub

End Class
