' Routes the components manager's toolbar buttons and context menu items to shared proc routines,
' so each pair of entry points behaves the same. It also keeps the view layout (column width,
' splitter positions, font size step and language column visibility) in sync with
' SplittersPostionsFinal, restoring it from saved values when the form is first shown. Report and
' dialog windows open only when frmZALVINIA.ZALVINIA.ManageFrame allows another window under a key
' built from a prefix plus Vessel.ItemStamp. Copying a job or component stores a newly loaded
' object on frmZALVINIA, where other windows can reach it.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraGrid.Views.Base
Imports EvvotraFTP.net
Imports System.Net.Mail
Imports EvvotraZIP.NET
Imports OpenPop.Common
Imports OpenPop.Pop3
Imports DevExpress.Utils

Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Data

    Private Sub gviewMainViewRequisitionOrders_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewRequisitionOrders.FocusedRowChanged
        ' The previous cursor is saved so it can be put back after the lookups and the button
        ' refresh below.
        Dim CursorPrevious As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' The code treats Int32.MinValue as no data-source row behind the focus. A valid value
        ' indexes RequisitionOrdersList directly, so that list must keep the same order as the
        ' grid's data source. Sorting or filtering the view does not matter because this is a
        ' data-source index, not a visible row handle.
        If gviewMainViewRequisitionOrders.GetFocusedDataSourceRowIndex <> System.Int32.MinValue Then
            RequisitionOrderItemStampSelected = RequisitionOrdersList.Item(gviewMainViewRequisitionOrders.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            RequisitionOrderItemStampSelected = ""
        End If

        ' Records the selected order under "gridRequisitionOrders" in this vessel's "COMP" frame
        ' entry. When no row is focused, the stored key is the empty stamp.
        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = RequisitionOrderItemStampSelected

        ' The button set is rebuilt from the tree's currently selected node, and that node's
        ' "IsPart" value chooses between part and component behaviour. The node is looked up by
        ' SelectedComponentNodeIndex, not taken from the grid.
        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, CBool(treelistComponents.FindNodeByID(SelectedComponentNodeIndex)("IsPart")), False)

        Cursor.Current = CursorPrevious
    End Sub
    ''' <summary>
    ''' The menu item and the button below both run procViewWorkOrder.
    ''' </summary>
    Private Sub ViewWorkOrder_Click(sender As System.Object, e As System.EventArgs) Handles ViewWorkOrder.Click
        procViewWorkOrder()
    End Sub
    Private Sub cbtViewWorkOrder_Click(sender As System.Object, e As System.EventArgs) Handles cbtViewWorkOrder.Click
        procViewWorkOrder()
    End Sub
    ''' <summary>
    ''' Three entry points (this button and two menu items) create a work order through the same
    ''' routine.
    ''' </summary>
    Private Sub cbtNewWorkOrder_Click(sender As System.Object, e As System.EventArgs) Handles cbtNewWorkOrder.Click
        procNewWorkOrder()
    End Sub
    Private Sub NewWorkOrderWO_Click(sender As System.Object, e As System.EventArgs) Handles NewWorkOrderWO.Click
        procNewWorkOrder()
    End Sub
    Private Sub NewWorkOrderCOM_Click(sender As System.Object, e As System.EventArgs) Handles NewWorkOrderCOM.Click
        procNewWorkOrder()
    End Sub
    Private Sub cbtEditWorkOrder_Click(sender As System.Object, e As System.EventArgs) Handles cbtEditWorkOrder.Click
        procEditWorkOrder()
    End Sub
    Private Sub EditWorkOrder_Click(sender As System.Object, e As System.EventArgs) Handles EditWorkOrder.Click
        procEditWorkOrder()
    End Sub
    Private Sub DeleteWorkOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteWorkOrder.Click
        procDeleteWorkOrder()
    End Sub
    Private Sub cbtViewRequisitionOrder_Click(sender As System.Object, e As System.EventArgs) Handles cbtViewRequisitionOrder.Click
        procViewRequisitionOrder()
    End Sub
    Private Sub ViewRequisitionOrder_Click(sender As System.Object, e As System.EventArgs) Handles ViewRequisitionOrder.Click
        procViewRequisitionOrder()
    End Sub
    Private Sub cbtEditRequisitionOrder_Click(sender As System.Object, e As System.EventArgs) Handles cbtEditRequisitionOrder.Click
        procEditRequisitionOrder()
    End Sub
    Private Sub EditRequisitionOrder_Click(sender As System.Object, e As System.EventArgs) Handles EditRequisitionOrder.Click
        procEditRequisitionOrder()
    End Sub
    ''' <summary>
    ''' Adding the selected component to a requisition order starts with choosing the order, whether
    ''' from the button or from the menu.
    ''' </summary>
    Private Sub cbtAddComponentToRO_Click(sender As System.Object, e As System.EventArgs) Handles cbtAddComponentToRO.Click
        procSelectRequisitionOrder()
    End Sub
    Private Sub AddToRequisitionOrder_Click(sender As System.Object, e As System.EventArgs) Handles AddToRequisitionOrder.Click
        procSelectRequisitionOrder()
    End Sub
    Private Sub cbtOutOfStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOutOfStock.Click
        procOutOfStock()
    End Sub
    Private Sub OutOfStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutOfStock.Click
        procOutOfStock()
    End Sub
    ''' <summary>
    ''' The inventory in/out operation and the part transfer each have a button and a menu item that
    ''' share one routine.
    ''' </summary>
    Private Sub cbtInventarisationOperation_Click(sender As System.Object, e As System.EventArgs) Handles cbtInventarisationOperation.Click
        procInventarisationInOut()
    End Sub
    Private Sub cbtTransferPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtTransferPart.Click
        procTransferPart()
    End Sub
    Private Sub InventarisationOperation_Click(sender As System.Object, e As System.EventArgs) Handles InventarisationOperation.Click
        procInventarisationInOut()
    End Sub
    Private Sub TransferLoanPart_Click(sender As System.Object, e As System.EventArgs) Handles TransferLoanPart.Click
        procTransferPart()
    End Sub
    Private Sub chkExpandColapse_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkExpandColapse.CheckedChanged
        ' While flagFindingMode is set, check changes do not expand or collapse the tree, so the
        ' node state left by a search is kept.
        If Not flagFindingMode Then
            If chkExpandColapse.Checked Then
                treelistComponents.ExpandAll()
            Else
                treelistComponents.CollapseAll()
            End If
        End If
    End Sub
    Private Sub chkLanguageColumnVisible_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkLanguageColumnVisible.CheckedChanged

        ' The checkbox state is saved in Position6 in every case, even when the database language
        ' matches neither case below.
        SplittersPostionsFinal.Position6 = chkLanguageColumnVisible.Checked

        ' Only the title column in the other language is toggled. A Polish database shows or hides
        ' the English column, and an English database shows or hides the Uni column. Any other
        ' language changes no column.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                colTreeComponentTitleEng.Visible = chkLanguageColumnVisible.Checked
            Case "English"
                colTreeComponentTitleUni.Visible = chkLanguageColumnVisible.Checked
        End Select
    End Sub
    Private Sub cbtSmallBig_Click(sender As System.Object, e As System.EventArgs) Handles cbtSmallBig.Click

        ' Position5 cycles 0 → 1 → 2 → 0 (Small, Medium, Big). Each ratio is taken from the
        ' current size, so fonts stay at 100%, 110% or 125% of the base. For example, a 10 pt base
        ' goes 10 → 11 → 12.5 → 10. Values outside 0 to 2 leave the fonts unchanged.
        Select Case SplittersPostionsFinal.Position5
            Case 0
                'Small -> Medium
                colTreeComponentNumber.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentNumber.AppearanceCell.Font.FontFamily, colTreeComponentNumber.AppearanceCell.Font.Size * 110 / 100)
                colTreeComponentTitleUni.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentTitleUni.AppearanceCell.Font.FontFamily, colTreeComponentTitleUni.AppearanceCell.Font.Size * 110 / 100)
                colTreeComponentTitleEng.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentTitleEng.AppearanceCell.Font.FontFamily, colTreeComponentTitleEng.AppearanceCell.Font.Size * 110 / 100)

                SplittersPostionsFinal.Position5 = 1
            Case 1
                'Medium -> Big
                colTreeComponentNumber.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentNumber.AppearanceCell.Font.FontFamily, colTreeComponentNumber.AppearanceCell.Font.Size * 125 / 110)
                colTreeComponentTitleUni.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentTitleUni.AppearanceCell.Font.FontFamily, colTreeComponentTitleUni.AppearanceCell.Font.Size * 125 / 110)
                colTreeComponentTitleEng.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentTitleEng.AppearanceCell.Font.FontFamily, colTreeComponentTitleEng.AppearanceCell.Font.Size * 125 / 110)

                SplittersPostionsFinal.Position5 = 2
            Case 2
                'Big -> Small
                colTreeComponentNumber.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentNumber.AppearanceCell.Font.FontFamily, colTreeComponentNumber.AppearanceCell.Font.Size * 100 / 125)
                colTreeComponentTitleUni.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentTitleUni.AppearanceCell.Font.FontFamily, colTreeComponentTitleUni.AppearanceCell.Font.Size * 100 / 125)
                colTreeComponentTitleEng.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentTitleEng.AppearanceCell.Font.FontFamily, colTreeComponentTitleEng.AppearanceCell.Font.Size * 100 / 125)

                SplittersPostionsFinal.Position5 = 0
        End Select
    End Sub
    Private Sub mnuPrintComponentsTree_Click(sender As System.Object, e As System.EventArgs) Handles mnuPrintComponentsTree.Click
        Dim CursorPrevious As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' The document must exist before AutoFitToPagesWidth is set, which scales the tree to one
        ' page wide. The preview takes the main form's look and feel.
        PrintableComponentComponentsTree.CreateDocument()
        PrintableComponentComponentsTree.PrintingSystem.Document.AutoFitToPagesWidth = 1
        PrintableComponentComponentsTree.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

        Cursor.Current = CursorPrevious
    End Sub
    Private Sub mnuPrintRunHoursCounters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintRunHoursCounters.Click
        ' The run hours report is built for this vessel and shown in a ribbon preview without any
        ' window-count check.
        Dim RunHoursList As New repRunHoursList(Vessel)
        Dim RepTool As New ReportPrintTool(RunHoursList, False)
        RepTool.ShowRibbonPreview()
    End Sub
    Private Sub mnuPrintPartsLabels_Click(sender As Object, e As EventArgs) Handles mnuPrintPartsLabels.Click
        ' ManageFrame decides whether a labels window for this vessel may open. The dialog is
        ' built for all parts with an empty last argument, and it is shown modeless with this form
        ' as owner.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "LABEPRI" & Vessel.ItemStamp, 1, "View") Then
            Dim dlgPrintout As New dlgPrintoutLabels(Vessel, "AllParts", "")
            dlgPrintout.Owner = Me
            dlgPrintout.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub frmComponentsManager_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown

        ' GetFormSize returns the saved layout. In each block below, -1 means no saved value: the
        ' control keeps its designer value, and that value is written back into
        ' SplittersPostionsInitial.
        SplittersPostionsInitial = GetFormSize(Me, False)
        SplittersPostionsFinal = SplittersPostionsInitial

        With SplittersPostionsInitial
            If .Position1 <> -1 Then
                colTreeComponentNumber.Width = .Position1
            Else
                .Position1 = colTreeComponentNumber.Width
            End If

            If .Position2 <> -1 Then
                splitComponentsTree.SplitterPosition = .Position2
            Else
                .Position2 = splitComponentsTree.SplitterPosition
            End If

            If .Position3 <> -1 Then
                splitTables.SplitterPosition = .Position3
            Else
                .Position3 = splitTables.SplitterPosition
            End If

            ' Unlike the click cycle, a saved size is applied in one step from the base font:
            ' 110/100 for Medium and 125/100 for Big. For example, a 10 pt base becomes 12.5 pt
            ' directly for Position5 = 2.
            If .Position5 <> -1 Then
                Select Case .Position5
                    Case 0
                        SplittersPostionsFinal.Position5 = 0
                    Case 1
                        'Medium
                        colTreeComponentNumber.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentNumber.AppearanceCell.Font.FontFamily, colTreeComponentNumber.AppearanceCell.Font.Size * 110 / 100)
                        colTreeComponentTitleUni.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentTitleUni.AppearanceCell.Font.FontFamily, colTreeComponentTitleUni.AppearanceCell.Font.Size * 110 / 100)
                        colTreeComponentTitleEng.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentTitleEng.AppearanceCell.Font.FontFamily, colTreeComponentTitleEng.AppearanceCell.Font.Size * 110 / 100)

                        SplittersPostionsFinal.Position5 = 1
                    Case 2
                        'Big
                        colTreeComponentNumber.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentNumber.AppearanceCell.Font.FontFamily, colTreeComponentNumber.AppearanceCell.Font.Size * 125 / 100)
                        colTreeComponentTitleUni.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentTitleUni.AppearanceCell.Font.FontFamily, colTreeComponentTitleUni.AppearanceCell.Font.Size * 125 / 100)
                        colTreeComponentTitleEng.AppearanceCell.Font = New System.Drawing.Font(colTreeComponentTitleEng.AppearanceCell.Font.FontFamily, colTreeComponentTitleEng.AppearanceCell.Font.Size * 125 / 100)


                        SplittersPostionsFinal.Position5 = 2
                End Select
            Else
                ' When no size is saved, the size step starts at Small, so the first click moves
                ' to Medium.
                SplittersPostionsFinal.Position5 = 0
            End If

            If .Position6 <> -1 Then
                ' Setting Checked raises CheckedChanged whenever the value differs from the
                ' current one. That handler applies the column visibility and stores Position6.
                chkLanguageColumnVisible.Checked = .Position6
            Else
                .Position6 = chkLanguageColumnVisible.Checked
            End If
        End With

        ' The loading flag is cleared only after every saved layout value has been applied.
        flagLoadingData = False
    End Sub
    Private Sub mnuAutomationReport_Click(sender As System.Object, e As System.EventArgs) Handles mnuAutomationReport.Click
        ' ManageFrame runs before the frame entry is read. The seeding below depends on
        ' OpenedInstances and ItemSelectedKeys for the "AUTOMA" key, and it happens even when
        ' Allowed is False.
        Dim Allowed As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "AUTOMA" & Vessel.ItemStamp, 1, "View")

        'Create empty component's JobsList
        If frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            ' The first open instance gets an empty "gridJobs" key (blank stamp, False) if the
            ' entry holds no keys yet. An existing key is never overwritten.
            frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridJobs", New clsItemSelectedKey("gridJobs", "", False))
        End If

        If Allowed Then
            Dim frmView As New frmAutomationReport(Vessel)
            frmView.Owner = Me
            frmView.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub mnuMegatestReport_Click(sender As System.Object, e As System.EventArgs) Handles mnuMegatestReport.Click
        ' Follows the same steps as the automation report, under the "MEGATE" key: it checks,
        ' seeds an empty "gridJobs" key for the first instance, then opens the window or shows the
        ' limit message.
        Dim Allowed As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "MEGATE" & Vessel.ItemStamp, 1, "View")

        'Create empty component's JobsList
        If frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridJobs", New clsItemSelectedKey("gridJobs", "", False))
        End If

        If Allowed Then
            Dim frmView As New frmMegatestReport(Vessel)
            frmView.Owner = Me
            frmView.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub mnuTransactionsReport_Click(sender As System.Object, e As System.EventArgs) Handles mnuTransactionsReport.Click
        ' The transactions dialog opens only if ManageFrame allows another "TRREDLG" window for
        ' this vessel. It receives just the vessel.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRREDLG" & Vessel.ItemStamp, 1, "View") Then
            Dim dlgPrintout As New dlgPrintoutTransactions(Vessel)
            dlgPrintout.Owner = Me
            dlgPrintout.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub mnuTransfersLoans_Click(sender As System.Object, e As System.EventArgs) Handles mnuTransfersLoans.Click
        ' Follows the same order as the report menus, but the seeded key is "gridTransfers" under
        ' "LOGTNS".
        Dim Allowed As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGTNS" & Vessel.ItemStamp, 1, "View")

        'Create empty Transfers list
        If frmZALVINIA.ZALVINIA.Frames("LOGTNS" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGTNS" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGTNS" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridTransfers", New clsItemSelectedKey("gridTransfers", "", False))
        End If

        If Allowed Then
            Dim frmView As New frmTransfersManager(Vessel)
            frmView.Owner = Me
            frmView.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub richTechnicalDescription_DoubleClick(sender As System.Object, e As System.EventArgs) Handles richTechnicalDescription.DoubleClick
        ' The dialog receives the rich edit control itself with the "ComponentDescription"
        ' context, in "View" mode. It is modal and owned by this form.
        Dim dlgNotesRtf As New dlgNotesRtf(richTechnicalDescription, Vessel, "ComponentDescription", "View")
        dlgNotesRtf.ShowDialog(Me)
    End Sub
    Private Sub richNotes_DoubleClick(sender As System.Object, e As System.EventArgs) Handles richNotes.DoubleClick
        ' Works like the description dialog, but passes the notes control with the
        ' "ComponentNotes" context.
        Dim dlgNotesRtf As New dlgNotesRtf(richNotes, Vessel, "ComponentNotes", "View")
        dlgNotesRtf.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' The exchange action has a button and a menu item that run the same routine.
    ''' </summary>
    Private Sub cbtExchangeComponent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtExchangeComponent.Click
        procExchangeComponent()
    End Sub
    Private Sub ExchangeComponentCOM_Click(sender As System.Object, e As System.EventArgs) Handles ExchangeComponentCOM.Click
        procExchangeComponent()
    End Sub
    ''' <summary>
    ''' The replace action also has a button and a menu item that share one routine.
    ''' </summary>
    Private Sub cbtReplaceComponent_Click_1(sender As System.Object, e As System.EventArgs) Handles cbtReplaceComponent.Click
        procReplaceComponent()
    End Sub
    Private Sub ReplaceComponentCOM_Click_1(sender As System.Object, e As System.EventArgs) Handles ReplaceComponentCOM.Click
        procReplaceComponent()
    End Sub
    Private Sub CopyJobCOM_Click(sender As System.Object, e As System.EventArgs) Handles CopyJobCOM.Click
        ' With no job selected nothing happens, and any earlier copy on frmZALVINIA is kept.
        If JobItemStampSelected <> "" Then
            ' The copy is held on frmZALVINIA, so it can be pasted from another window. It is loaded
            ' again from the vessel databases by its stamp.
            frmZALVINIA.JobCopied = New clsMAJob(JobItemStampSelected, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
        End If
    End Sub
    Private Sub CopyComponentCOM_Click(sender As System.Object, e As System.EventArgs) Handles CopyComponentCOM.Click
        ' An empty stamp skips the copy and keeps any previous one. Otherwise the component is
        ' loaded again from both connection strings, in the database language, with two True
        ' flags.
        If SelectedComponentItemStamp <> "" Then
            frmZALVINIA.ComponentCopied = New clsMAComponent(SelectedComponentItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
        End If
    End Sub
End Class
