' Keeps the components manager form's tree, detail panel and four dependent grids (spare parts,
' jobs, work orders, requisition orders) in step with the database after an edit or a change of
' selection. Each Refresh method takes the affected key and a mode string. It patches or rebuilds
' the matching in-memory list, rebinds its grid, stores the selected key in the vessel's frame
' entry under "COMP" plus the vessel stamp, and then calls the matching remote-select routine. The
' procGetData methods rebuild a list from the currently selected component or part and copy the
' focused row back into the form's selection fields. GetDataComponentSingle copies one list entry
' into the detail controls, and the two node helpers inspect a tree node's direct children.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.Utils.Internal
Imports DevExpress.Utils.Taskbar.Core
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Controls
Imports DevExpress.Utils.Gallery
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraBars.Controls
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.Data

Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Refreshing"

#Region "SET OF INSTRUCTIONS"

    ''' <summary>
    ''' Dispatches on RefreshMode: "New", "Edit", "Delete" or "Replace". For any other value nothing
    ''' is refreshed and flagLoadingData stays True. SelectedComponent is a component number,
    ''' matched against the tree's ComponentNumber field.
    ''' </summary>
    Public Sub RefreshComponentsTree(ByVal SelectedComponent As String, ByVal RefreshMode As String, ByVal DeviceChanged As Boolean, ByVal ComponentNumberChanged As Boolean, ByVal IsCriticalChanged As Boolean)

        ' Raised for the whole refresh. New, Edit and Replace lower it before
        ' RemoteSelectComponent runs, while Delete lowers it only after the selection and the jobs
        ' reload.
        flagLoadingData = True

        Select Case RefreshMode

            Case Is = "New"

                ' A new component is added to the tree through AddDataComponents, without
                ' reloading the whole tree.
                Call Me.AddDataComponents(SelectedComponent)

                flagLoadingData = False
                Call RemoteSelectComponent(SelectedComponent)

            Case Is = "Edit"

                ' A change of device, number or critical flag reloads the tree and all dependent
                ' data. Any other edit only rewrites the one matching tree node in place.
                If DeviceChanged = True Or ComponentNumberChanged = True Or IsCriticalChanged = True Then

                    If DeviceChanged = True Then

                        ' Loads the edited component fresh by its number, so that its new
                        ' DeviceTitle can be copied to the others.
                        Dim SelectedComponentEdited As New clsMAComponent(SelectedComponent,
                                                                  Vessel.DatabaseConnectionString,
                                                                  False,
                                                                  Vessel.VesselsConnectionString,
                                                                  Vessel.VesselStatus.DBLanguage,
                                                                  True,
                                                                  True)

                        ' The list is built from the same component number. Each entry receives
                        ' the edited DeviceTitle and is saved one at a time with UpdateEdit,
                        ' before the tree is reloaded below.
                        Dim ListOfLike As New clsMAComponentList(SelectedComponent,
                                                              Vessel.DatabaseConnectionString,
                                                              Vessel.VesselsConnectionString,
                                                              Vessel.VesselStatus.DBLanguage,
                                                              False, False)

                        For j As Integer = 0 To ListOfLike.Count - 1
                            ListOfLike(j).DeviceTitle = SelectedComponentEdited.DeviceTitle
                            ListOfLike(j).UpdateEdit(False, "")
                        Next
                    End If

                    ' Only this path passes True as the first argument; Delete and Replace pass
                    ' False.
                    Call GetDataComponents(True, False)
                    Call GetDataJobsOrdersParts(True, False)

                Else

                    ' Finds the first list entry with this number and writes its fields into the
                    ' node's unbound columns 0 to 9. If no entry matches, the tree is left
                    ' unchanged.
                    For i As Integer = 0 To Me.ComponentList.Count - 1
                        If Me.ComponentList(i).ComponentNumber = SelectedComponent Then

                            ' LoadByNumber re-reads the entry in place, so the node values written
                            ' below are the freshly loaded ones. BeginUnboundLoad and
                            ' EndUnboundLoad bracket the column writes so the tree takes them as
                            ' one batch.
                            Me.ComponentList(i).LoadByNumber(SelectedComponent)
                            Me.treelistComponents.BeginUnboundLoad()
                            Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(0, Me.ComponentList(i).ComponentNumber)
                            Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(1, Me.ComponentList(i).ComponentTitleUni)
                            Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(2, Me.ComponentList(i).ComponentTitleEng)
                            ' Column 3 is reset to False on this path, whatever it held before.
                            Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(3, False)
                            If Me.ComponentList(i).IsPart = True Then
                                Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(4, True)
                            Else
                                Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(4, False)
                            End If
                            Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(5, Me.ComponentList(i).IsLocked)

                            Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(6, Me.ComponentList(i).IsSpareComponent)

                            Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(7, Me.ComponentList(i).ItemStamp)
                            ' Column 8 stores the entry's index i in ComponentList, which links
                            ' the node back to the list. For example, the fourth entry stores 3.
                            Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(8, i)

                            Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).SetValue(9, Me.ComponentList(i).IsCriticalEquipment)

                            Me.treelistComponents.EndUnboundLoad()

                            ' Only the first matching entry is updated.
                            Exit For

                        End If

                    Next
                End If
                flagLoadingData = False
                Call RemoteSelectComponent(SelectedComponent)

            Case Is = "Delete"

                ' The parent's number is read before GetDataComponents reloads the tree, while the
                ' deleted component's node can still be found. This lets the selection move to the
                ' parent afterwards.
                Dim DeletedComponentParentNumber As String = Me.treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).ParentNode("ComponentNumber").ToString

                Call GetDataComponents(False, False)
                Call RemoteSelectComponent(DeletedComponentParentNumber)
                Call GetDataJobsOrdersParts(False, False)
                flagLoadingData = False

            ' Replace reloads the tree and dependent data like a structural edit, then reselects
            ' the same component number.
            Case Is = "Replace"

                Call GetDataComponents(False, False)
                Call GetDataJobsOrdersParts(False, False)
                flagLoadingData = False
                Call RemoteSelectComponent(SelectedComponent)

        End Select


    End Sub

    ''' <summary>
    ''' SelectedPart is a part ItemStamp. New rebuilds SparePartsList for SelectedComponentNumber,
    ''' Edit reloads only the matching entry, and Delete removes that entry and clears the key. Any
    ''' other mode just rebinds the existing list.
    ''' </summary>
    Public Sub RefreshDataParts(ByVal SelectedPart As String, ByVal RefreshMode As String)

        Select Case RefreshMode
            Case Is = "New"

                SparePartsList = New clsMAComponentList(True,
                                            SelectedComponentNumber,
                                            Vessel.DatabaseConnectionString,
                                            Vessel.VesselsConnectionString,
                                            Vessel.VesselStatus.DBLanguage)


            Case Is = "Edit"
                ' The loop bound is fixed when the loop starts, but Exit For stops it right after
                ' the match. So the RemoveAt in the Delete branch never lets the index run past
                ' the shortened list.
                For i As Integer = 0 To SparePartsList.Count - 1
                    If SparePartsList(i).ItemStamp = SelectedPart Then

                        ' The entry is reloaded where it sits, so its position in the grid is
                        ' kept.
                        SparePartsList(i).LoadByItemStamp(SparePartsList(i).ItemStamp)
                        Exit For
                    End If
                Next
            Case Is = "Delete"
                For i As Integer = 0 To SparePartsList.Count - 1
                    If SparePartsList(i).ItemStamp = SelectedPart Then

                        SparePartsList.RemoveAt(i)
                        ' With the part gone, the empty key is what gets stored and passed on for
                        ' selection.
                        SelectedPart = ""
                        Exit For
                    End If
                Next
        End Select

        ' Rebinding followed by RefreshData makes the grid redraw from the patched list in every
        ' mode.
        gridParts.DataSource = SparePartsList
        gridParts.MainView.RefreshData()

        Me.SelectedPartItemStamp = SelectedPart
        ' The frame entry for this vessel, keyed "COMP" plus the vessel's ItemStamp, remembers the
        ' selected part under the grid name "gridParts".
        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridParts").ItemKey = Me.SelectedPartItemStamp

        Call RemoteSelectPart(SelectedPartItemStamp)

    End Sub

    ''' <summary>
    ''' Follows the parts pattern for jobs. New rebuilds JobsList from the ItemStamp of the
    ''' component at SelectedComponentListIndex and honours the global DisplayInactiveJobs setting.
    ''' Edit reloads the one job with a matching ItemStamp, and Delete removes it and clears
    ''' SelectedJob.
    ''' </summary>
    Public Sub RefreshDataJobs(ByVal SelectedJob As String, ByVal RefreshMode As String)

        Select Case RefreshMode
            Case Is = "New"
                JobsList = New clsMAJobList(Me.ComponentList(SelectedComponentListIndex).ItemStamp,
                                            Vessel.DatabaseConnectionString,
                                            Vessel.VesselsConnectionString,
                                            frmZALVINIA.ZALVINIA.DisplayInactiveJobs)

            Case Is = "Edit"
                For i As Integer = 0 To JobsList.Count - 1
                    If JobsList.Item(i).ItemStamp = SelectedJob Then

                        JobsList.Item(i).LoadByItemStamp(JobsList.Item(i).ItemStamp)
                        Exit For
                    End If
                Next
            Case Is = "Delete"
                For i As Integer = 0 To JobsList.Count - 1
                    If JobsList.Item(i).ItemStamp = SelectedJob Then

                        JobsList.RemoveAt(i)
                        SelectedJob = ""
                        Exit For
                    End If
                Next
        End Select

        gridJobs.DataSource = JobsList
        gridJobs.MainView.RefreshData()

        Me.JobItemStampSelected = SelectedJob
        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = Me.JobItemStampSelected

        Call RemoteSelectJob(Me.JobItemStampSelected)
    End Sub

    ''' <summary>
    ''' Work orders use "Cancel" where the other grids use "Delete". Edit reloads the matching
    ''' header by its WorkOrderNumber, not by its stamp. New rebuilds the list from the number of
    ''' the component at SelectedComponentListIndex.
    ''' </summary>
    Public Sub RefreshDataWorkOrders(ByVal SelectedWorkOrder As String, ByVal RefreshMode As String)

        Select Case RefreshMode
            Case Is = "New"
                WorkOrdersList = New clsWOWorkOrderHeaderList(ComponentList.Item(SelectedComponentListIndex).ComponentNumber, True, Vessel, False)

            Case Is = "Edit"
                For i As Integer = 0 To WorkOrdersList.Count - 1
                    If WorkOrdersList.Item(i).ItemStamp = SelectedWorkOrder Then

                        WorkOrdersList.Item(i).LoadByNumber(WorkOrdersList.Item(i).WorkOrderNumber, False)


                        Exit For


                    End If
                Next

            Case Is = "Cancel"
                For i As Integer = 0 To WorkOrdersList.Count - 1
                    If WorkOrdersList.Item(i).ItemStamp = SelectedWorkOrder Then

                        WorkOrdersList.RemoveAt(i)
                        SelectedWorkOrder = ""
                        Exit For
                    End If
                Next
        End Select

        gridWorkOrders.DataSource = WorkOrdersList
        gridWorkOrders.MainView.RefreshData()
        WorkOrderItemStampSelected = SelectedWorkOrder
        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = WorkOrderItemStampSelected

        Call RemoteSelectWorkOrder(WorkOrderItemStampSelected)

    End Sub


    ''' <summary>
    ''' The result depends on flagSelectingMode. In "Component" mode, orders are listed for the
    ''' selected component; in "Part" mode, for the selected spare part's ComponentNumber. For any
    ''' other mode, New and Edit leave the list as it is.
    ''' </summary>
    Public Sub RefreshDataRequisitionOrders(ByVal SelectedRequisitionOrder As String, ByVal RefreshMode As String)


        Select Case RefreshMode

            Case Is = "New"

                Select Case flagSelectingMode
                    Case Is = "Component"

                        ' The list is rebuilt from the component at SelectedComponentListIndex, so
                        ' that index must point at a valid entry.
                        RequisitionOrdersList = New clsRORequisitionOrderHeaderList(ComponentList.Item(SelectedComponentListIndex).ComponentNumber, True, Vessel, False)

                    Case Is = "Part"
                        RequisitionOrdersList = New clsRORequisitionOrderHeaderList(Vessel, SparePartsList(SelectedPartListIndex).ComponentNumber, True)

                End Select

            ' In Part mode an edit rebuilds the whole list. In Component mode only the header with
            ' a matching ItemStamp is reloaded, by its RequisitionOrderNumber.
            Case Is = "Edit"

                Select Case flagSelectingMode
                    Case Is = "Component"

                        For i As Integer = 0 To RequisitionOrdersList.Count - 1
                            If RequisitionOrdersList.Item(i).ItemStamp = SelectedRequisitionOrder Then

                                RequisitionOrdersList.Item(i).LoadByNumber(RequisitionOrdersList(i).RequisitionOrderNumber, False)


                                Exit For


                            End If
                        Next

                    Case Is = "Part"
                        RequisitionOrdersList = New clsRORequisitionOrderHeaderList(Vessel, SparePartsList(SelectedPartListIndex).ComponentNumber, True)
                End Select

            ' Cancel removes the matching order in either selecting mode.
            Case Is = "Cancel"
                For i As Integer = 0 To RequisitionOrdersList.Count - 1
                    If RequisitionOrdersList.Item(i).ItemStamp = SelectedRequisitionOrder Then

                        RequisitionOrdersList.RemoveAt(i)
                        SelectedRequisitionOrder = ""

                        Exit For


                    End If
                Next
        End Select

        gridRequisitionOrders.DataSource = RequisitionOrdersList
        gridRequisitionOrders.MainView.RefreshData()
        RequisitionOrderItemStampSelected = SelectedRequisitionOrder
        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = RequisitionOrderItemStampSelected

        Call RemoteSelectRequisitionOrder(RequisitionOrderItemStampSelected)
        ' Ends with a full, non-refresh reload of the detail panel, so the current component or
        ' part is re-read, drawing list included, after the order change.
        Call GetDataComponentSingle(False)
    End Sub

    ''' <summary>
    ''' Copies the entry chosen by flagSelectingMode into the detail controls. That is ComponentList
    ''' at SelectedComponentListIndex in Component mode, or SparePartsList at SelectedPartListIndex
    ''' in Part mode. An index of -1, or any other mode, leaves every control untouched. IsRefresh
    ''' True skips only the drawing combo and picture.
    ''' </summary>
    Public Sub GetDataComponentSingle(ByVal IsRefresh As Boolean)

        Select Case flagSelectingMode

            Case Is = "Component"

                If SelectedComponentListIndex <> -1 Then


                    Dim CurrentComponent As clsMAComponent = Me.ComponentList.Item(SelectedComponentListIndex)

                    ' GetComponentData is called on the list entry itself before any of its fields
                    ' are read.
                    CurrentComponent.GetComponentData()

                    Me.txtComponentNumber.Text = CurrentComponent.ComponentNumber
                    ' Run hours are shown only for components that track them; the others get an
                    ' empty box.
                    If CurrentComponent.IsRunHours = True Then
                        Me.txtRunHours.Text = CurrentComponent.RunHours.ToString
                    Else
                        Me.txtRunHours.Text = ""
                    End If

                    Me.txtCodeNumber.Text = CurrentComponent.CodeNumber
                    Me.txtOwnerNumber.Text = CurrentComponent.OwnerCodeNumber
                    Me.memoComponentTitleUni.Text = CurrentComponent.ComponentTitleUni
                    Me.memoComponentTitleEng.Text = CurrentComponent.ComponentTitleEng

                    ' Stored remarks may be RTF or plain text, so the value is first assigned as
                    ' RTF. If that leaves the editor empty and the value has at least two
                    ' characters that do not start with the RTF header "{\", it is shown as plain
                    ' text instead. For example, "Check seals" starts with "Ch" and falls back to
                    ' plain text, while a one-character value stays empty.
                    richTechnicalDescription.RtfText = CurrentComponent.Remarks
                    If richTechnicalDescription.Text.Length = 0 Then
                        If CurrentComponent.Remarks.Length >= 2 Then
                            If CurrentComponent.Remarks.Substring(0, 2) <> "{\" Then
                                richTechnicalDescription.Text = CurrentComponent.Remarks
                            End If
                        End If
                    End If
                    Me.txtManufacturer.Text = CurrentComponent.Manufacturer.AddressTitle
                    Me.txtDevice.Text = CurrentComponent.DeviceTitle
                    Me.txtComponentType.Text = CurrentComponent.ComponentType

                    ' Notes get the same RTF-or-plain-text fallback as the technical description.
                    richNotes.RtfText = CurrentComponent.Notes
                    If richNotes.Text.Length = 0 Then
                        If CurrentComponent.Notes.Length >= 2 Then
                            If CurrentComponent.Notes.Substring(0, 2) <> "{\" Then
                                richNotes.Text = CurrentComponent.Notes
                            End If
                        End If
                    End If

                    Me.chkCriticalEquipment.Checked = CurrentComponent.IsCriticalEquipment
                    Me.chkIsSpareComponent.Checked = CurrentComponent.IsSpareComponent

                    ' Stock, expiry, unit, location and catalogue fields apply only to parts. For
                    ' anything else they are blanked, so values from a previously shown part do
                    ' not remain.
                    If CurrentComponent.IsPart = True Then

                        Me.txtInStock.Text = CurrentComponent.InStock.ToString
                        Me.txtMaxInStock.Text = CurrentComponent.MaxInStock.ToString
                        Me.txtMinInStock.Text = CurrentComponent.MinInStock.ToString
                        Me.txtOrdered.Text = CurrentComponent.OrderedToStock.ToString
                        Me.txtRequired.Text = CurrentComponent.RequiredToStock.ToString
                        Me.txtTransfered.Text = CurrentComponent.Transferred.ToString

                        ' Without an expiry date, the picker text is cleared rather than showing
                        ' an earlier date.
                        If CurrentComponent.IsExpiryDate = True Then
                            Me.chkExpiry.Checked = CurrentComponent.IsExpiryDate
                            Me.dtpExpiry.DateTime = CurrentComponent.ExpiryDate
                        Else
                            Me.chkExpiry.Checked = CurrentComponent.IsExpiryDate
                            Me.dtpExpiry.Text = ""
                        End If

                        ' The unit title follows the database language. For a language other than
                        ' "Polish" or "English", the unit box keeps whatever it showed before.
                        Select Case Vessel.VesselStatus.DBLanguage
                            Case Is = "Polish"
                                Me.txtUnit.Text = CurrentComponent.Unit.UnitTitle
                            Case Is = "English"
                                Me.txtUnit.Text = CurrentComponent.Unit.UnitTitleEng
                        End Select

                        Me.txtLocation.Text = CurrentComponent.Location.LocationTitle

                        Me.txtCatalogueNumber.Text = CurrentComponent.CatalogNumber

                        ' The price is followed by a space and the default currency code. For
                        ' example, a price of 12.5 with currency "USD" shows as "12.5 USD", in the
                        ' current culture's number format.
                        Me.txtCataloguePrice.Text = CurrentComponent.CatalogPrice.ToString & " " & frmZALVINIA.ZALVINIA.DefaultCurrency

                        Me.memoCatalogueDetails.Text = CurrentComponent.CatalogPartDetails
                    Else
                        Me.txtInStock.Text = ""
                        Me.txtMaxInStock.Text = ""
                        Me.txtMinInStock.Text = ""
                        Me.txtOrdered.Text = ""
                        Me.txtRequired.Text = ""
                        Me.txtTransfered.Text = ""


                        Me.chkExpiry.Checked = False
                        Me.dtpExpiry.Text = ""
                        Me.txtUnit.Text = ""
                        Me.txtLocation.Text = ""

                        Me.txtCatalogueNumber.Text = ""

                        ' A non-part still shows the currency code on its own in the price box.
                        Me.txtCataloguePrice.Text = frmZALVINIA.ZALVINIA.DefaultCurrency

                        Me.memoCatalogueDetails.Text = ""
                    End If

                    ' Drawing data are reloaded only on a full load. The combo value and picture
                    ' are cleared and the combo's data source is replaced before the stored
                    ' drawing stamp is applied.
                    If Not IsRefresh Then

                        Me.cmbDrawing.EditValue = ""
                        Me.cmbDrawing.Properties.DataSource = CurrentComponent.Drawings
                        Me.picDrawing.Image = Nothing

                        If CurrentComponent.DrawingItemStamp = "" Then
                            Me.cmbDrawing.EditValue = ""
                        Else
                            Me.cmbDrawing.EditValue = CurrentComponent.DrawingItemStamp
                        End If

                        ' The picture comes from the entry's DrawingDefault file name appended to
                        ' the vessel path at index 2, not from the combo value. It is loaded
                        ' asynchronously only if that file exists; otherwise the picture is
                        ' cleared.
                        If cmbDrawing.EditValue.ToString = "" Then
                            Me.picDrawing.Image = Nothing
                        Else

                            Dim ADrawingPath As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection.Item(2).Path & ComponentList.Item(SelectedComponentListIndex).DrawingDefault.DrawingFileName)

                            If ADrawingPath.Exists = True Then
                                Me.picDrawing.LoadAsync(Vessel.VesselPaths.VesselPathCollection.Item(2).Path & ComponentList.Item(SelectedComponentListIndex).DrawingDefault.DrawingFileName)

                            Else
                                Me.picDrawing.Image = Nothing
                            End If

                        End If

                    End If

                    ' Only the local reference is released; the entry itself stays in
                    ' ComponentList.
                    CurrentComponent = Nothing

                End If

            ' Part mode repeats the component logic against SparePartsList at
            ' SelectedPartListIndex.
            Case Is = "Part"

                If SelectedPartListIndex <> -1 Then


                    Dim CurrentComponent As clsMAComponent = SparePartsList.Item(SelectedPartListIndex)

                    CurrentComponent.GetComponentData()

                    Me.txtComponentNumber.Text = CurrentComponent.ComponentNumber
                    If CurrentComponent.IsRunHours = True Then
                        Me.txtRunHours.Text = CurrentComponent.RunHours.ToString
                    Else
                        Me.txtRunHours.Text = ""
                    End If

                    Me.txtCodeNumber.Text = CurrentComponent.CodeNumber
                    Me.txtOwnerNumber.Text = CurrentComponent.OwnerCodeNumber
                    Me.memoComponentTitleUni.Text = CurrentComponent.ComponentTitleUni
                    Me.memoComponentTitleEng.Text = CurrentComponent.ComponentTitleEng

                    richTechnicalDescription.RtfText = CurrentComponent.Remarks
                    If richTechnicalDescription.Text.Length = 0 Then
                        If CurrentComponent.Remarks.Length >= 2 Then
                            If CurrentComponent.Remarks.Substring(0, 2) <> "{\" Then
                                richTechnicalDescription.Text = CurrentComponent.Remarks
                            End If
                        End If
                    End If
                    Me.txtManufacturer.Text = CurrentComponent.Manufacturer.AddressTitle
                    Me.txtDevice.Text = CurrentComponent.DeviceTitle
                    Me.txtComponentType.Text = CurrentComponent.ComponentType

                    richNotes.RtfText = CurrentComponent.Notes
                    If richNotes.Text.Length = 0 Then
                        If CurrentComponent.Notes.Length >= 2 Then
                            If CurrentComponent.Notes.Substring(0, 2) <> "{\" Then
                                richNotes.Text = CurrentComponent.Notes
                            End If
                        End If
                    End If

                    Me.chkCriticalEquipment.Checked = CurrentComponent.IsCriticalEquipment
                    Me.chkIsSpareComponent.Checked = CurrentComponent.IsSpareComponent

                    If CurrentComponent.IsPart = True Then

                        Me.txtInStock.Text = CurrentComponent.InStock.ToString
                        Me.txtMaxInStock.Text = CurrentComponent.MaxInStock.ToString
                        Me.txtMinInStock.Text = CurrentComponent.MinInStock.ToString
                        Me.txtOrdered.Text = CurrentComponent.OrderedToStock.ToString
                        Me.txtRequired.Text = CurrentComponent.RequiredToStock.ToString
                        Me.txtTransfered.Text = CurrentComponent.Transferred.ToString

                        If CurrentComponent.IsExpiryDate = True Then
                            Me.chkExpiry.Checked = CurrentComponent.IsExpiryDate
                            Me.dtpExpiry.DateTime = CurrentComponent.ExpiryDate
                        Else
                            Me.chkExpiry.Checked = CurrentComponent.IsExpiryDate
                            Me.dtpExpiry.Text = ""
                        End If

                        Select Case Vessel.VesselStatus.DBLanguage
                            Case Is = "Polish"
                                Me.txtUnit.Text = CurrentComponent.Unit.UnitTitle
                            Case Is = "English"
                                Me.txtUnit.Text = CurrentComponent.Unit.UnitTitleEng
                        End Select

                        Me.txtLocation.Text = CurrentComponent.Location.LocationTitle

                        Me.txtCatalogueNumber.Text = CurrentComponent.CatalogNumber

                        Me.txtCataloguePrice.Text = CurrentComponent.CatalogPrice.ToString & " " & frmZALVINIA.ZALVINIA.DefaultCurrency

                        Me.memoCatalogueDetails.Text = CurrentComponent.CatalogPartDetails
                    Else
                        Me.txtInStock.Text = ""
                        Me.txtMaxInStock.Text = ""
                        Me.txtMinInStock.Text = ""
                        Me.txtOrdered.Text = ""
                        Me.txtRequired.Text = ""
                        Me.txtTransfered.Text = ""

                        Me.chkExpiry.Checked = False
                        Me.dtpExpiry.Text = ""
                        Me.txtUnit.Text = ""
                        Me.txtLocation.Text = ""

                        Me.txtCatalogueNumber.Text = ""

                        Me.txtCataloguePrice.Text = frmZALVINIA.ZALVINIA.DefaultCurrency

                        Me.memoCatalogueDetails.Text = ""
                    End If

                    If Not IsRefresh Then

                        ' Here the data source is swapped without first clearing the combo value
                        ' and picture; both are then set by the checks below.
                        Me.cmbDrawing.Properties.DataSource = CurrentComponent.Drawings

                        If CurrentComponent.DrawingItemStamp = "" Then
                            Me.cmbDrawing.EditValue = ""
                        Else
                            Me.cmbDrawing.EditValue = CurrentComponent.DrawingItemStamp
                        End If

                        If cmbDrawing.EditValue.ToString = "" Then
                            Me.picDrawing.Image = Nothing
                        Else

                            ' The picture path is built from the spare part's own DrawingDefault,
                            ' in the same way as for a component.
                            Dim ADrawingPath As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection.Item(2).Path & SparePartsList.Item(SelectedPartListIndex).DrawingDefault.DrawingFileName)

                            If ADrawingPath.Exists = True Then
                                Me.picDrawing.LoadAsync(Vessel.VesselPaths.VesselPathCollection.Item(2).Path & SparePartsList.Item(SelectedPartListIndex).DrawingDefault.DrawingFileName)

                            Else
                                Me.picDrawing.Image = Nothing
                            End If

                        End If
                    End If

                    CurrentComponent = Nothing

                End If

            Case Else

        End Select


    End Sub

    ''' <summary>
    ''' Rebuilds SparePartsList for SelectedComponentNumber with the six-argument constructor. In
    ''' finding mode the grid is filled by RefreshPartListFind from ComponentFindList instead of
    ''' binding the list directly.
    ''' </summary>
    Private Sub procGetDataParts(ByVal RemainSelection As Boolean)

        SparePartsList = New clsMAComponentList(True, True,
                                        SelectedComponentNumber,
                                        Vessel.DatabaseConnectionString,
                                        Vessel.VesselsConnectionString,
                                        Vessel.VesselStatus.DBLanguage)

        If flagFindingMode = True Then
            RefreshPartListFind(ComponentFindList)
        Else
            gridParts.DataSource = SparePartsList
            gridParts.MainView.RefreshData()
        End If

        ' Integer.MinValue is the DevExpress invalid row handle, meaning no row is focused; in
        ' that case the selection fields are left alone. Any exception while reading the focused
        ' row's cells is swallowed. Fields assigned before the failure keep their new values, and
        ' the rest keep their old ones.
        If gviewMainViewParts.FocusedRowHandle <> Integer.MinValue Then
            Try

                Me.SelectedPartItemStamp = gviewMainViewParts.GetFocusedRowCellValue("ItemStamp").ToString
                ' SelectedPartNumber, set here, is the number procGetDataRequisitionOrders uses
                ' when it lists orders for a part.
                SelectedPartNumber = gviewMainViewParts.GetFocusedRowCellValue("ComponentNumber").ToString
                frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridParts").ItemKey = Me.SelectedPartItemStamp
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds JobsList from SelectedComponentItemStamp, not from the list index RefreshDataJobs
    ''' uses. It then rebinds the grid and copies the focused job's stamp into JobItemStampSelected
    ''' and the frame entry.
    ''' </summary>
    Private Sub procGetDataJobs(ByVal RemainSelection As Boolean)

        JobsList = New clsMAJobList(Me.SelectedComponentItemStamp,
                                    Vessel.DatabaseConnectionString,
                                    Vessel.VesselsConnectionString,
                                    frmZALVINIA.ZALVINIA.DisplayInactiveJobs)


        gridJobs.DataSource = JobsList
        gridJobs.MainView.RefreshData()

        If gviewMainViewJobs.FocusedRowHandle <> Integer.MinValue Then
            Try

                Me.JobItemStampSelected = gviewMainViewJobs.GetFocusedRowCellValue("ItemStamp").ToString
                frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = Me.JobItemStampSelected
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the work order list for SelectedComponentNumber and records the focused row's stamp
    ''' in the same way. A failed cell read leaves the previous selection in place.
    ''' </summary>
    Private Sub procGetDataWorkOrders(ByVal RemainSelection As Boolean)

        WorkOrdersList = New clsWOWorkOrderHeaderList(Me.SelectedComponentNumber,
                                                      True,
                                                      Vessel, False)

        gridWorkOrders.DataSource = WorkOrdersList
        gridWorkOrders.MainView.RefreshData()

        If gviewMainViewWorkOrders.FocusedRowHandle <> Integer.MinValue Then
            Try

                Me.WorkOrderItemStampSelected = gviewMainViewWorkOrders.GetFocusedRowCellValue("ItemStamp").ToString
                frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = Me.WorkOrderItemStampSelected
            Catch ex As Exception

            End Try

        End If

    End Sub


    ''' <summary>
    ''' IsPart chooses the constructor: SelectedPartNumber for a part, SelectedComponentNumber
    ''' otherwise. The matching number must therefore already be set when this runs.
    ''' </summary>
    Private Sub procGetDataRequisitionOrders(ByVal RemainSelection As Boolean, ByVal IsPart As Boolean)


        If IsPart = True Then

            RequisitionOrdersList = New clsRORequisitionOrderHeaderList(Vessel, SelectedPartNumber, True)

        Else

            RequisitionOrdersList = New clsRORequisitionOrderHeaderList(SelectedComponentNumber,
                                                                         True,
                                                                         Vessel, False)
        End If


        gridRequisitionOrders.DataSource = RequisitionOrdersList
        gridRequisitionOrders.MainView.RefreshData()

        ' As with the other grids, if no row is focused or a cell read fails,
        ' RequisitionOrderItemStampSelected and the frame entry stay as they were.
        If gviewMainViewRequisitionOrders.FocusedRowHandle <> Integer.MinValue Then
            Try

                Me.RequisitionOrderItemStampSelected = gviewMainViewRequisitionOrders.GetFocusedRowCellValue("ItemStamp").ToString
                frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = Me.RequisitionOrderItemStampSelected
            Catch ex As Exception

            End Try

        End If

    End Sub
