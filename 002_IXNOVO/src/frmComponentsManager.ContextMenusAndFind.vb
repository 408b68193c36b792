' Handles the components manager's context-menu commands and its find box. Each window command
' asks frmZALVINIA.ZALVINIA.ManageFrame to open a frame under a key made of a prefix plus
' Vessel.ItemStamp, then shows an owned child form or a "Can't open more windows." message when
' the request is refused. Lock and unlock commands set IsLocked on components, save each through
' UpdateEdit and copy the flag into the treelistComponents node, for one node, its ancestor chain,
' a freshly loaded subtree or every short component number. The find box drives procFindItems,
' which clears the per-type find lists, refills those enabled by the flagFind fields, turns each
' hit into a clsSearchItem and binds the result to gridSearch. Helpers parse part numbers, mark
' found entries in the tree and parts grid, and open job dialogs from the jobs grid or from the
' search selection.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Events - Context Menus"

    ''' <summary>
    ''' Opens the log reports window for this vessel. The frame key "LOGREP" &amp; Vessel.ItemStamp
    ''' gives each vessel its own frame entry.
    ''' </summary>
    Private Sub mnuLogReports_Click(sender As Object, e As EventArgs) Handles mnuLogReports.Click

        Dim blnOpened As Boolean
        ' ManageFrame decides whether another window may open. Its Boolean result alone chooses
        ' between showing the form and showing the message below.
        blnOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Vessel.ItemStamp, 1, "View")

        ' The Frames entry is read only after the ManageFrame call. When exactly one instance is
        ' open and it has no selection keys yet, an empty "gridLR" key is seeded. This step runs
        ' whether or not the open request succeeded.
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New clsItemSelectedKey("gridLR", "", False))
        End If

        If blnOpened Then
            ' The child is given Me as Owner and shown modelessly, so this form keeps running
            ' while the log window is open.
            Dim childFormLRC As New frmLogReports(Vessel, "LogReports")
            childFormLRC.Owner = Me
            childFormLRC.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Follows the same pattern as mnuLogReports_Click, but with the "LOGTRA" frame prefix and a
    ''' seeded "gridLT" key.
    ''' </summary>
    Private Sub mnuLogTransactions_Click(sender As Object, e As EventArgs) Handles mnuLogTransactions.Click

        Dim blnOpened As Boolean
        blnOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGTRA" & Vessel.ItemStamp, 1, "View")

        ' The key is seeded only for the first open instance with an empty key collection, so
        ' later instances keep whatever selection key is already stored.
        If frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLT", New clsItemSelectedKey("gridLT", "", False))
        End If

        If blnOpened Then
            Dim childFormLT As New frmLogTransactions(Vessel)
            childFormLT.Owner = Me
            childFormLT.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Follows the same pattern as mnuLogReports_Click, but with the "LOGCOM" frame prefix and a
    ''' seeded "gridLC" key.
    ''' </summary>
    Private Sub mnuLogComponents_Click(sender As Object, e As EventArgs) Handles mnuLogComponents.Click

        Dim blnOpened As Boolean
        blnOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGCOM" & Vessel.ItemStamp, 1, "View")

        If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLC", New clsItemSelectedKey("gridLC", "", False))
        End If

        If blnOpened Then
            Dim childFormLC As New frmLogComponents(Vessel)
            childFormLC.Owner = Me
            childFormLC.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Opens the parts printout for the whole vessel. No selection key is seeded for printout
    ''' frames.
    ''' </summary>
    Private Sub mnuPrintListOfParts_Click(sender As Object, e As EventArgs) Handles mnuPrintListOfParts.Click

        ' This uses the same "PARTPRI" frame key as mnuPrintListOfPartsForComponent_Click, so both
        ' commands are counted against one frame entry.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "PARTPRI" & Vessel.ItemStamp, 1, "View") = True Then
            Dim childFormParts As New frmPrintoutParts(Vessel)
            childFormParts.Owner = Me
            childFormParts.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Opens the components printout under its own "COMPPRI" frame key.
    ''' </summary>
    Private Sub mnuPrintListOfComponents_Click(sender As Object, e As EventArgs) Handles mnuPrintListOfComponents.Click

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "COMPPRI" & Vessel.ItemStamp, 1, "View") = True Then
            Dim childFormComponents As New frmPrintoutComponents(Vessel)
            childFormComponents.Owner = Me
            childFormComponents.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub
    ''' <summary>
    ''' Opens the parts printout limited to the selected component: SelectedComponentNumber is
    ''' passed in front of Vessel.
    ''' </summary>
    Private Sub mnuPrintListOfPartsForComponent_Click(sender As Object, e As EventArgs) Handles mnuPrintListOfPartsForComponent.Click

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "PARTPRI" & Vessel.ItemStamp, 1, "View") = True Then
            Dim childFormParts As New frmPrintoutParts(SelectedComponentNumber, Vessel)
            childFormParts.Owner = Me
            childFormParts.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Locks the single selected component. It first finds the component in ComponentList by its
    ''' number, using a linear scan that stops at the first match.
    ''' </summary>
    Private Sub popmnuLockComponent_Click(sender As Object, e As EventArgs) Handles popmnuLockComponent.Click

        Dim ComponentListIndex As Integer
        ' -1 means no match was found. In that case nothing is saved and the tree is left
        ' unchanged.
        ComponentListIndex = -1
        For i As Integer = 0 To ComponentList.Count - 1
            If ComponentList(i).ComponentNumber = SelectedComponentNumber Then
                ComponentListIndex = i
                Exit For
            End If
        Next i

        If ComponentListIndex <> -1 Then
            ComponentList(ComponentListIndex).IsLocked = True
            ' The component is saved first. The tree node is then updated from the stored IsLocked
            ' value, so the grid shows what the object now holds.
            ComponentList(ComponentListIndex).UpdateEdit(False, "")
            ' The node is found by SelectedComponentNodeIndex, not by component number. Column
            ' index 5 is where every lock handler in this file writes the lock flag.
            treelistComponents.FindNodeByID(SelectedComponentNodeIndex).SetValue(5, ComponentList(ComponentListIndex).IsLocked)
        End If

    End Sub
    ''' <summary>
    ''' The mirror of popmnuLockComponent_Click: it finds the same component by number and clears
    ''' IsLocked instead.
    ''' </summary>
    Private Sub popmnuUnlockComponent_Click(sender As Object, e As EventArgs) Handles popmnuUnlockComponent.Click

        Dim ComponentListIndex As Integer
        ComponentListIndex = -1
        For i As Integer = 0 To ComponentList.Count - 1
            If ComponentList(i).ComponentNumber = SelectedComponentNumber Then
                ComponentListIndex = i
                Exit For
            End If
        Next i

        If ComponentListIndex <> -1 Then
            ComponentList(ComponentListIndex).IsLocked = False
            ComponentList(ComponentListIndex).UpdateEdit(False, "")
            treelistComponents.FindNodeByID(SelectedComponentNodeIndex).SetValue(5, ComponentList(ComponentListIndex).IsLocked)
        End If

    End Sub
    ''' <summary>
    ''' Locks the selected node and every ancestor up to the tree root. NodeNextRoot always points
    ''' one step above NodeRoot.
    ''' </summary>
    Private Sub popmnuLockRoot_Click(sender As Object, e As EventArgs) Handles popmnuLockRoot.Click

        Dim NodeRoot, NodeNextRoot As DevExpress.XtraTreeList.Nodes.TreeListNode
        Dim i, NumSavedItems As Integer

        NumSavedItems = 0

        NodeRoot = treelistComponents.FindNodeByID(SelectedComponentNodeIndex)
        ' A root node (level 0) has no parent to cache, so NodeNextRoot stays unset for it.
        If NodeRoot.Level > 0 Then NodeNextRoot = NodeRoot.ParentNode
        ' The loop runs Level+1 times. Example: a node at level 2 gives i = 2, 1, 0, which locks
        ' the node, its parent and the root.
        For i = CType(treelistComponents.FindNodeByID(SelectedComponentNodeIndex).Level, Integer) To 0 Step -1
            NodeRoot.SetValue(5, True)
            For j As Integer = 0 To ComponentList.Count - 1
                ' The node's "ComponentNumber" cell is the link back to the ComponentList entry
                ' that gets saved. A node with no matching entry is still marked in the tree but
                ' not saved.
                If ComponentList(j).ComponentNumber = NodeRoot.Item("ComponentNumber").ToString Then
                    ComponentList(j).IsLocked = True
                    NumSavedItems = NumSavedItems + ComponentList(j).UpdateEdit(False, "")
                    Exit For
                End If
            Next j

            ' The code moves up only while the node is below the root. On the final pass (level 0)
            ' NodeRoot is left as it is and the loop ends.
            If NodeRoot.Level > 0 Then
                NodeRoot = NodeNextRoot
                NodeNextRoot = NodeRoot.ParentNode
            End If
        Next i

    End Sub
    ''' <summary>
    ''' The mirror of popmnuLockRoot_Click: it clears the lock on the selected node and on each
    ''' ancestor up to the root.
    ''' </summary>
    Private Sub popmnuUnlockRoot_Click(sender As Object, e As EventArgs) Handles popmnuUnlockRoot.Click

        Dim NodeRoot, NodeNextRoot As DevExpress.XtraTreeList.Nodes.TreeListNode
        Dim i, NumSavedItems As Integer

        NumSavedItems = 0

        NodeRoot = treelistComponents.FindNodeByID(SelectedComponentNodeIndex)
        If NodeRoot.Level > 0 Then NodeNextRoot = NodeRoot.ParentNode
        For i = CType(treelistComponents.FindNodeByID(SelectedComponentNodeIndex).Level, Integer) To 0 Step -1
            NodeRoot.SetValue(5, False)
            For j As Integer = 0 To ComponentList.Count - 1
                If ComponentList(j).ComponentNumber = NodeRoot.Item("ComponentNumber").ToString Then
                    ComponentList(j).IsLocked = False
                    NumSavedItems = NumSavedItems + ComponentList(j).UpdateEdit(False, "")
                    Exit For
                End If
            Next j

            If NodeRoot.Level > 0 Then
                NodeRoot = NodeNextRoot
                NodeNextRoot = NodeRoot.ParentNode
            End If
        Next i

    End Sub
    ''' <summary>
    ''' Locks the selected component and its descendants. Unlike the other lock commands, it loads
    ''' fresh objects through clsMAComponent and clsMAComponentList instead of using ComponentList.
    ''' </summary>
    Private Sub popmnuLockTree_Click(sender As Object, e As EventArgs) Handles popmnuLockTree.Click

        Dim NumSavedItems As Integer
        Dim Component As clsMAComponent = New clsMAComponent(SelectedComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
        Dim ChildrenComponents As New clsMAComponentList(SelectedComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)

        Component.IsLocked = True
        ' UpdateEdit results are added up so the refresh below can check the total.
        NumSavedItems = Component.UpdateEdit(False, "")
        For i As Integer = 0 To ChildrenComponents.Count - 1
            ChildrenComponents(i).IsLocked = True
            NumSavedItems = NumSavedItems + ChildrenComponents(i).UpdateEdit(False, "")
        Next i

        ' The tree is rebuilt only when the summed UpdateEdit results equal one plus the child
        ' count. Example: with 4 children the sum must be 5. Otherwise the tree keeps its old
        ' display.
        If NumSavedItems = 1 + ChildrenComponents.Count Then
            RefreshComponentsTree(SelectedComponentNumber, "New", False, False, False)
        End If


    End Sub
    ''' <summary>
    ''' The mirror of popmnuLockTree_Click: it clears the lock on the freshly loaded component and
    ''' on every entry of the loaded child list.
    ''' </summary>
    Private Sub popmnuUnlockTree_Click(sender As Object, e As EventArgs) Handles popmnuUnlockTree.Click


        Dim NumSavedItems As Integer
        Dim Component As clsMAComponent = New clsMAComponent(SelectedComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
        ' The last constructor argument here is False, where popmnuLockTree_Click passes True.
        Dim ChildrenComponents As New clsMAComponentList(SelectedComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, False)

        Component.IsLocked = False
        NumSavedItems = Component.UpdateEdit(False, "")
        For i As Integer = 0 To ChildrenComponents.Count - 1
            ChildrenComponents(i).IsLocked = False
            NumSavedItems = NumSavedItems + ChildrenComponents(i).UpdateEdit(False, "")
        Next i

        If NumSavedItems = 1 + ChildrenComponents.Count Then
            RefreshComponentsTree(SelectedComponentNumber, "New", False, False, False)
        End If

    End Sub
    ''' <summary>
    ''' Locks every ComponentList entry whose number is at most three characters long. Example:
    ''' "123" qualifies and "1234" does not.
    ''' </summary>
    Private Sub popmnuLock3Levels_Click(sender As Object, e As EventArgs) Handles popmnuLock3Levels.Click

        For i As Integer = 0 To ComponentList.Count - 1
            If ComponentList(i).ComponentNumber.Length <= 3 Then
                ComponentList(i).IsLocked = True
                ComponentList(i).UpdateEdit(False, "")
                ' The node is looked up by its "ComponentNumber" field value, so the tree must
                ' contain a node for each qualifying number.
                treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(i).ComponentNumber).SetValue(5, ComponentList(i).IsLocked)
            End If
        Next i

    End Sub
    ''' <summary>
    ''' The mirror of popmnuLock3Levels_Click: it clears the lock on the same set of numbers of
    ''' three characters or fewer.
    ''' </summary>
    Private Sub popmnuUnlock3Levels_Click(sender As Object, e As EventArgs) Handles popmnuUnlock3Levels.Click

        For i As Integer = 0 To ComponentList.Count - 1
            If ComponentList(i).ComponentNumber.Length <= 3 Then
                ComponentList(i).IsLocked = False
                ComponentList(i).UpdateEdit(False, "")
                treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(i).ComponentNumber).SetValue(5, ComponentList(i).IsLocked)
            End If
        Next i

    End Sub

#End Region
    ''' <summary>
    ''' Button index 1 runs the search. Index 2 resets every find list and the search selection,
    ''' collapses the holder to Panel1 and disables its own button. This repeats the empty-text
    ''' branch of procFindItems.
    ''' </summary>
    Private Sub cmbFindComponentJob_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbFindComponentJob.ButtonClick

        If e.Button.Index = 1 Then

            procFindItems()

        ElseIf e.Button.Index = 2 Then

            ComponentFindList.Clear()
            JobFindList.Clear()
            WOFindList.Clear()
            ROFindList.Clear()
            LogReportsFindList.Clear()
            LogTransactionsFindList.Clear()
            SearchItemList.Clear()
            SearchNumberSelected = ""
            SearchTypeSelected = ""

            splitComponentHolder.PanelVisibility = SplitPanelVisibility.Panel1

            ' Button 2 stays enabled only while search results are on screen, and procFindItems
            ' re-enables it.
            CType(cmbFindComponentJob.Properties, RepositoryItemButtonEdit).Buttons(2).Enabled = False

        End If

    End Sub
    Private Sub cmbFindComponentJob_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbFindComponentJob.KeyPress

        ' ChrW(13) is the carriage return sent by the Enter key, so pressing Enter runs the same
        ' search as button 1.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then procFindItems()

    End Sub
    ''' <summary>
    ''' Runs a search on the text in cmbFindComponentJob. Empty text resets the search instead of
    ''' searching.
    ''' </summary>
    Private Sub procFindItems()

        If cmbFindComponentJob.Text <> "" Then

            ' Showing both panels makes the gridSearch panel visible next to the components panel.
            splitComponentHolder.PanelVisibility = SplitPanelVisibility.Both

            CType(cmbFindComponentJob.Properties, RepositoryItemButtonEdit).Buttons(2).Enabled = True

            ' clear components/parts/jobs/workorders/requisitionorders/reportlog/transactionlog
            ComponentFindList.Clear()
            JobFindList.Clear()
            WOFindList.Clear()
            ROFindList.Clear()
            LogReportsFindList.Clear()
            LogTransactionsFindList.Clear()
            SearchItemList.Clear()
            SearchNumberSelected = ""
            SearchTypeSelected = ""
            ' The grid is rebound to the emptied list before the lookups, so old hits vanish even
            ' if one of the Find calls below fails.
            gridSearch.DataSource = SearchItemList
            gridSearch.MainView.RefreshData()

            ' Components and parts come from a single ComponentList.Find call. They are told apart
            ' later by IsPart, which is why either flag triggers it.
            If flagFindComponents Or flagFindParts Then

                ' fill components and parts
                ComponentFindList = ComponentList.Find(cmbFindComponentJob.Text, Vessel.DatabaseConnectionString)

            End If

            ' Each Find call below replaces its list only when its flag is set. A disabled type
            ' keeps the list cleared above, so its loop adds nothing.
            If flagFindJobs Then

                ' fill jobs
                JobFindList = JobsList.Find(cmbFindComponentJob.Text, Vessel.DatabaseConnectionString)

            End If

            If flagFindRO Then

                ' fill requisitionorders
                ROFindList = RequisitionOrdersList.Find(cmbFindComponentJob.Text, Vessel.DatabaseConnectionString)

            End If

            If flagFindWO Then

                ' fill workorders
                WOFindList = WorkOrdersList.Find(cmbFindComponentJob.Text, Vessel.DatabaseConnectionString)

            End If

            If flagFindLogReports Then

                ' fill reportlog
                LogReportsFindList = LogReportsList.Find(cmbFindComponentJob.Text, Vessel.DatabaseConnectionString)

            End If

            If flagFindLogTransactions Then

                ' fill transactionlog
                LogTransactionsFindList = LogTransactionsList.Find(cmbFindComponentJob.Text, Vessel.DatabaseConnectionString)

            End If

            ' Each hit is an entry whose ToString is passed to the matching class constructor,
            ' which loads the full record one hit at a time before it is copied into a
            ' clsSearchItem.
            For i As Integer = 0 To ComponentFindList.Count - 1

                Dim ComponentOBJ As New clsMAComponent(ComponentFindList(i).ToString, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False, False)
                Dim SearchItemOBJ As New clsSearchItem

                With SearchItemOBJ
                    .ItemStamp = ComponentOBJ.ItemStamp
                    If ComponentOBJ.IsPart = False Then
                        .Type = "Component"
                    Else
                        .Type = "Part"
                    End If
                    .Field = "All fields"
                    .ComponentNumber = ComponentOBJ.ComponentNumberOwner
                    .Number = ComponentOBJ.ComponentNumber
                    ' The title language follows Vessel.VesselStatus.DBLanguage. Any value other
                    ' than "Polish" or "English" leaves Title unset.
                    Select Case Vessel.VesselStatus.DBLanguage
                        Case "Polish"
                            .Title = ComponentOBJ.ComponentTitleUni
                        Case "English"
                            .Title = ComponentOBJ.ComponentTitleEng
                    End Select
                End With

                ' Both kinds were fetched together, so this filter and the next keep only the
                ' kinds whose find flag is on.
                If flagFindComponents = True And SearchItemOBJ.Type = "Component" Then
                    SearchItemList.Add(SearchItemOBJ)
                End If

                If flagFindParts = True And SearchItemOBJ.Type = "Part" Then
                    SearchItemList.Add(SearchItemOBJ)
                End If

            Next i

            ' clsMAJob is built first and then filled by LoadByNumber with the job number from the
            ' find list.
            For i As Integer = 0 To JobFindList.Count - 1

                Dim JobOBJ As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                JobOBJ.LoadByNumber(JobFindList(i).ToString, False)

                Dim SearchItemOBJ As New clsSearchItem

                With SearchItemOBJ
                    .ItemStamp = JobOBJ.ItemStamp
                    .Type = "Job"
                    .Field = "All fields"
                    .ComponentNumber = JobOBJ.ComponentNumber
                    .Number = JobOBJ.JobNumber
                    .Title = JobOBJ.JobTitle
                End With

                SearchItemList.Add(SearchItemOBJ)

            Next i

            ' Work order hits are loaded as clsWOWorkOrderHeader and listed with type "Work
            ' Order".
            For i As Integer = 0 To WOFindList.Count - 1

                Dim WorkOrderOBJ As New clsWOWorkOrderHeader(WOFindList(i).ToString, False, Vessel, False)
                Dim SearchItemOBJ As New clsSearchItem

                With SearchItemOBJ
                    .ItemStamp = WorkOrderOBJ.ItemStamp
                    .Type = "Work Order"
                    .Field = "All fields"
                    .ComponentNumber = WorkOrderOBJ.ComponentNumber
                    .Number = WorkOrderOBJ.WorkOrderNumber
                    .Title = WorkOrderOBJ.WorkOrderTitle
                End With

                SearchItemList.Add(SearchItemOBJ)

            Next i

            ' Requisition order hits are loaded as clsRORequisitionOrderHeader and listed with
            ' type "Requisition Order".
            For i As Integer = 0 To ROFindList.Count - 1

                Dim RequisitionOrderOBJ As New clsRORequisitionOrderHeader(ROFindList(i).ToString, False, Vessel, False)
                Dim SearchItemOBJ As New clsSearchItem

                With SearchItemOBJ
                    .ItemStamp = RequisitionOrderOBJ.ItemStamp
                    .Type = "Requisition Order"
                    .Field = "All fields"
                    .ComponentNumber = RequisitionOrderOBJ.ComponentNumber
                    .Number = RequisitionOrderOBJ.RequisitionOrderNumber
                    .Title = RequisitionOrderOBJ.RequisitionOrderTitle
                End With

                SearchItemList.Add(SearchItemOBJ)

            Next i

            ' Log report hits show the report's JobNumber as Number and its Details as Title.
            For i As Integer = 0 To LogReportsFindList.Count - 1

                Dim LogReportsOBJ As New clsMALogReportItem(LogReportsFindList(i).ToString, Vessel, False)
                Dim SearchItemOBJ As New clsSearchItem

                With SearchItemOBJ
                    .ItemStamp = LogReportsOBJ.ItemStamp
                    .Type = "Log Report"
                    .Field = "All fields"
                    .ComponentNumber = LogReportsOBJ.ComponentNumber
                    .Number = LogReportsOBJ.JobNumber
                    .Title = LogReportsOBJ.Details
                End With

                SearchItemList.Add(SearchItemOBJ)


            Next i

            ' Log transaction hits use ComponentNumber for both the ComponentNumber and Number
            ' columns, with the component title as Title.
            For i As Integer = 0 To LogTransactionsFindList.Count - 1

                Dim LogTransactionsOBJ As New clsMALogTransactionItem(LogTransactionsFindList(i).ToString, Vessel.DatabaseConnectionString, False)
                Dim SearchItemOBJ As New clsSearchItem

                With SearchItemOBJ
                    .ItemStamp = LogTransactionsOBJ.ItemStamp
                    .Type = "Log Transaction"
                    .Field = "All fields"
                    .ComponentNumber = LogTransactionsOBJ.ComponentNumber
                    .Number = LogTransactionsOBJ.ComponentNumber
                    .Title = LogTransactionsOBJ.ComponentTitle
                End With

                SearchItemList.Add(SearchItemOBJ)

            Next i

            ' All types end up in one SearchItemList, in a fixed order: components and parts, then
            ' jobs, work orders, requisition orders, log reports and log transactions.
            gridSearch.DataSource = SearchItemList
            gridSearch.MainView.RefreshData()

        Else

            ' clear Components and parts
            ComponentFindList.Clear()
            JobFindList.Clear()
            WOFindList.Clear()
            ROFindList.Clear()
            LogReportsFindList.Clear()
            LogTransactionsFindList.Clear()
            SearchItemList.Clear()
            SearchNumberSelected = ""
            SearchTypeSelected = ""

            splitComponentHolder.PanelVisibility = SplitPanelVisibility.Panel1

            CType(cmbFindComponentJob.Properties, RepositoryItemButtonEdit).Buttons(2).Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' Returns True when the number contains a "-" anywhere. Example: "12-3" gives True, while
    ''' "123" and "" give False.
    ''' </summary>
    Private Function funIsPartFound(ByVal PartNumber As String) As Boolean

        Dim flag As Boolean = False

        If PartNumber.Length <> 0 Then
            For i As Integer = PartNumber.Length - 1 To 0 Step -1

                If PartNumber.Substring(i, 1) = "-" Then
                    flag = True
                    Exit For
                End If

            Next i

        Else
            flag = False
        End If

        Return flag

    End Function
    ''' <summary>
    ''' Derives the owner number from the last "-" or "." in the string, whichever comes later.
    ''' Example: "123-4" gives "123" and "1.2-3" gives "1.2".
    ''' </summary>
    Private Function funGetComponentNumberOwner(ByVal PartNumber As String) As String

        Dim stemp As String = ""
        Dim flag As Boolean = False

        If PartNumber.Length <> 0 Then

            For i As Integer = PartNumber.Length - 1 To 0 Step -1

                If PartNumber.Substring(i, 1) = "-" Then
                    stemp = PartNumber.Substring(0, i)
                    flag = True
                    Exit For

                ElseIf PartNumber.Substring(i, 1) = "." Then
                    stemp = PartNumber.Substring(0, i)
                    flag = True
                    Exit For
                End If

            Next i

            ' With no separator, the last character is dropped, so "123" gives "12". A single
            ' character such as "1" gives "".
            If flag = True Then
                funGetComponentNumberOwner = stemp
            ElseIf PartNumber.Length > 1 Then
                stemp = PartNumber.Substring(0, PartNumber.Length - 1)
                funGetComponentNumberOwner = stemp
            Else
                stemp = ""
                funGetComponentNumberOwner = stemp
            End If

        End If

    End Function
    ''' <summary>
    ''' Sets IsFound on the tree node of each hit that is not a part. Part numbers, recognised by
    ''' funIsPartFound, are skipped here.
    ''' </summary>
    Private Sub RefreshComponentListFind(ByVal ComponentFindList As ArrayList)
        For i As Integer = 0 To ComponentFindList.Count - 1

            If funIsPartFound(ComponentFindList(i).ToString) = False Then

                ' FindNodeByFieldValue is given the raw list entry, not its ToString as in the
                ' part check above.
                treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentFindList(i)).SetValue("IsFound", True)

            End If

        Next i
    End Sub
    ''' <summary>
    ''' Marks IsSearched on every SparePartsList entry whose ComponentNumber equals a part hit.
    ''' Several entries can match one hit.
    ''' </summary>
    Private Sub RefreshPartListFind(ByVal ComponentFindList As ArrayList)

        Dim gcolComponentNumber As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewParts.Columns("ComponentNumber")

        For i As Integer = 0 To ComponentFindList.Count - 1

            If funIsPartFound(ComponentFindList(i).ToString) = True Then

                For j As Integer = 0 To SparePartsList.Count - 1

                    If ComponentFindList(i).ToString = SparePartsList(j).ComponentNumber Then
                        SparePartsList(j).IsSearched = True
                    End If

                Next j

            End If

        Next i

        ' The grid is rebound and refreshed so the changed IsSearched flags appear.
        gridParts.DataSource = SparePartsList
        gridParts.MainView.RefreshData()

    End Sub
    ''' <summary>
    ''' Reverses RefreshComponentListFind and RefreshPartListFind: it clears IsFound on tree nodes
    ''' and IsSearched on parts.
    ''' </summary>
    Private Sub ClearComponentListFind(ByVal ComponentFindList As ArrayList)

        Dim gcolComponentNumber As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewParts.Columns("ComponentNumber")

        For i As Integer = 0 To ComponentFindList.Count - 1

            If funIsPartFound(ComponentFindList(i).ToString) = False Then

                treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentFindList(i)).SetValue("IsFound", False)

            Else

                For j As Integer = 0 To SparePartsList.Count - 1

                    If ComponentFindList(i).ToString = SparePartsList(j).ComponentNumber Then
                        SparePartsList(j).IsSearched = False
                    End If

                Next j

            End If

        Next i

        gridParts.DataSource = SparePartsList
        gridParts.MainView.RefreshData()

        ' The ArrayList is a reference type, so clearing it here also empties the list the caller
        ' passed in.
        ComponentFindList.Clear()

    End Sub
    ''' <summary>
    ''' Opens the job dialog in "View" mode for the row focused in the jobs grid.
    ''' </summary>
    Private Sub procViewJob()

        Dim PreviousCursor As Cursor
        PreviousCursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor

        ' Integer.MinValue is treated as "no focused row", and the job stamp is then left empty.
        If gviewMainViewJobs.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            JobItemStampSelected = JobsList.Item(gviewMainViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            JobItemStampSelected = ""
        End If

        ' restore cursor
        Cursor.Current = PreviousCursor

        ' The chosen stamp is stored in the "gridJobs" key of this form's "COMP" frame before the
        ' dialog opens. This requires that key to exist already.
        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = JobItemStampSelected

        Dim blnOpened As Boolean
        ' Job dialogs pass 2 to ManageFrame, where the log and printout windows above pass 1.
        blnOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "View")

        If blnOpened = True Then

            Dim JobOBJ As New clsMAJob(JobItemStampSelected, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            Dim childFormJob As New dlgJobNewEdit(JobOBJ, Vessel, "View", "ComponentsManager")
            childFormJob.Owner = Me
            childFormJob.Show()

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Works like procViewJob, but the job is identified by SearchNumberSelected from the search
    ''' grid rather than by the focused jobs-grid row.
    ''' </summary>
    Private Sub procViewJobFromSearch()

        Dim PreviousCursor As Cursor
        PreviousCursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor

        ' restore cursor
        Cursor.Current = PreviousCursor

        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SearchNumberSelected

        Dim blnOpened As Boolean
        blnOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "View")

        If blnOpened = True Then

            ' SearchNumberSelected goes to the same clsMAJob constructor that procViewJob feeds
            ' with a job item stamp.
            Dim JobOBJ As New clsMAJob(SearchNumberSelected, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            Dim childFormJob As New dlgJobNewEdit(JobOBJ, Vessel, "View", "ComponentsManager")
            childFormJob.Owner = Me
            childFormJob.Show()

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub
    ''' <summary>
    ''' Opens the job dialog in "New" mode for the component at SelectedComponentListIndex in
    ''' ComponentList. No selection key is written for a new job.
    ''' </summary>
    Private Sub procNewJob()

        Dim blnOpened As Boolean
        blnOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "New")

        If blnOpened = True Then

            Dim JobOBJ As clsMAJob
            ' This clsMAJob constructor takes the component object itself, not a stamp.
            JobOBJ = New clsMAJob(ComponentList.Item(SelectedComponentListIndex), Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            Dim childFormJob As New dlgJobNewEdit(JobOBJ, Vessel, "New", "ComponentsManager")
            childFormJob.Owner = Me
            childFormJob.Show()

        Else

            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub
    ''' <summary>
    ''' Works like procViewJob, but requests the frame and opens the dialog in "Edit" mode.
    ''' </summary>
    Private Sub procEditJob()

        Dim PreviousCursor As Cursor
        PreviousCursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor

        If gviewMainViewJobs.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            JobItemStampSelected = JobsList.Item(gviewMainViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            JobItemStampSelected = ""
        End If

        ' restore cursor
        Cursor.Current = PreviousCursor

        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = JobItemStampSelected

        Dim blnOpened As Boolean
        blnOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "Edit")

        If blnOpened = True Then

            Dim JobOBJ As New clsMAJob(JobItemStampSelected, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            Dim childFormJob As New dlgJobNewEdit(JobOBJ, Vessel, "Edit", "ComponentsManager")
            childFormJob.Owner = Me
            childFormJob.Show()

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub
    ''' <summary>
    ''' Works like procViewJobFromSearch, but requests the frame and opens the dialog in "Edit"
    ''' mode.
    ''' </summary>
    Private Sub procEditJobFromSearch()

        Dim PreviousCursor As Cursor
        PreviousCursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor

        ' restore cursor
        Cursor.Current = PreviousCursor

        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SearchNumberSelected

        Dim blnOpened As Boolean
        blnOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "Edit")

        If blnOpened = True Then

            Dim JobOBJ As New clsMAJob(SearchNumberSelected, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            Dim childFormJob As New dlgJobNewEdit(JobOBJ, Vessel, "Edit", "ComponentsManager")
            childFormJob.Owner = Me
            childFormJob.Show()

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

End Class
