' Sets up the work order dialog: which fields can be edited and which actions are available, and
' the contents of its combo boxes. SetUpButtons sets the title and header icon from the edited
' header. It then unlocks every control as a baseline, and the Select on flagOpenMode ("New",
' "Edit" or "View") locks or disables parts of that baseline. In Edit mode the result is narrowed
' further by the header status, enclosure flags and completion percentage. Each procRefresh method
' reads a list through a connection string held on Vessel and either adds display strings to a
' combo or binds the list as a grid lookup's DataSource. Two of them read WorkOrderHeaderEdited,
' so that object must be assigned before they run.
Imports DevExpress.XtraEditors.Repository
Imports IXNOVO.clsRORequisitionOrderHeaderList

Partial Public Class dlgWorkOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Reads WorkOrderHeaderEdited and flagOpenMode, and in Edit mode also WorkOrderItemEdited, so
    ''' all three must be set before the call. A mode string other than the three handled leaves
    ''' every control in the unlocked baseline state.
    ''' </summary>
    Public Sub SetUpButtons()
        ' Serves as the Case value when IsMonit is tested further down, so that branch matches
        ' when IsMonit equals True.
        Dim flag = True

        ' For example, number "WO-15" opened in "Edit" mode gives the caption "Work order: WO-15 -
        ' [Edit]".
        Me.Text = "Work order: " & WorkOrderHeaderEdited.WorkOrderNumber & " - [" & flagOpenMode & "]"

        ' The status string selects the header icon. Any status not listed here, including an
        ' empty one, gets the generic single work order icon.
        Select Case WorkOrderHeaderEdited.StatusGeneral
            Case "Project"
                Me.picHeader.Image = My.Resources.WOSingleProject_32
            Case "Sent"
                Me.picHeader.Image = My.Resources.WOSingleSent_32
            Case "Canceled"
                Me.picHeader.Image = My.Resources.WOSingleCanceled_32
            Case "Filed"
                Me.picHeader.Image = My.Resources.WOSingleFiled_32
            Case Else
                Me.picHeader.Image = My.Resources.WOSingle_32
        End Select
        ' The baseline resets every control first because the mode branches below do not each set
        ' every property. For example, only View sets chkApproveOrder.ReadOnly, so without this
        ' reset a later call in Edit mode would inherit the lock left by View.
        Me.txtWorkOrderTitle.Properties.ReadOnly = False
        Me.cmbWorkOrderGroup.Properties.ReadOnly = False
        Me.cmbCompanyDepartment.Properties.ReadOnly = False
        Me.cmbGeneralDepartment.Properties.ReadOnly = False
        Me.cmbIncharged.Properties.ReadOnly = False
        Me.cmbTechnicalManager.Properties.ReadOnly = False
        Me.cmbContractorType.Properties.ReadOnly = False
        Me.cmbgridContractorDetails.Properties.ReadOnly = False
        ' The cast assumes the editor's Properties is a RepositoryItemButtonEdit with at least two
        ' buttons. Buttons(1), the second button, is enabled or disabled together with the
        ' ReadOnly flag throughout this method.
        CType(Me.cmbgridContractorDetails.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
        Me.cmbWorkType.Properties.ReadOnly = False
        Me.cmbgridLocation.Properties.ReadOnly = False
        CType(Me.cmbgridLocation.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
        Me.chkRequisitionOrdersEnclosed.Properties.ReadOnly = False
        Me.memtxtDescription.Properties.ReadOnly = False
        cbtReason.Enabled = True
        Me.cmbchkRequisitionOrders.Properties.ReadOnly = False
        Me.cmbgridComponentManufacturer.Properties.ReadOnly = False
        CType(Me.cmbgridComponentManufacturer.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
        Me.chkEncloseComponentTechnicalDescription.Properties.ReadOnly = False
        Me.cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
        CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
        Me.cmbPriority.Properties.ReadOnly = False
        Me.dtpDueDateBegin.Properties.ReadOnly = False
        Me.dtpDueDateEnd.Properties.ReadOnly = False
        Me.chkApproveOrder.Enabled = True
        Me.chkApproveOrder.ReadOnly = False
        Me.chkMonitOrder.Enabled = True
        Me.chkMonitOrder.ReadOnly = False
        ' No mode branch changes this, so the monit date is never editable from this method.
        Me.dtpMonitDate.ReadOnly = True
        Me.cbtReschedule.Enabled = True
        Me.chkCancelOrder.Properties.ReadOnly = False
        Me.chkCompleteOrder.Properties.ReadOnly = False
        Me.cbtRemarks.Enabled = True
        Me.cbtNotes.Enabled = True
        Me.cbtDrawings.Enabled = True
        Me.cbtSendOrder.Enabled = True
        Me.cbtReportOrder.Enabled = True
        Select Case flagOpenMode
            Case "New"
                Me.txtWorkOrderTitle.Properties.ReadOnly = False
                Me.cmbWorkOrderGroup.Properties.ReadOnly = False
                Me.cmbCompanyDepartment.Properties.ReadOnly = False
                Me.cmbGeneralDepartment.Properties.ReadOnly = False
                Me.cmbIncharged.Properties.ReadOnly = False
                Me.cmbTechnicalManager.Properties.ReadOnly = False
                Me.cmbContractorType.Properties.ReadOnly = False
                Me.cmbgridContractorDetails.Properties.ReadOnly = False
                CType(Me.cmbgridContractorDetails.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
                Me.cmbWorkType.Properties.ReadOnly = False
                Me.cmbgridLocation.Properties.ReadOnly = False
                CType(Me.cmbgridLocation.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
                Me.chkRequisitionOrdersEnclosed.Properties.ReadOnly = False
                Me.cmbchkRequisitionOrders.Properties.ReadOnly = False
                Me.memtxtDescription.Properties.ReadOnly = False
                cbtReason.Enabled = True
                Me.cmbgridComponentManufacturer.Properties.ReadOnly = False
                CType(Me.cmbgridComponentManufacturer.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
                Me.chkEncloseComponentTechnicalDescription.Properties.ReadOnly = False
                Me.cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
                CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
                Me.cmbPriority.Properties.ReadOnly = False
                Me.dtpDueDateBegin.Properties.ReadOnly = False
                Me.dtpDueDateEnd.Properties.ReadOnly = False
                ' In New mode, approve, monit, reschedule, cancel, complete, send and report are
                ' disabled, while remarks, notes and drawings stay available.
                Me.chkApproveOrder.Enabled = False
                Me.chkMonitOrder.Enabled = False
                Me.cbtReschedule.Enabled = False
                Me.chkCancelOrder.Enabled = False
                Me.chkCompleteOrder.Enabled = False
                Me.cbtRemarks.Enabled = True
                Me.cbtNotes.Enabled = True
                Me.cbtDrawings.Enabled = True
                Me.cbtSendOrder.Enabled = False
                Me.cbtReportOrder.Enabled = False
            Case "Edit"
                Me.txtWorkOrderTitle.Properties.ReadOnly = False
                Me.cmbWorkOrderGroup.Properties.ReadOnly = False
                ' Edit mode locks company department, general department and work type. The
                ' general department stored on the header is also the filter used by
                ' procRefreshCmbRequisitionOrders.
                Me.cmbCompanyDepartment.Properties.ReadOnly = True
                Me.cmbGeneralDepartment.Properties.ReadOnly = True
                Me.cmbIncharged.Properties.ReadOnly = False
                Me.cmbTechnicalManager.Properties.ReadOnly = False
                Me.cmbContractorType.Properties.ReadOnly = False
                Me.cmbgridContractorDetails.Properties.ReadOnly = False
                CType(Me.cmbgridContractorDetails.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
                Me.cmbWorkType.Properties.ReadOnly = True
                Me.cmbgridLocation.Properties.ReadOnly = False
                CType(Me.cmbgridLocation.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
                Me.chkRequisitionOrdersEnclosed.Properties.ReadOnly = False
                ' This flag comes from WorkOrderItemEdited, not the header. The checkbox mirrors
                ' it, and the requisition order list is enabled only when it is True.
                If WorkOrderItemEdited.IsRequisitionOrdersEnclosed = True Then
                    Me.chkRequisitionOrdersEnclosed.Checked = True
                    Me.cmbchkRequisitionOrders.Enabled = True
                Else
                    Me.chkRequisitionOrdersEnclosed.Checked = False
                    Me.cmbchkRequisitionOrders.Enabled = False
                End If
                Me.memtxtDescription.Properties.ReadOnly = False
                cbtReason.Enabled = True
                Me.cmbgridComponentManufacturer.Properties.ReadOnly = False
                CType(Me.cmbgridComponentManufacturer.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
                Me.chkEncloseComponentTechnicalDescription.Properties.ReadOnly = False
                ' The technical description lookup and its second button stay editable only while
                ' the header says technical data is enclosed.
                If WorkOrderHeaderEdited.IsTechnicalDataEnclosed = True Then
                    Me.chkEncloseComponentTechnicalDescription.Checked = True
                    Me.cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
                    CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = True
                Else
                    Me.chkEncloseComponentTechnicalDescription.Checked = False
                    Me.cmbgridComponentTechnicalDesription.Properties.ReadOnly = True
                    CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = False
                End If
                Me.cmbPriority.Properties.ReadOnly = False
                ' The due dates are locked in Edit mode, and cbtReschedule is the enabled control
                ' here.
                Me.dtpDueDateBegin.Properties.ReadOnly = True
                Me.dtpDueDateEnd.Properties.ReadOnly = True
                Me.cbtReschedule.Enabled = True
                Me.chkCancelOrder.Enabled = True
                ' Completion is offered only at exactly 100. A value of 99 leaves chkCompleteOrder
                ' disabled.
                If WorkOrderHeaderEdited.PercentCompleted = 100 Then
                    Me.chkCompleteOrder.Enabled = True
                Else
                    Me.chkCompleteOrder.Enabled = False
                End If
                Me.cbtRemarks.Enabled = True
                Me.cbtNotes.Enabled = True
                Me.cbtDrawings.Enabled = True
                ' A status outside these four cases leaves send, report, approve and monit
                ' enabled, as the baseline set them.
                Select Case WorkOrderHeaderEdited.StatusGeneral
                    Case "Project"
                        Me.cbtSendOrder.Enabled = True
                        Me.cbtReportOrder.Enabled = False
                        Me.cbtDrawings.Enabled = True
                        Me.chkApproveOrder.Enabled = False
                        Me.chkMonitOrder.Enabled = False
                    Case "Sent"
                        Me.cbtSendOrder.Enabled = False
                        Me.cbtReportOrder.Enabled = True
                        Me.cbtDrawings.Enabled = False
                        Me.chkApproveOrder.Enabled = True
                        ' For a sent order, monitoring can be switched on only while IsMonit is
                        ' not already True.
                        Select Case WorkOrderHeaderEdited.IsMonit
                            Case flag
                                Me.chkMonitOrder.Enabled = False
                            Case Else
                                Me.chkMonitOrder.Enabled = True
                        End Select
                    Case "Filed"
                        Me.cbtSendOrder.Enabled = False
                        Me.cbtReportOrder.Enabled = False
                        Me.cbtDrawings.Enabled = False
                        Me.chkApproveOrder.Enabled = False
                        Me.chkMonitOrder.Enabled = False
                    Case "Canceled"
                        Me.cbtSendOrder.Enabled = False
                        Me.cbtReportOrder.Enabled = False
                        Me.cbtDrawings.Enabled = False
                        Me.chkApproveOrder.Enabled = False
                        Me.chkMonitOrder.Enabled = False
                End Select
            ' View locks every data field and disables reschedule, cancel, complete, send and
            ' report. Reason, remarks, notes and drawings stay enabled. Approve and monit are made
            ' ReadOnly but not disabled, so they still go through the access check below.
            Case "View"
                Me.txtWorkOrderTitle.Properties.ReadOnly = True
                Me.cmbWorkOrderGroup.Properties.ReadOnly = True
                Me.cmbCompanyDepartment.Properties.ReadOnly = True
                Me.cmbGeneralDepartment.Properties.ReadOnly = True
                Me.cmbIncharged.Properties.ReadOnly = True
                Me.cmbTechnicalManager.Properties.ReadOnly = True
                Me.cmbContractorType.Properties.ReadOnly = True
                Me.cmbgridContractorDetails.Properties.ReadOnly = True
                CType(Me.cmbgridContractorDetails.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = False
                Me.cmbWorkType.Properties.ReadOnly = True
                Me.cmbgridLocation.Properties.ReadOnly = True
                CType(Me.cmbgridLocation.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = False
                Me.chkRequisitionOrdersEnclosed.Properties.ReadOnly = True
                Me.cmbchkRequisitionOrders.Properties.ReadOnly = True
                Me.memtxtDescription.Properties.ReadOnly = True
                cbtReason.Enabled = True
                Me.cmbgridComponentManufacturer.Properties.ReadOnly = True
                CType(Me.cmbgridComponentManufacturer.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = False
                Me.chkEncloseComponentTechnicalDescription.Properties.ReadOnly = True
                Me.cmbgridComponentTechnicalDesription.Properties.ReadOnly = True
                CType(Me.cmbgridComponentTechnicalDesription.Properties, RepositoryItemButtonEdit).Buttons(1).Enabled = False
                Me.cmbPriority.Properties.ReadOnly = True
                Me.dtpDueDateBegin.Properties.ReadOnly = True
                Me.dtpDueDateEnd.Properties.ReadOnly = True
                Me.chkApproveOrder.ReadOnly = True
                Me.chkMonitOrder.ReadOnly = True
                Me.cbtReschedule.Enabled = False
                Me.chkCancelOrder.Enabled = False
                Me.chkCompleteOrder.Enabled = False
                Me.cbtRemarks.Enabled = True
                Me.cbtNotes.Enabled = True
                Me.cbtDrawings.Enabled = True
                Me.cbtSendOrder.Enabled = False
                Me.cbtReportOrder.Enabled = False
        End Select


        ' The access check can only narrow the result. A checkbox disabled by the branches above
        ' stays disabled, and an enabled one takes the value GetAccessGranted returns for the
        ' "Approve" action at the current user's access level.
        If chkApproveOrder.Enabled = True Then
            chkApproveOrder.Enabled = modCom.GetAccessGranted("WorkOrderDialog", "Approve", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

    End Sub
    ''' <summary>
    ''' Shows the general department titles belonging to the given company department. Clearing
    ''' first means a repeated call replaces the items instead of adding to them.
    ''' </summary>
    Private Sub procRefreshCmbGeneralDepartments(ByVal strCompanyDepartment As String)
        Dim obj As New clsMAGeneralDepartmentList(strCompanyDepartment, Vessel.VesselsConnectionString)

        cmbGeneralDepartment.Properties.Items.Clear()
        For i As Integer = 0 To obj.Count - 1
            cmbGeneralDepartment.Properties.Items.Add(obj(i).GeneralDepartmentTitle)
        Next
    End Sub
    ''' <summary>
    ''' Reads groups through the database connection rather than the vessels connection used for
    ''' departments and positions.
    ''' </summary>
    Private Sub procRefreshCmbGroups()
        Dim obj As New clsWOWorkOrderGroupList(Vessel.DatabaseConnectionString)

        cmbWorkOrderGroup.Properties.Items.Clear()
        ' The leading empty entry lets the user leave the group blank. As a result, group titles
        ' begin at item index 1.
        cmbWorkOrderGroup.Properties.Items.Add("")
        For i As Integer = 0 To obj.Count - 1
            cmbWorkOrderGroup.Properties.Items.Add(obj(i).GroupTitle)
        Next
    End Sub
    ''' <summary>
    ''' Shows positions in the database language. A language other than "Polish" or "English" leaves
    ''' the combo empty after the Clear.
    ''' </summary>
    Private Sub procRefreshCmbIncharged()
        Dim objPositions As New clsPositionList(Vessel.VesselsConnectionString)

        cmbIncharged.Properties.Items.Clear()
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                For i As Integer = 0 To objPositions.Count - 1
                    cmbIncharged.Properties.Items.Add(objPositions.Item(i).PositionPolish)
                Next
            Case "English"
                For i As Integer = 0 To objPositions.Count - 1
                    cmbIncharged.Properties.Items.Add(objPositions.Item(i).PositionEnglish)
                Next
        End Select

    End Sub
    ''' <summary>
    ''' Lists the contact person of each address of type "TechnicalManager" as plain text items.
    ''' </summary>
    Private Sub procRefreshCmbTechnicalManager()
        Dim objTechnicalManagers As New clsMAAddressList("TechnicalManager", Vessel.DatabaseConnectionString)

        cmbTechnicalManager.Properties.Items.Clear()
        For i As Integer = 0 To objTechnicalManagers.Count - 1
            cmbTechnicalManager.Properties.Items.Add(objTechnicalManagers.Item(i).ContactPerson)
        Next
    End Sub
    ''' <summary>
    ''' Binds the location list as the grid lookup's data source instead of copying items, and
    ''' Refresh repaints the editor.
    ''' </summary>
    Private Sub procRefreshCmbLocations()
        Dim objLocation As New clsMALocationList(Vessel.DatabaseConnectionString)

        cmbgridLocation.Properties.DataSource = objLocation
        cmbgridLocation.Refresh()
    End Sub
    ''' <summary>
    ''' Fills the checked combo with requisition orders for the header's general department. Each
    ''' item's value is the key, and its display text is "key - value".
    ''' </summary>
    Private Sub procRefreshCmbRequisitionOrders()
        Dim objSortListRequisitionOrders As New SortedList(Of String, String)
        Dim objRequisitionOrderHeaderList As New clsRORequisitionOrderHeaderList

        ' The call returns a SortedList, so its entries arrive in ascending key order.
        objSortListRequisitionOrders = objRequisitionOrderHeaderList.GetForRequisitionOrderOrders(WorkOrderHeaderEdited.GeneralDepartment, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

        Dim listInstance As List(Of KeyValuePair(Of String, String)) = objSortListRequisitionOrders.ToList
        ' Reversing puts the highest key first. For example, keys "RO-1" and "RO-2" are listed as
        ' "RO-2 - …" and then "RO-1 - …".
        listInstance.Reverse()
        ' The loop bound is the sorted list's Count, which equals listInstance's length because
        ' ToList copies every pair.
        For i As Integer = 0 To objSortListRequisitionOrders.Count - 1
            Me.cmbchkRequisitionOrders.Properties.Items.Add(listInstance.ElementAt(i).Key, listInstance.ElementAt(i).Key + " - " + listInstance.ElementAt(i).Value)

        Next
    End Sub
    ''' <summary>
    ''' Binds every address of type "Vendor" as the contractor lookup's data source.
    ''' </summary>
    Private Sub procRefreshCmbContractorDetails()
        Dim objAllVendors As New clsMAAddressList("Vendor", Vessel.DatabaseConnectionString)
        cmbgridContractorDetails.Properties.DataSource = objAllVendors
        cmbgridContractorDetails.Refresh()
    End Sub
    ''' <summary>
    ''' Binds every address of type "Manufacturer" as the manufacturer lookup's data source.
    ''' </summary>
    Private Sub procRefreshCmbComponentManufacturer()
        Dim objComponentManufacturer As New clsMAAddressList("Manufacturer", Vessel.DatabaseConnectionString)

        cmbgridComponentManufacturer.Properties.DataSource = objComponentManufacturer
        cmbgridComponentManufacturer.Refresh()
    End Sub
    ''' <summary>
    ''' Builds the component list from the header's ComponentNumber, the True argument and the
    ''' database language, and needs both connection strings. The list is bound as the technical
    ''' description lookup's data source.
    ''' </summary>
    Private Sub procRefreshCmbComponentTechnicalDescription()
        Dim objComponentTechnicalDescription As New clsMAComponentList(WorkOrderHeaderEdited.ComponentNumber, True, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

        cmbgridComponentTechnicalDesription.Properties.DataSource = objComponentTechnicalDescription
        cmbgridComponentTechnicalDesription.Refresh()
    End Sub

End Class