#End Region

#End Region

#Region "Common Functions"

    ''' <summary>
    ''' Returns True when at least one direct child of the node has a true IsPart value; a node
    ''' without children gives False. Only one level is checked, scanning from the last child
    ''' backwards and stopping at the first part. For children [component, part], it returns True on
    ''' the first step.
    ''' </summary>
    Private Function funHasNodeParts(ByVal SelectedNode As DevExpress.XtraTreeList.Nodes.TreeListNode) As Boolean
        funHasNodeParts = False
        If SelectedNode.Nodes.Count = 0 Then
            funHasNodeParts = False
        Else
            For j As Integer = SelectedNode.Nodes.Count - 1 To 0 Step -1
                If CBool(SelectedNode.Nodes.Item(j)("IsPart")) Then
                    funHasNodeParts = True
                    Exit For
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Mirrors funHasNodeParts: returns True when any direct child is not a part. With children
    ''' [component, part], both helpers return True; with only parts, this one returns False.
    ''' </summary>
    Private Function funHasNodeComponents(ByVal SelectedNode As DevExpress.XtraTreeList.Nodes.TreeListNode) As Boolean
        funHasNodeComponents = False
        If SelectedNode.Nodes.Count = 0 Then
            funHasNodeComponents = False
        Else
            For j As Integer = SelectedNode.Nodes.Count - 1 To 0 Step -1
                If Not CBool(SelectedNode.Nodes.Item(j)("IsPart")) Then
                    funHasNodeComponents = True
                    Exit For
                End If
            Next
        End If

    End Function
#End Region

End Class
