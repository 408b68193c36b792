' Reads maintenance component data into the components manager form. It fills the find-component
' combo with device titles, builds the components tree from a clsMAComponentList, and loads
' whatever depends on the current selection. Tree nodes are numbered in the order of non-part
' components and carry ten values, one of which is the component's position in ComponentList, so
' ComponentList, the tree and the Selected* fields must stay in step. GetDataComponents or
' AddDataComponents fills the tree. GetDataJobsOrdersParts then uses flagSelectingMode to choose
' which reselection and loaders to run, and the RemoteSelect* routines move focus to a given row
' or node and refresh the buttons. Selected keys are also written into the frmZALVINIA frame named
' "COMP" plus the vessel item stamp.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Components Manager"

#End Region

#Region "Reload Form Sub-Routines"

#End Region

#Region "Reload Components and Dependants"

#End Region

#Region "Component Error"

    ''' <summary>
    ''' Rebuilds the find-component combo list with a blank entry, a "[Critical equipment]" entry,
    ''' and then every non-deleted device title from MADevices, skipping null titles. Nothing
    ''' changes when no vessels connection string is set.
    ''' </summary>
    Private Sub procReloadCmbFindComponent()
        If Vessel.VesselsConnectionString = "" Then Exit Sub

        Dim rdReader As SqlClient.SqlDataReader = Nothing
        Dim lVTSSConn As String = Vessel.VesselsConnectionString
        Dim lVTSSSqlConnection As New SqlClient.SqlConnection(lVTSSConn)
        ' The MAV_IsDeleted filter leaves deleted devices out, and the query already returns
        ' titles in ascending order, so the combo receives them sorted.
        Dim sqlCom As String = "SELECT MAV_DeviceTitle FROM MADevices WHERE MAV_IsDeleted='False' ORDER BY MAV_DeviceTitle ASC"
        Dim cmdLookForComp As New SqlClient.SqlCommand(sqlCom, lVTSSSqlConnection)

        Try
            lVTSSSqlConnection.Open()
            rdReader = cmdLookForComp.ExecuteReader()

            ' The list is cleared only after Open and ExecuteReader succeed, so a failed
            ' connection or query leaves the previous items in place.
            cmbFindComponentJob.Properties.Items.Clear()

            cmbFindComponentJob.Properties.Items.Add("")
            cmbFindComponentJob.Properties.Items.Add("[Critical equipment]")

            While rdReader.Read()
                If (Not rdReader.Item("MAV_DeviceTitle") Is System.DBNull.Value) Then
                    cmbFindComponentJob.Properties.Items.Add(CType(rdReader.Item("MAV_DeviceTitle").ToString, String))
                End If
            End While

            rdReader.Close()

            lVTSSSqlConnection.Close()

        Catch ex As Exception
            ' The reader is still Nothing if Open or ExecuteReader threw, hence the check; the
            ' error message is shown to the user and not rethrown.
            If rdReader IsNot Nothing Then rdReader.Close()
            lVTSSSqlConnection.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

#End Region

#Region "Components Read Sub-Routines"

    ''' <summary>
    ''' Loads one component by number, appends it to ComponentList and adds a matching tree node
    ''' using the same parent rules as GetDataComponents, then reloads the dependants of the current
    ''' selection.
    ''' </summary>
    Public Sub AddDataComponents(ByVal AddComponentNumber As String)
        Dim lNewComponent As New clsMAComponent(AddComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)

        Dim lNewComponentIndex As Integer = -1
        Dim lNewNodeIndex As Integer = -1

        Dim iLoop As Integer

        ' The new component is added before counting, so it counts toward its own node number.
        ComponentList.Add(lNewComponent)
        lNewComponentIndex = ComponentList.Count - 1
        ' The node number is the count of non-part entries in ComponentList minus one. With three
        ' non-part components already listed and a new non-part one, lNewNodeIndex goes from -1 to
        ' 3.
        For iLoop = 0 To ComponentList.Count - 1
            If ComponentList(iLoop).IsPart = False Then lNewNodeIndex += 1
        Next


        Dim lNewSubindex As Integer

        treelistComponents.BeginUnboundLoad()

        ' The number's length decides placement: a one-character number becomes a root node, and
        ' anything longer needs a parent found among its prefixes.
        lNewSubindex = ComponentList(lNewComponentIndex).ComponentNumber.Length

        If lNewSubindex = 1 Then
            ' MAIN COMPONENT ONLY
            Dim nodeNew As New modCls.MyNode(lNewNodeIndex, treelistComponents.Nodes)
            treelistComponents.AppendNode(nodeNew, -1)
            ' Values by column: 0 number, 1 and 2 the two titles, 3 False, 4 IsPart, 5 IsLocked, 6
            ' IsSpareComponent, 7 ItemStamp, 8 the ComponentList position, and 9
            ' IsCriticalEquipment.
            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(0, ComponentList(lNewComponentIndex).ComponentNumber)
            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(1, ComponentList(lNewComponentIndex).ComponentTitleUni)
            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(2, ComponentList(lNewComponentIndex).ComponentTitleEng)
            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(3, False)
            If ComponentList(lNewComponentIndex).IsPart Then
                treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(4, True)
            Else
                treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(4, False)
            End If
            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(5, ComponentList(lNewComponentIndex).IsLocked)
            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(6, ComponentList(lNewComponentIndex).IsSpareComponent)
            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(7, ComponentList(lNewComponentIndex).ItemStamp)
            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(8, lNewComponentIndex)
            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(9, ComponentList(lNewComponentIndex).IsCriticalEquipment)

        Else
            ' SUBCOMPONENT WITHIN COMPONENT
            Dim nodeNew As New modCls.MyNode(lNewNodeIndex, treelistComponents.Nodes)
            ' For numbers of two or three characters, the nearest existing prefix becomes the
            ' parent. "123" tries "12" and then "1"; the first prefix found in the ComponentNumber
            ' column wins and the loop stops.
            If ComponentList(lNewComponentIndex).ComponentNumber.Length <= 3 Then
                For iLoop = ComponentList(lNewComponentIndex).ComponentNumber.Length - 1 To 1 Step -1
                    Try
                        ' A failed lookup or append is swallowed and the next shorter prefix is
                        ' tried; if no prefix matches, nodeNew is never appended to the tree.
                        If Not IsNothing(treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(lNewComponentIndex).ComponentNumber.Substring(0, iLoop))) Then
                            treelistComponents.AppendNode(nodeNew, treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(lNewComponentIndex).ComponentNumber.Substring(0, iLoop)))
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(0, ComponentList(lNewComponentIndex).ComponentNumber)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(1, ComponentList(lNewComponentIndex).ComponentTitleUni)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(2, ComponentList(lNewComponentIndex).ComponentTitleEng)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(3, False)
                            If ComponentList(lNewComponentIndex).IsPart Then
                                treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(4, True)
                            Else
                                treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(4, False)
                            End If
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(5, ComponentList(lNewComponentIndex).IsLocked)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(6, ComponentList(lNewComponentIndex).IsSpareComponent)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(7, ComponentList(lNewComponentIndex).ItemStamp)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(8, lNewComponentIndex)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(9, ComponentList(lNewComponentIndex).IsCriticalEquipment)
                            Exit For
                        End If
                    Catch ex As Exception
                    End Try
                Next iLoop
            Else
                ' For longer numbers, a prefix may become the parent only after the scan has
                ' passed a missing prefix that ends in "."; blSubLevelTrigger records that.
                ' Tracing "12.34": "12.3" is passed over even if it exists, "12." is missing and
                ' ends in "." so the trigger is set, and then "12" is accepted as the parent.
                Dim blSubLevelTrigger As Boolean = False
                For iLoop = ComponentList(lNewComponentIndex).ComponentNumber.Length - 1 To 1 Step -1
                    Try
                        ' And, not AndAlso, is used, so the lookup runs even while the trigger is
                        ' False; a prefix that exists before the trigger is set is simply passed
                        ' over.
                        If Not IsNothing(treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(lNewComponentIndex).ComponentNumber.Substring(0, iLoop))) And blSubLevelTrigger = True Then
                            treelistComponents.AppendNode(nodeNew, treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(lNewComponentIndex).ComponentNumber.Substring(0, iLoop)))
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(0, ComponentList(lNewComponentIndex).ComponentNumber)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(1, ComponentList(lNewComponentIndex).ComponentTitleUni)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(2, ComponentList(lNewComponentIndex).ComponentTitleEng)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(3, False)
                            If ComponentList(lNewComponentIndex).IsPart Then
                                treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(4, True)
                            Else
                                treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(4, False)
                            End If
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(5, ComponentList(lNewComponentIndex).IsLocked)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(6, ComponentList(lNewComponentIndex).IsSpareComponent)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(7, ComponentList(lNewComponentIndex).ItemStamp)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(8, lNewComponentIndex)
                            treelistComponents.FindNodeByID(lNewNodeIndex).SetValue(9, ComponentList(lNewComponentIndex).IsCriticalEquipment)
                            Exit For
                        Else
                            ' Only a missing prefix can set the trigger, and Substring(iLoop - 1,
                            ' 1) is that prefix's last character.
                            If IsNothing(treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(lNewComponentIndex).ComponentNumber.Substring(0, iLoop))) Then
                                If ComponentList(lNewComponentIndex).ComponentNumber.Substring(iLoop - 1, 1) = "." Then blSubLevelTrigger = True
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Next iLoop
            End If
        End If

        ' After the unbound load ends, dependants are reloaded with RemainSelection and ChangeTab
        ' both False.
        treelistComponents.EndUnboundLoad()
        GetDataJobsOrdersParts(False, False)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole components tree from a fresh clsMAComponentList. RemainSelection False
    ''' moves the selection to node 0, and UploadHasParts makes each component compute whether it
    ''' has parts before the tree is built.
    ''' </summary>
    Public Sub GetDataComponents(ByVal RemainSelection As Boolean, UploadHasParts As Boolean)
        Dim iLoop As Integer
        Dim lNodeIndex As Integer
        Dim lTreeIndex As Integer

        lTreeIndex = 0
        lNodeIndex = -1

        ' Leaves finding mode: the third combo button is disabled, and the search text and
        ' ComponentFindList are cleared.
        cmbFindComponentJob.Properties.Buttons(2).Enabled = False
        cmbFindComponentJob.Text = ""
        ComponentFindList.Clear()
        flagFindingMode = False

        treelistComponents.BeginUnboundLoad()
        ' The tree is emptied before ComponentList is replaced, so no node keeps a list position
        ' that points into the old list.
        treelistComponents.Nodes.Clear()

        ComponentList = New clsMAComponentList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False, False, False)

        If UploadHasParts = True Then
            ' When requested, HaveComponentParts runs for every listed component, parts included,
            ' before any node is created.
            For iLoop = 0 To ComponentList.Count - 1
                ComponentList(iLoop).HaveComponentParts()
            Next iLoop
        End If

        ' Only non-part components get nodes, and lNodeIndex counts them, so node numbers run 0,
        ' 1, 2 in list order. Column 8 keeps the list position iLoop, which is larger whenever
        ' parts sit earlier in the list.
        For iLoop = 0 To ComponentList.Count - 1
            If ComponentList(iLoop).IsPart = False Then
                lNodeIndex += 1
                Select Case ComponentList(iLoop).ComponentNumber.Length
                    Case 1
                        ' MAIN COMPONENT ONLY
                        Dim nodeNew As New modCls.MyNode(lNodeIndex, treelistComponents.Nodes)
                        treelistComponents.AppendNode(nodeNew, -1)
                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(0, ComponentList(iLoop).ComponentNumber)
                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(1, ComponentList(iLoop).ComponentTitleUni)
                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(2, ComponentList(iLoop).ComponentTitleEng)
                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(3, False)
                        If ComponentList(iLoop).IsPart Then
                            treelistComponents.FindNodeByID(lNodeIndex).SetValue(4, True)
                        Else
                            treelistComponents.FindNodeByID(lNodeIndex).SetValue(4, False)
                        End If
                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(5, ComponentList(iLoop).IsLocked)
                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(6, ComponentList(iLoop).IsSpareComponent)
                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(7, ComponentList(iLoop).ItemStamp)
                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(8, iLoop)
                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(9, ComponentList(iLoop).IsCriticalEquipment)

                    Case Else
                        ' Sub-component 
                        Dim nodeNew As New modCls.MyNode(lNodeIndex, treelistComponents.Nodes)
                        ' A parent is found only if it already has a node, so the list must
                        ' deliver parents before their children; otherwise the child is left out
                        ' of the tree.
                        If ComponentList(iLoop).ComponentNumber.Length <= 3 Then
                            lTreeIndex = ComponentList(iLoop).ComponentNumber.Length - 1
                            Do While lTreeIndex >= 1
                                Try
                                    If Not IsNothing(treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(iLoop).ComponentNumber.Substring(0, lTreeIndex))) Then
                                        treelistComponents.AppendNode(nodeNew, treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(iLoop).ComponentNumber.Substring(0, lTreeIndex)))
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(0, ComponentList(iLoop).ComponentNumber)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(1, ComponentList(iLoop).ComponentTitleUni)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(2, ComponentList(iLoop).ComponentTitleEng)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(3, False)
                                        If ComponentList(iLoop).IsPart Then
                                            treelistComponents.FindNodeByID(lNodeIndex).SetValue(4, True)
                                        Else
                                            treelistComponents.FindNodeByID(lNodeIndex).SetValue(4, False)
                                        End If
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(5, ComponentList(iLoop).IsLocked)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(6, ComponentList(iLoop).IsSpareComponent)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(7, ComponentList(iLoop).ItemStamp)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(8, iLoop)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(9, ComponentList(iLoop).IsCriticalEquipment)
                                        Exit Do
                                    End If
                                Catch ex As Exception
                                End Try
                                ' Steps down to the next shorter prefix; the loop ends after the
                                ' one-character prefix has been tried.
                                lTreeIndex -= 1
                            Loop
                        Else
                            ' Same dot rule as AddDataComponents. For "4.10", "4.1" is passed
                            ' over, the missing "4." sets the trigger, and the node attaches under
                            ' "4".
                            Dim blSubLevelTrigger As Boolean = False
                            lTreeIndex = ComponentList(iLoop).ComponentNumber.Length - 1
                            Do While lTreeIndex >= 1
                                Try
                                    If Not IsNothing(treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(iLoop).ComponentNumber.Substring(0, lTreeIndex))) And blSubLevelTrigger = True Then
                                        treelistComponents.AppendNode(nodeNew, treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(iLoop).ComponentNumber.Substring(0, lTreeIndex)))
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(0, ComponentList(iLoop).ComponentNumber)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(1, ComponentList(iLoop).ComponentTitleUni)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(2, ComponentList(iLoop).ComponentTitleEng)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(3, False)
                                        If ComponentList(iLoop).IsPart Then
                                            treelistComponents.FindNodeByID(lNodeIndex).SetValue(4, True)
                                        Else
                                            treelistComponents.FindNodeByID(lNodeIndex).SetValue(4, False)
                                        End If
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(5, ComponentList(iLoop).IsLocked)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(6, ComponentList(iLoop).IsSpareComponent)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(7, ComponentList(iLoop).ItemStamp)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(8, iLoop)
                                        treelistComponents.FindNodeByID(lNodeIndex).SetValue(9, ComponentList(iLoop).IsCriticalEquipment)
                                        Exit Do
                                    Else
                                        If IsNothing(treelistComponents.FindNodeByFieldValue("ComponentNumber", ComponentList(iLoop).ComponentNumber.Substring(0, lTreeIndex))) Then
                                            If ComponentList(iLoop).ComponentNumber.Substring(lTreeIndex - 1, 1) = "." Then blSubLevelTrigger = True
                                        End If
                                    End If
                                Catch ex As Exception
                                End Try
                                lTreeIndex -= 1
                            Loop
                        End If


                End Select
            End If
        Next iLoop

        treelistComponents.EndUnboundLoad()

        ' With RemainSelection False and at least one node, node 0 becomes the selected component
        ' and the mode becomes "Component". Its number, DataIndex value and item stamp are stored
        ' in the Selected* fields.
        If treelistComponents.Nodes.Count > 0 AndAlso RemainSelection = False Then
            SelectedComponentNumber = treelistComponents.FindNodeByID(0)("ComponentNumber").ToString
            SelectedComponentNodeIndex = 0
            SelectedComponentListIndex = CInt(treelistComponents.FindNodeByID(0)("DataIndex"))
            SelectedComponentItemStamp = treelistComponents.FindNodeByID(0)("ItemStamp").ToString
            flagSelectingMode = "Component"

            ' Stores the selected item stamp under the "treelistComponents" key of the vessel's
            ' COMP frame so that frame follows the tree selection.
            My.Forms.frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("treelistComponents").ItemKey = SelectedComponentItemStamp
        End If
    End Sub

    ''' <summary>
    ''' Loads a separate component list, asks each component for its parts, and sets column 9 to
    ''' True on each tree node whose number belongs to a component with parts. ComponentList itself
    ''' is not touched, and any error is silently ignored.
    ''' </summary>
    Private Sub procGetHaveComponentsParts()
        Dim lComponentList As New clsMAComponentList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False, False, False)
        Try
            For iLoop As Integer = 0 To lComponentList.Count - 1
                lComponentList(iLoop).HaveComponentParts()
            Next iLoop

            treelistComponents.BeginUnboundLoad()
            For iLoop As Integer = 0 To lComponentList.Count - 1
                ' The node lookup is repeated for the write; a component whose number has no node
                ' is skipped.
                If lComponentList(iLoop).HaveParts = True AndAlso Not IsNothing(treelistComponents.FindNodeByFieldValue("ComponentNumber", lComponentList(iLoop).ComponentNumber)) Then
                    treelistComponents.FindNodeByFieldValue("ComponentNumber", lComponentList(iLoop).ComponentNumber).SetValue(9, True)
                End If
            Next iLoop
            treelistComponents.EndUnboundLoad()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Components and Dependants (Jobs, Parts, Worders, Rorders) Read Sub-Routine"

    ''' <summary>
    ''' Loads what depends on the current selection, according to flagSelectingMode; any value other
    ''' than "Component" or "Part" does nothing. Both branches reselect first, then refresh the
    ''' single component, parts, jobs, work orders and requisition orders, start empty log report
    ''' and transaction lists, and finally set up the buttons.
    ''' </summary>
    Public Sub GetDataJobsOrdersParts(ByVal RemainSelection As Boolean, ByVal ChangeTab As Boolean)
        Select Case flagSelectingMode
            Case "Component"
                ' Load Component Dependants
                RemoteSelectComponent(SelectedComponentNumber)
                GetDataComponentSingle(False)
                procGetDataParts(RemainSelection)
                procGetDataJobs(RemainSelection)
                procGetDataWorkOrders(RemainSelection)
                ' The second argument is False here and True in the part branch; this is the only
                ' loader call that differs between the two modes.
                procGetDataRequisitionOrders(RemainSelection, False)
                LogReportsList = New clsMALogReportItemList
                LogTransactionsList = New clsMALogTransactionItemList

                procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, False, ChangeTab)

            Case "Part"
                ' Load Part Dependants
                RemoteSelectPart(SelectedPartItemStamp)
                GetDataComponentSingle(False)
                procGetDataParts(RemainSelection)
                procGetDataJobs(RemainSelection)
                procGetDataWorkOrders(RemainSelection)
                procGetDataRequisitionOrders(RemainSelection, True)
                LogReportsList = New clsMALogReportItemList
                LogTransactionsList = New clsMALogTransactionItemList

                procSetUpButtons(SelectedComponentNodeIndex, SelectedPartNumber, True, ChangeTab)
        End Select
    End Sub

    ''' <summary>
    ''' Selects and expands the tree node whose ComponentNumber equals the argument, then focuses
    ''' the tree; an empty string does nothing. The number must be present in the tree, and the
    ''' buttons are set from the stored selection fields, not from the argument.
    ''' </summary>
    Public Sub RemoteSelectComponent(ByVal SelectedComponent As String)
        If SelectedComponent <> "" Then
            treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).Selected = True
            treelistComponents.FindNodeByFieldValue("ComponentNumber", SelectedComponent).Expanded = True
            treelistComponents.Focus()

            procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Stores the stamp and searches the parts grid's ItemStamp column by display text, starting at
    ''' row 0. When no row matches, LocateByDisplayText gives InvalidRowHandle and focus is not
    ''' moved.
    ''' </summary>
    Public Sub RemoteSelectPart(ByVal SelectedPart As String)
        Dim myNext As Integer = 0
        Dim FindCol As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewParts.Columns("ItemStamp")
        Try
            SelectedPartItemStamp = SelectedPart
            myNext = gviewMainViewParts.LocateByDisplayText(0, FindCol, SelectedPartItemStamp)
        Catch ex As Exception
            ' If the search throws, the selection fields are taken from the row already focused,
            ' and its stamp is saved under "gridParts" in the COMP frame. myNext is still 0 on
            ' this path, so SelectedPartListIndex becomes 0 and row 0 is focused below.
            If gviewMainViewParts.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
                Try
                    SelectedPartItemStamp = gviewMainViewParts.GetFocusedRowCellValue("ItemStamp").ToString
                    SelectedPartNumber = gviewMainViewParts.GetFocusedRowCellValue("ComponentNumber").ToString
                    SelectedPartListIndex = myNext
                    My.Forms.frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridParts").ItemKey = SelectedPartItemStamp
                Catch ex1 As Exception : End Try
            End If
        End Try

        ' A matched row brings tabItemSP forward and receives the grid focus.
        If myNext <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            tabOrders.SelectedTabPage = tabItemSP
            gviewMainViewParts.Focus()
            gviewMainViewParts.FocusedRowHandle = myNext
        End If

        ' On the normal path SelectedPartNumber is not updated here, so the buttons use the number
        ' stored earlier.
        procSetUpButtons(SelectedComponentNodeIndex, SelectedPartNumber, True, False)
    End Sub

    ''' <summary>
    ''' Works like RemoteSelectPart, but stores the part number and searches the ComponentNumber
    ''' column instead of ItemStamp.
    ''' </summary>
    Public Sub RemoteSelectPartFind(ByVal SelectedPart As String)
        Dim myNext As Integer = 0
        Dim FindCol As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewParts.Columns("ComponentNumber")
        Try
            SelectedPartNumber = SelectedPart
            myNext = gviewMainViewParts.LocateByDisplayText(0, FindCol, SelectedPartNumber)
        Catch ex As Exception
            If gviewMainViewParts.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
                Try
                    SelectedPartItemStamp = gviewMainViewParts.GetFocusedRowCellValue("ItemStamp").ToString
                    SelectedPartNumber = gviewMainViewParts.GetFocusedRowCellValue("ComponentNumber").ToString
                    SelectedPartListIndex = myNext
                    My.Forms.frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridParts").ItemKey = SelectedPartItemStamp
                Catch ex1 As Exception : End Try
            End If
        End Try

        If myNext <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            tabOrders.SelectedTabPage = tabItemSP
            gviewMainViewParts.Focus()
            gviewMainViewParts.FocusedRowHandle = myNext
        End If

        procSetUpButtons(SelectedComponentNodeIndex, SelectedPartNumber, True, False)
    End Sub

    ''' <summary>
    ''' Focuses the job row whose ItemStamp display text matches, and ignores any errors. Unlike the
    ''' order routines, it changes no tab.
    ''' </summary>
    Public Sub RemoteSelectJob(ByVal SelectedJob As String)
        Dim myNext As Integer = 0
        Dim FindCol As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewJobs.Columns("ItemStamp")
        Try
            JobItemStampSelected = SelectedJob
            myNext = gviewMainViewJobs.LocateByDisplayText(0, FindCol, JobItemStampSelected)
        Catch ex As Exception : End Try

        If myNext <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            gviewMainViewJobs.Focus()
            gviewMainViewJobs.FocusedRowHandle = myNext
        End If

        ' The part flag for the buttons is read from the IsPart value of the tree node at
        ' SelectedComponentNodeIndex, so that node must exist.
        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, CBool(treelistComponents.FindNodeByID(SelectedComponentNodeIndex)("IsPart")), False)
    End Sub

    ''' <summary>
    ''' Same ItemStamp lookup for work orders, switching to tabitemWO when a row is found.
    ''' </summary>
    Public Sub RemoteSelectWorkOrder(ByVal SelectedWorkOrder As String)
        Dim myNext As Integer = 0
        Dim FindCol As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewWorkOrders.Columns("ItemStamp")
        Try
            WorkOrderItemStampSelected = SelectedWorkOrder
            myNext = gviewMainViewWorkOrders.LocateByDisplayText(0, FindCol, WorkOrderItemStampSelected)
        Catch ex As Exception : End Try


        If myNext <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            tabOrders.SelectedTabPage = tabitemWO
            gviewMainViewWorkOrders.Focus()
            gviewMainViewWorkOrders.FocusedRowHandle = myNext
        End If

        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, CBool(treelistComponents.FindNodeByID(SelectedComponentNodeIndex)("IsPart")), False)
    End Sub

    ''' <summary>
    ''' Same ItemStamp lookup for requisition orders, switching to tabitemRO when a row is found.
    ''' </summary>
    Public Sub RemoteSelectRequisitionOrder(ByVal SelectedRequisitionOrder As String)
        Dim myNext As Integer = 0
        Dim FindCol As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewRequisitionOrders.Columns("ItemStamp")
        Try
            RequisitionOrderItemStampSelected = SelectedRequisitionOrder
            myNext = gviewMainViewRequisitionOrders.LocateByDisplayText(0, FindCol, RequisitionOrderItemStampSelected)
        Catch ex As Exception : End Try

        If myNext <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            tabOrders.SelectedTabPage = tabitemRO
            gviewMainViewRequisitionOrders.Focus()
            gviewMainViewRequisitionOrders.FocusedRowHandle = myNext
        End If

        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, CBool(treelistComponents.FindNodeByID(SelectedComponentNodeIndex)("IsPart")), False)
    End Sub

    ''' <summary>
    ''' Applies a run-hours change by calling procRunHoursAdd, procRunHoursDefine or
    ''' procRunHoursUpdate according to RunHoursMode; any other mode does nothing. Each path then
    ''' refreshes the single component and reloads jobs with True, where GetDataJobsOrdersParts
    ''' passes its RemainSelection.
    ''' </summary>
    Public Sub RefreshComponentsRunHours(ByVal RunHoursMode As String, ByVal IncludeTree As Boolean, ByVal UpdateReportsJobs As Boolean, ByVal ResetJobsToNotReported As Boolean, ByVal RunHoursNumber As Integer)
        Select Case RunHoursMode
            Case "Actual"
                ' The True and False branches are identical, so IncludeTree matters only as the
                ' argument passed on.
                Select Case IncludeTree
                    Case True
                        procRunHoursAdd(RunHoursNumber, IncludeTree)
                        GetDataComponentSingle(False)
                        procGetDataJobs(True)

                    Case False
                        procRunHoursAdd(RunHoursNumber, IncludeTree)
                        GetDataComponentSingle(False)
                        procGetDataJobs(True)
                End Select

            Case "Define"
                Select Case IncludeTree
                    Case True
                        ' ResetJobsToNotReported is passed on only in the "Define" mode; the other
                        ' modes ignore it.
                        procRunHoursDefine(RunHoursNumber, IncludeTree, ResetJobsToNotReported)
                        GetDataComponentSingle(False)
                        procGetDataJobs(True)

                    Case False
                        procRunHoursDefine(RunHoursNumber, IncludeTree, ResetJobsToNotReported)
                        GetDataComponentSingle(False)
                        procGetDataJobs(True)

                End Select

            Case "Update"
                ' As above, both branches are the same, and UpdateReportsJobs matters only as the
                ' argument passed to procRunHoursUpdate.
                Select Case UpdateReportsJobs
                    Case True
                        procRunHoursUpdate(RunHoursNumber, UpdateReportsJobs)
                        GetDataComponentSingle(False)
                        procGetDataJobs(True)
                    Case False
                        procRunHoursUpdate(RunHoursNumber, UpdateReportsJobs)
                        GetDataComponentSingle(False)
                        procGetDataJobs(True)
                End Select
        End Select
    End Sub


#End Region

End Class
