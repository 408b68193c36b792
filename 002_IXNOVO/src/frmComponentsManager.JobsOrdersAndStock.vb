' These handlers serve the components manager's jobs, work orders, requisition orders, stock moves
' and run hours. Most first read the focused grid row's ItemStamp into a form-level field, using
' an empty string when no row is focused. Dialogs open only after ManageFrame agrees for a frame
' key made of a prefix plus the vessel's ItemStamp. The chosen key is also written into the shared
' frame registry under "COMP" plus that stamp, and the grid refresh then reads it back. Delete and
' cancel ask the user first, persist through the list item, and refresh only when the update
' returns 1.
Imports IXNOVO.modMain
Imports IXNOVO.modCls
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports IXNOVO.modJson
Imports IXNOVO.clsRequestResponseActivity
Imports System.Environment
Imports IXNOVO.frmMailViewer
Imports DevExpress.XtraSplashScreen
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Data.SqlClient

Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Reads the focused job before asking the user, so the stamp is already saved for
    ''' RefreshDataJobs after the row is gone. A "No" answer or an update result other than 1 both
    ''' end with the same "not deleted" message.
    ''' </summary>
    Private Sub procDeleteJob()
        ' The wait cursor covers only the row lookup and is put back before the confirmation box
        ' appears.
        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        ' The grid returns Integer.MinValue when no row is focused; that index must never be used
        ' on JobsList.
        If gviewMainViewJobs.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            JobItemStampSelected = JobsList(gviewMainViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            JobItemStampSelected = ""
        End If
        Cursor.Current = currentCursor
        If XtraMessageBox.Show("Delete selected job?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The focused index is read again after the prompt, and AndAlso keeps JobsList from
            ' being indexed with Integer.MinValue. UpdateDelete must return exactly 1 to count as
            ' success.
            If gviewMainViewJobs.GetFocusedDataSourceRowIndex <> Integer.MinValue AndAlso (JobsList(gviewMainViewJobs.GetFocusedDataSourceRowIndex).UpdateDelete(False, "")) = 1 Then
                RefreshDataJobs(JobItemStampSelected, "Delete")
                ' The third argument is fixed at False here, while the work order cancel reads it
                ' from the tree node's IsPart column.
                procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, False, False)
            Else
                XtraMessageBox.Show("Job not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Job not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens a new job report for the component at SelectedComponentListIndex. The "JREPDLG" frame
    ''' allows one editable instance per vessel, so a second request gets the message instead.
    ''' </summary>
    Private Sub procUnexpectedJob()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "New") = True Then
            Dim dlgJobReportNewEditDialog As New dlgJobReportNewEdit(ComponentList(SelectedComponentListIndex), Vessel, "New", "ComponentsManager")
            ' Setting Owner makes the modeless dialog appear in this form's OwnedForms, which
            ' AddToOpenedRequisitionOrder relies on for requisition dialogs.
            dlgJobReportNewEditDialog.Owner = Me
            dlgJobReportNewEditDialog.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the focused work order read-only. Unlike job deletion, this does not re-check the
    ''' focus after the lookup, so an empty stamp is passed on when nothing is focused.
    ''' </summary>
    Private Sub procViewWorkOrder()
        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        If gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            WorkOrderItemStampSelected = WorkOrdersList(gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            WorkOrderItemStampSelected = ""
        End If
        Cursor.Current = currentCursor
        ' Stores the selection in the shared registry before the frame check, so the key is
        ' recorded even when no window opens.
        frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = WorkOrderItemStampSelected
        ' enumMultiInstancesNoEditable lets several work order windows be open at once, unlike the
        ' single-instance requisition dialogs.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WODLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumMultiInstancesNoEditable, "View") = True Then
            Dim workOrderSelectedWO As New clsWOWorkOrderHeader(Vessel, WorkOrderItemStampSelected, True, False)
            ' Both read marks are written before RefreshDataWorkOrders runs, so the refresh reads
            ' the grid after they are saved. The second mark uses the current user's first and
            ' last names.
            workOrderSelectedWO.SetAsReaded(Vessel.DBSystem)
            workOrderSelectedWO.SetAsReadedTechnicalManager(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName)
            ' The key is read back from the registry rather than from WorkOrderItemStampSelected.
            ' This is the same value written a few lines above.
            RefreshDataWorkOrders(frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey, "Edit")
            Dim dlgNewWODialog As New dlgWorkOrderNewEdit(workOrderSelectedWO, Vessel, "View", "ComponentsManager")
            dlgNewWODialog.Owner = Me
            dlgNewWODialog.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The new header is built from a component number rather than an ItemStamp. flagSelectingMode
    ''' decides whether that number comes from the selected component or the selected spare part.
    ''' Only "Component" and "Part" open a dialog.
    ''' </summary>
    Private Sub procNewWorkOrder()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WODLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumMultiInstancesNoEditable, "New") = True Then
            Select Case flagSelectingMode
                Case "Component"
                    ' Also passes the vessel's database language, whereas view and edit pass True
                    ' as the third argument.
                    Dim componentSelectedWO As New clsWOWorkOrderHeader(Vessel, ComponentList.Item(SelectedComponentListIndex).ComponentNumber, Vessel.VesselStatus.DBLanguage, False)
                    Dim dlgNewWODialog As New dlgWorkOrderNewEdit(componentSelectedWO, Vessel, "New", "ComponentsManager")
                    dlgNewWODialog.Owner = Me
                    dlgNewWODialog.Show()
                Case "Part"
                    Dim partSelectedWO As New clsWOWorkOrderHeader(Vessel, SparePartsList.Item(SelectedPartListIndex).ComponentNumber, Vessel.VesselStatus.DBLanguage, False)
                    Dim dlgNewWODialog As New dlgWorkOrderNewEdit(partSelectedWO, Vessel, "New", "ComponentsManager")
                    dlgNewWODialog.Owner = Me
                    dlgNewWODialog.Show()
            End Select
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same steps as procViewWorkOrder, but the frame and the dialog use "Edit" mode. Opening for
    ''' edit also marks the order as read.
    ''' </summary>
    Private Sub procEditWorkOrder()
        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        If gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            WorkOrderItemStampSelected = WorkOrdersList(gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            WorkOrderItemStampSelected = ""
        End If
        Cursor.Current = currentCursor
        frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = WorkOrderItemStampSelected
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WODLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumMultiInstancesNoEditable, "Edit") = True Then
            Dim workOrderSelectedWO As New clsWOWorkOrderHeader(Vessel, WorkOrderItemStampSelected, True, False)
            workOrderSelectedWO.SetAsReaded(Vessel.DBSystem)
            workOrderSelectedWO.SetAsReadedTechnicalManager(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName)
            RefreshDataWorkOrders(frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey, "Edit")
            Dim dlgNewWODialog As New dlgWorkOrderNewEdit(workOrderSelectedWO, Vessel, "Edit", "ComponentsManager")
            dlgNewWODialog.Owner = Me
            dlgNewWODialog.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Cancels rather than deletes: the cached list item's StatusGeneral is set to "Canceled" and
    ''' then saved with UpdateEdit. The refresh runs only on a return value of 1.
    ''' </summary>
    Private Sub procDeleteWorkOrder()
        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        If gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            WorkOrderItemStampSelected = WorkOrdersList(gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            WorkOrderItemStampSelected = ""
        End If
        Cursor.Current = currentCursor
        If XtraMessageBox.Show("Cancel selected work order?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The status is changed on the in-memory object first, because UpdateEdit persists
            ' whatever that object currently holds.
            If gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue Then WorkOrdersList(gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex).StatusGeneral = "Canceled"
            If gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue AndAlso WorkOrdersList(gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex).UpdateEdit(False, "") = 1 Then
                RefreshDataWorkOrders(WorkOrderItemStampSelected, "Cancel")
                ' FindNodeByID uses SelectedComponentNodeIndex, and that node's IsPart cell is
                ' converted with CBool. A missing node or an empty cell would fail here.
                procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, CBool(treelistComponents.FindNodeByID(SelectedComponentNodeIndex)("IsPart")), False)
            Else
                XtraMessageBox.Show("Work order not canceled.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Work order not canceled.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the focused requisition order for viewing. It follows the work order pattern, except
    ''' that the RODLG frame allows only one editable instance.
    ''' </summary>
    Private Sub procViewRequisitionOrder()
        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        If gviewMainViewRequisitionOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            RequisitionOrderItemStampSelected = RequisitionOrdersList(gviewMainViewRequisitionOrders.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            RequisitionOrderItemStampSelected = ""
        End If
        Cursor.Current = currentCursor
        frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = RequisitionOrderItemStampSelected
        Dim dlgRODialogOpened As Boolean
        ' The ManageFrame result is stored first because the registry setup below runs whether or
        ' not the window is allowed.
        dlgRODialogOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "RODLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "View")
        ' On the first open instance, when the RODLG frame has no selection keys yet, an empty
        ' "gridROItems" key is added. Later opens leave the existing keys alone, so the key is
        ' never added twice.
        If frmZALVINIA.ZALVINIA.Frames("RODLG" + Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("RODLG" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("RODLG" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridROItems", New clsItemSelectedKey("gridROItems", "", False))
        End If
        If dlgRODialogOpened = True Then
            Dim selectedRO As New clsRORequisitionOrderHeader(Vessel, RequisitionOrderItemStampSelected, True, False)
            selectedRO.SetAsReaded(Vessel.DBSystem)
            selectedRO.SetAsReadedTechnicalManager(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName)
            RefreshDataRequisitionOrders(frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey, "Edit")
            ' SelectedPartNumber is passed along with the order, so the dialog receives the part
            ' chosen in this manager.
            Dim RONewEditDialog As New dlgRequisitionOrderNewEdit(selectedRO, Vessel, SelectedPartNumber, "View", "ComponentsManager")
            RONewEditDialog.Owner = Me
            RONewEditDialog.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Identical to procViewRequisitionOrder except for "Edit" mode in both the frame request and
    ''' the dialog, and the message caption.
    ''' </summary>
    Private Sub procEditRequisitionOrder()
        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        If gviewMainViewRequisitionOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            RequisitionOrderItemStampSelected = RequisitionOrdersList(gviewMainViewRequisitionOrders.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            RequisitionOrderItemStampSelected = ""
        End If
        Cursor.Current = currentCursor
        frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = RequisitionOrderItemStampSelected
        Dim dlgRODialogOpened As Boolean
        dlgRODialogOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "RODLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "Edit")
        If frmZALVINIA.ZALVINIA.Frames("RODLG" + Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("RODLG" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("RODLG" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridROItems", New clsItemSelectedKey("gridROItems", "", False))
        End If
        If dlgRODialogOpened = True Then
            Dim selectedRO As New clsRORequisitionOrderHeader(Vessel, RequisitionOrderItemStampSelected, True, False)
            selectedRO.SetAsReaded(Vessel.DBSystem)
            selectedRO.SetAsReadedTechnicalManager(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName)
            RefreshDataRequisitionOrders(frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey, "Edit")
            Dim RONewEditDialog As New dlgRequisitionOrderNewEdit(selectedRO, Vessel, SelectedPartNumber, "Edit", "ComponentsManager")
            RONewEditDialog.Owner = Me
            RONewEditDialog.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Component manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the requisition order picker for SelectedPartNumber. Only one picker per vessel is
    ''' allowed, so a second request reports that it is already open.
    ''' </summary>
    Private Sub procSelectRequisitionOrder()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROSDLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "New") = True Then
            Dim dlgRODialog As New dlgRequisitionOrderSelect(Vessel, SelectedPartNumber)
            dlgRODialog.Owner = Me
            dlgRODialog.Show()
        Else
            XtraMessageBox.Show("Selection window already opened.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Public entry point that starts a new requisition order for SelectedPartNumber in the given
    ''' language. It seeds the "gridROItems" key in the same way as the view and edit handlers.
    ''' </summary>
    Public Sub AddToNewRequisitionOrder(ByVal Language As String)
        Dim dlgRODialogOpened As Boolean
        dlgRODialogOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "RODLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "New")
        If frmZALVINIA.ZALVINIA.Frames("RODLG" + Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("RODLG" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("RODLG" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridROItems", New clsItemSelectedKey("gridROItems", "", False))
        End If
        If dlgRODialogOpened = True Then
            Dim newRO As New clsRORequisitionOrderHeader(Vessel, SelectedPartNumber, Language, False)
            ' This constructor takes no part number and adds a trailing False, unlike the view and
            ' edit calls.
            Dim RONewEditDialog As New dlgRequisitionOrderNewEdit(newRO, Vessel, "New", "ComponentsManager", False)
            RONewEditDialog.Owner = Me
            RONewEditDialog.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Adds the part at SelectedPartListIndex to every open requisition edit dialog. Windows are
    ''' matched by caption: for example, a vessel named V matches "V - components manager". Each
    ''' match is searched one level down for dialogs it owns directly, and two levels down for
    ''' dialogs owned by an owned frmRequisitionOrdersManager. If no such dialog is open, nothing
    ''' happens.
    ''' </summary>
    Public Sub AddToOpenedRequisitionOrder()
        For i As Integer = 0 To Application.OpenForms.Count - 1
            ' Every components manager for the same vessel matches. Each of them receives the part
            ' taken from this instance's SparePartsList, not from its own list.
            If Application.OpenForms.Item(i).Text = Vessel.VesselName + " - components manager" Then
                For j As Integer = 0 To CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.Count - 1
                    ' Owned forms are recognised by Form.Name, not by type, and are then cast to
                    ' call AddNewPartItem.
                    If CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms(j).Name = "dlgRequisitionOrderNewEdit" Then
                        CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms(j), dlgRequisitionOrderNewEdit).AddNewPartItem(SparePartsList(SelectedPartListIndex))
                    ElseIf CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms(j).Name = "frmRequisitionOrdersManager" Then
                        For k As Integer = 0 To CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms(j), frmRequisitionOrdersManager).OwnedForms.Count - 1
                            If CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms(j), frmRequisitionOrdersManager).OwnedForms(k).Name = "dlgRequisitionOrderNewEdit" Then
                                CType(CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms(j), frmRequisitionOrdersManager).OwnedForms(k), dlgRequisitionOrderNewEdit).AddNewPartItem(SparePartsList(SelectedPartListIndex))
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Takes the selected spare part out of stock through a modal dialog. The "STOCDLG" frame key
    ''' is shared with procInventarisationInOut, so only one of the two stock dialogs can be open
    ''' per vessel.
    ''' </summary>
    Private Sub procOutOfStock()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "STOCDLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "New") = True Then
            Dim dlgStockOutIn As New dlgPartOutReturnStock(SparePartsList(SelectedPartListIndex), Vessel, "OutOfStock")
            ' ShowDialog(Me) blocks this form until the stock dialog closes.
            dlgStockOutIn.ShowDialog(Me)
        Else
            XtraMessageBox.Show("Operation dialog already opened.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same dialog as procOutOfStock, opened in "ReturnToStock" mode.
    ''' </summary>
    Private Sub procInventarisationInOut()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "STOCDLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "New") = True Then
            Dim dlgStockOutIn As New dlgPartOutReturnStock(SparePartsList(SelectedPartListIndex), Vessel, "ReturnToStock")
            dlgStockOutIn.ShowDialog(Me)
        Else
            XtraMessageBox.Show("Operation dialog already opened.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Builds the transfer from SelectedPartItemStamp rather than from the list index. It also
    ''' passes both connection strings and the vessel name, then shows the transfer dialog modally.
    ''' </summary>
    Private Sub procTransferPart()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRANDLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "New") = True Then
            Dim partTransfer As New clsMATransfer(SelectedPartItemStamp, Vessel.VesselStatus.DBLanguage, Vessel.VesselsConnectionString, Vessel.DatabaseConnectionString, Vessel.VesselName, False)
            Dim TransferNewEdit As New dlgTransferPARTNewEdit(partTransfer, Vessel, "New", "ComponentsManager")
            TransferNewEdit.ShowDialog(Me)
        Else
            XtraMessageBox.Show("Transfer dialog already opened.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens a modal dialog that sets run hours for the component at SelectedComponentListIndex;
    ''' one instance per vessel.
    ''' </summary>
    Private Sub procRunHoursSet()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "RUNDLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "Edit") = True Then
            Dim dlgAddHours As New dlgRunHoursSet(ComponentList(SelectedComponentListIndex), Vessel)
            dlgAddHours.ShowDialog(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Both exchange and replace work on SelectedComponentNumber and use separate frame keys,
    ''' "ECODLG" and "RCODLG". Each dialog is modal.
    ''' </summary>
    Private Sub procExchangeComponent()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ECODLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "Edit") = True Then
            Dim exchangeComponentDialog As New dlgExchangeComponent(SelectedComponentNumber, Vessel)
            exchangeComponentDialog.ShowDialog(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    Private Sub procReplaceComponent()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "RCODLG" + Vessel.ItemStamp, enumeratorAccessLevel.enumOnlyOneInstanceEditable, "Edit") = True Then
            Dim replaceComponentDialog As New dlgReplaceComponent(SelectedComponentNumber, Vessel)
            replaceComponentDialog.ShowDialog(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Adds hours by loading a fresh component from the database rather than changing the cached
    ''' list item. The total is saved with UpdateEditRunHours, and the cached entry is then reloaded
    ''' so the grid shows it. For example, 1200 hours plus 50 is stored as 1250. There is no range
    ''' check, so a negative value lowers the total.
    ''' </summary>
    Private Sub procRunHoursAdd(RunHoursNumberToAdd As Integer, IncludeTree As Boolean)
        Dim ComponentChildRunHoursList As clsMAComponentList
        Dim ComponentRunHoursSelected As clsMAComponent
        Dim ComponentChild As clsMAComponent
        Dim Status As Integer = 0
        ComponentRunHoursSelected = New clsMAComponent(SelectedComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
        ' Components without run-hour tracking are skipped. Their children are still updated when
        ' IncludeTree is True.
        If ComponentRunHoursSelected.IsRunHours = True Then
            ComponentRunHoursSelected.RunHours = ComponentRunHoursSelected.RunHours + RunHoursNumberToAdd
            ComponentRunHoursSelected.UpdateEditRunHours()
            ComponentList.Item(SelectedComponentListIndex).LoadByNumber(SelectedComponentNumber)
        End If

        If IncludeTree = True Then
            ' The child list is built from SelectedComponentNumber, and each child that tracks run
            ' hours gets the same increment and its own save.
            ComponentChildRunHoursList = New clsMAComponentList(SelectedComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, False)

            For Componentindex As Integer = 0 To ComponentChildRunHoursList.Count - 1
                If ComponentChildRunHoursList.Item(Componentindex).IsRunHours = True Then
                    ComponentChild = ComponentChildRunHoursList.Item(Componentindex)
                    ComponentChild.RunHours = ComponentChild.RunHours + RunHoursNumberToAdd
                    Status = Status + ComponentChildRunHoursList.Item(Componentindex).UpdateEditRunHours
                End If
            Next

            ' Refreshes the cached entries whose number starts with the same first character as
            ' the selected one and that are run-hour components, not parts. For example, selecting
            ' "3.2" reloads every such entry beginning with "3", which can include components
            ' outside the updated tree. An empty ComponentNumber on either side would make
            ' Substring(0, 1) throw.
            For Componentindex As Integer = 0 To ComponentList.Count - 1
                If ComponentList.Item(Componentindex).ComponentNumber.Substring(0, 1) = SelectedComponentNumber.Substring(0, 1) And ComponentList.Item(Componentindex).IsPart = False And ComponentList.Item(Componentindex).IsRunHours = True Then
                    ComponentList.Item(Componentindex).LoadByNumber(ComponentList.Item(Componentindex).ComponentNumber)
                End If
            Next
        End If
    End Sub

End Class
