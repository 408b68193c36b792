' Shows consumable groups as a tree in which each group number's length is its level, and lets the
' user view, create, edit or delete a group through a shared dialog. The constructor builds the
' group list and opens a wait form; Load then fills the tree with procRefreshCG, picks the first
' node, works out the next free child number and sets the buttons. The Selected* fields and
' flagCalculatedNewConsumableGroupNumber hold the selection state, which the focus handler,
' RefreshData and RemoteSelectConsumableGroup all rewrite. procSetUpButtons has to run after each
' such change so that the buttons and menu items match it. flagLoadingData stops the focus handler
' while the tree is being rebuilt.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes

Public Class frmConsumableGroupsManager

    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True while the tree is being built or rebuilt; treelistCG_FocusedNodeChanged does nothing
    ''' while it is set, so focus events raised by clearing and appending nodes do not overwrite the
    ''' selection fields.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    Private VesselsConnectionString As String = ""
    ''' <summary>
    ''' Group number of the selected node, or "" when nothing is selected; procSetUpButtons treats
    ''' "" as the empty-tree case and enables only New.
    ''' </summary>
    Public SelectedConsumableGroupNumber As String = ""
    Public SelectedConsumableGroupNumberTitle As String = ""
    ''' <summary>
    ''' Tree node ID of the selected group, -1 for none; procSetUpButtons looks the node up by this
    ''' ID whenever SelectedConsumableGroupNumber is not empty.
    ''' </summary>
    Public SelectedConsumableGroupNodeIndex As Integer = -1
    ''' <summary>
    ''' Node ID of the selected node's parent, -1 for a root or no selection; the Delete refresh
    ''' uses it to move the selection to the parent of the deleted group.
    ''' </summary>
    Public SelectedConsumableGroupParentNodeIndex As Integer = -1
    ''' <summary>
    ''' Number proposed for a new child of the selected group, passed to the New dialog; "" means no
    ''' number is available, and procSetUpButtons then disables New.
    ''' </summary>
    Private flagCalculatedNewConsumableGroupNumber As String = ""
    ''' <summary>
    ''' Source of the tree; procRefreshCG uses each item's index in this list as the ID of the node
    ''' it reads back for that item.
    ''' </summary>
    Private ConsumableGroupList As clsPOConsumableGroupList

    Public Class MyNode
        Inherits TreeListNode
        ''' <summary>
        ''' Builds a TreeListNode with the given id and owner collection; procRefreshCG creates one
        ''' for each list item, passing the item's list index as the id.
        ''' </summary>
        Public Sub New(ByVal id As Integer, ByVal owner As TreeListNodes)
            MyBase.New(id, owner)
        End Sub
    End Class

#Region "Create and Close"
    'Create
    Public Sub New(ByVal relVesselsConnectionString As String)
        ' This call is required by the Windows Form Designer.
        flagLoadingData = True
        InitializeComponent()
        ' flagLoadingData is already True at this point and stays True until the end of Load, so
        ' focus events raised while the form is created and filled are ignored.
        Call modCom.GetFormSize(Me, False)
        flagCanClose = True
        VesselsConnectionString = relVesselsConnectionString
        Me.Text = "Consumable groups manager"

        ' WAIT FORM
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' The list is built here, before Load runs procRefreshCG; the wait form opened just above
        ' stays up until the end of Load closes it.
        ConsumableGroupList = New clsPOConsumableGroupList(VesselsConnectionString)

    End Sub


    ''' <summary>
    ''' Redraws the main form whenever this window loses activation.
    ''' </summary>
    Private Sub frmConsumableGroupsManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Saves this window's size and reports to ManageFrame that the ConsumableGroupsManager frame
    ''' has closed, so a later Open for it can be accepted again.
    ''' </summary>
    Private Sub frmConsumableGroupsManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call modCom.SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "ConsumableGroupsManager", 1, "View")
    End Sub

    ''' <summary>
    ''' Dialogs are shown with Show(Me), which makes them owned forms, so the manager cannot close
    ''' while a View, New or Edit dialog is still open.
    ''' </summary>
    Private Sub frmConsumableGroupsManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.OwnedForms.Count <> 0 Then e.Cancel = True
    End Sub
#End Region

#Region "Load"

    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager()

    ''' <summary>
    ''' Scales fonts to the screen DPI, fills the tree, selects the first node and works out the
    ''' new-group number before the buttons are set. The steps must stay in this order, because
    ''' procSetUpButtons reads the selection fields and the calculated number.
    ''' </summary>
    Private Sub frmConsumableGroupsManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim g As Graphics = CreateGraphics()
        ' At 96 DPI nothing changes. At 120 DPI the form and popup fonts are multiplied by 96/120
        ' = 0.8, and the other controls by 100/120, about 0.83.
        If g.DpiX <> 96 Then
            Me.Font = New Font(Font.FontFamily, Font.Size * 96 / g.DpiX)
            popmnuConsumableGroups.Font = New Font(popmnuConsumableGroups.Font.FontFamily, popmnuConsumableGroups.Font.Size * 96 / g.DpiX)
            gboxConsumableGroups.AppearanceCaption.Font = New Font(gboxConsumableGroups.AppearanceCaption.Font.FontFamily, gboxConsumableGroups.AppearanceCaption.Font.Size * 100 / g.DpiX)
            cbtNew.Font = New Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / g.DpiX)
            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / g.DpiX)
            cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / g.DpiX)
            cbtView.Font = New Font(cbtView.Font.FontFamily, cbtView.Font.Size * 100 / g.DpiX)
            cbtClose.Font = New Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / g.DpiX)
            treelistCG.Font = New Font(treelistCG.Font.FontFamily, treelistCG.Font.Size * 100 / g.DpiX)
            ' Format condition 0 is rebuilt with a scaled size and is always bold, whatever style
            ' it had before.
            treelistCG.FormatConditions.Item(0).Appearance.Font = New Font(treelistCG.FormatConditions.Item(0).Appearance.Font.FontFamily, treelistCG.FormatConditions.Item(0).Appearance.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            myColCGNumberName.AppearanceHeader.Font = New Font(myColCGNumberName.AppearanceHeader.Font.FontFamily, myColCGNumberName.AppearanceHeader.Font.Size * 100 / g.DpiX)
            myColCGNumberName.AppearanceCell.Font = New Font(myColCGNumberName.AppearanceCell.Font.FontFamily, myColCGNumberName.AppearanceCell.Font.Size * 100 / g.DpiX)
        End If
        ' The Graphics object came from CreateGraphics and is disposed once the DPI has been read.
        g.Dispose()

        Call modCom.GetFormSize(Me, False)


        'Get data
        Call procGetData()

        ' An empty tree leaves nothing to select, so the else branch clears the selection and
        ' proposes "1" as the first group number.
        If treelistCG.Nodes.Count <> 0 Then
            ' Node ID 0 is the node built for the first item of ConsumableGroupList.
            SelectedConsumableGroupNumber = (treelistCG.FindNodeByID(0).GetValue("GroupNumber")).ToString
            SelectedConsumableGroupNumberTitle = (treelistCG.FindNodeByID(0).GetValue("myColCGNumberName")).ToString
            SelectedConsumableGroupNodeIndex = 0
            SelectedConsumableGroupParentNodeIndex = -1
            ' Stores the selected number under the treelistCG key of this frame's
            ' ItemSelectedKeys.
            frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey = SelectedConsumableGroupNumber
            ' Only groups whose numbers are shorter than 3 characters can receive a child; a
            ' selected number of 3 or more characters leaves "", which disables New.
            If SelectedConsumableGroupNumber.Length < 3 Then
                If treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex).HasChildren Then
                    ' With children, the proposal follows the last child: last child "125" gives
                    ' "126", and last child "129" gives "", which disables New.
                    flagCalculatedNewConsumableGroupNumber = funSetNewConsumableGroupNumber((treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex).LastNode("GroupNumber").ToString))
                Else
                    ' Without children, the first child number is the group's own number with "1"
                    ' appended, so "12" proposes "121".
                    flagCalculatedNewConsumableGroupNumber = (treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex)("GroupNumber")).ToString & "1"
                End If
            Else
                flagCalculatedNewConsumableGroupNumber = ""
            End If
        Else
            SelectedConsumableGroupNumber = ""
            SelectedConsumableGroupNumberTitle = ""
            SelectedConsumableGroupNodeIndex = -1
            SelectedConsumableGroupParentNodeIndex = -1
            frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey = SelectedConsumableGroupNumber
            flagCalculatedNewConsumableGroupNumber = "1"
        End If

        ' Loading is finished, so from here on focus changes update the selection fields.
        flagLoadingData = False

        ' Close Wait Form
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        ' Runs after the wait form closes and after the selection fields are set, because the
        ' button states depend on both.
        Call procSetUpButtons()


    End Sub

    Private Sub procGetData()

        'Get Consumable Groups
        Call procRefreshCG()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from ConsumableGroupList inside one unbound-load batch. Numbers of
    ''' length 1 become roots. A longer number is placed under the longest prefix that already
    ''' exists in the tree, so "1234" tries "123", then "12", then "1". A prefix is found only if
    ''' its node was appended earlier in the loop. When no prefix is found, the item gets no node.
    ''' </summary>
    Private Sub procRefreshCG() 'routine for tree loading

        'paras
        Dim lngLen As Integer, lngNdx As Integer, lngNdx1 As Integer

        'init routine
        lngNdx = 0
        ' BeginUnboundLoad and the EndUnboundLoad at the end bracket the clear and all appends, so
        ' the tree is updated as one batch.
        treelistCG.BeginUnboundLoad()

        'clear the tree
        treelistCG.Nodes.Clear()

        'main loop
        For lngNdx = 0 To ConsumableGroupList.Count - 1

            'number and description
            lngLen = ConsumableGroupList.Item(lngNdx).GroupNumber.Length

            'first level
            If lngLen = 1 Then

                'insert node
                Dim myNode As New MyNode(lngNdx, treelistCG.Nodes)
                ' Root node: parent -1 puts it at the top level.
                treelistCG.AppendNode(myNode, -1)

                ' set values
                treelistCG.FindNodeByID(lngNdx).SetValue(0, ConsumableGroupList.Item(lngNdx).ItemStamp)
                treelistCG.FindNodeByID(lngNdx).SetValue(1, ConsumableGroupList.Item(lngNdx).GroupNumber)
                treelistCG.FindNodeByID(lngNdx).SetValue(2, ConsumableGroupList.Item(lngNdx).GroupTitle)
                treelistCG.FindNodeByID(lngNdx).SetValue(3, "")
                treelistCG.FindNodeByID(lngNdx).SetValue(4, "")
                ' Column 5 holds the number and title joined by two spaces, for example "12
                ' Paints".
                treelistCG.FindNodeByID(lngNdx).SetValue(5, ConsumableGroupList.Item(lngNdx).GroupNumber & "  " & ConsumableGroupList.Item(lngNdx).GroupTitle)
                ' Column 6 holds the number's length, which is the node's depth, and column 7
                ' holds the in-use flag that procSetUpButtons reads before it enables Delete.
                treelistCG.FindNodeByID(lngNdx).SetValue(6, ConsumableGroupList.Item(lngNdx).GroupNumber.Length)
                treelistCG.FindNodeByID(lngNdx).SetValue(7, ConsumableGroupList.Item(lngNdx).IsGroupInUse)
                treelistCG.FindNodeByID(lngNdx).ImageIndex = 3
                treelistCG.FindNodeByID(lngNdx).SelectImageIndex = 3

            Else
                'other levels
                Dim myNode As New MyNode(lngNdx, treelistCG.Nodes)

                ' Walks prefixes from length-1 down to 1, so the nearest existing ancestor is
                ' chosen before any more distant one.
                For lngNdx1 = (ConsumableGroupList.Item(lngNdx).GroupNumber.Length - 1) To 1 Step -1

                    ' An exception raised while testing or appending one prefix is swallowed, and
                    ' the loop goes on to the next, shorter prefix.
                    Try
                        If Not IsNothing(treelistCG.FindNodeByFieldValue("GroupNumber", ConsumableGroupList.Item(lngNdx).GroupNumber.Substring(0, lngNdx1))) Then
                            treelistCG.AppendNode(myNode, treelistCG.FindNodeByFieldValue("GroupNumber", ConsumableGroupList.Item(lngNdx).GroupNumber.Substring(0, lngNdx1)))

                            ' set values
                            treelistCG.FindNodeByID(lngNdx).SetValue(0, ConsumableGroupList.Item(lngNdx).ItemStamp)
                            treelistCG.FindNodeByID(lngNdx).SetValue(1, ConsumableGroupList.Item(lngNdx).GroupNumber)
                            treelistCG.FindNodeByID(lngNdx).SetValue(2, ConsumableGroupList.Item(lngNdx).GroupTitle)
                            treelistCG.FindNodeByID(lngNdx).SetValue(3, "")
                            treelistCG.FindNodeByID(lngNdx).SetValue(4, "")
                            treelistCG.FindNodeByID(lngNdx).SetValue(5, ConsumableGroupList.Item(lngNdx).GroupNumber & "  " & ConsumableGroupList.Item(lngNdx).GroupTitle)
                            treelistCG.FindNodeByID(lngNdx).SetValue(6, ConsumableGroupList.Item(lngNdx).GroupNumber.Length)
                            treelistCG.FindNodeByID(lngNdx).SetValue(7, ConsumableGroupList.Item(lngNdx).IsGroupInUse)
                            treelistCG.FindNodeByID(lngNdx).ImageIndex = 3
                            treelistCG.FindNodeByID(lngNdx).SelectImageIndex = 3
                            ' Stops at the first ancestor found, so a node is appended only once.
                            Exit For

                        End If
                    Catch ex As Exception
                    End Try
                Next

            End If

        Next

        'unbound
        treelistCG.EndUnboundLoad()

    End Sub

    ''' <summary>
    ''' Sets the four buttons and their matching popup items from the current selection, then asks
    ''' GetAccessGranted about each one that is still enabled. The access check can only turn an
    ''' item off, never on. View is never put through the access check.
    ''' </summary>
    Private Sub procSetUpButtons()

        ' add any code related to form border buttons access control

        If SelectedConsumableGroupNumber = "" Then

            cbtNew.Enabled = True
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False

            popmnuConsumableGroups.Items("NewConsumableGroup").Enabled = True
            popmnuConsumableGroups.Items("EditConsumableGroup").Enabled = False
            popmnuConsumableGroups.Items("DeleteConsumableGroup").Enabled = False
            popmnuConsumableGroups.Items("ViewConsumableGroup").Enabled = False

            'new edit removed
            If cbtNew.Enabled Then cbtNew.Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "NewConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            ' Edit and Delete were just disabled, so in this branch only the New check can
            ' actually change anything.
            If cbtEdit.Enabled Then cbtEdit.Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "EditConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled Then cbtDelete.Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "DeleteConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            'added
            If popmnuConsumableGroups.Items("NewConsumableGroup").Enabled Then popmnuConsumableGroups.Items("NewConsumableGroup").Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "NewConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuConsumableGroups.Items("EditConsumableGroup").Enabled Then popmnuConsumableGroups.Items("EditConsumableGroup").Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "EditConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuConsumableGroups.Items("DeleteConsumableGroup").Enabled Then popmnuConsumableGroups.Items("DeleteConsumableGroup").Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "DeleteConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        Else
            ' New follows the calculated number: a selection that is 3 or more characters deep, or
            ' whose last child ends in 9, leaves New off.
            If flagCalculatedNewConsumableGroupNumber <> "" Then
                cbtNew.Enabled = True
                popmnuConsumableGroups.Items("NewConsumableGroup").Enabled = True
            Else
                cbtNew.Enabled = False
                popmnuConsumableGroups.Items("NewConsumableGroup").Enabled = False
            End If
            cbtEdit.Enabled = True
            ' A group with child nodes cannot be deleted.
            If treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex).HasChildren = True Then
                cbtDelete.Enabled = False
                popmnuConsumableGroups.Items("DeleteConsumableGroup").Enabled = False
            ElseIf CBool(treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex).GetValue("myColCGInUse")) Then
                cbtDelete.Enabled = False
                popmnuConsumableGroups.Items("DeleteConsumableGroup").Enabled = False
            Else
                cbtDelete.Enabled = True
                popmnuConsumableGroups.Items("DeleteConsumableGroup").Enabled = True
            End If
            cbtView.Enabled = True

            popmnuConsumableGroups.Items("EditConsumableGroup").Enabled = True
            popmnuConsumableGroups.Items("ViewConsumableGroup").Enabled = True

            ' These access checks run after the structural rules, so a user without the right
            ' loses the item even when the tree state would allow it.
            If cbtNew.Enabled Then cbtNew.Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "NewConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtEdit.Enabled Then cbtEdit.Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "EditConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled Then cbtDelete.Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "DeleteConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuConsumableGroups.Items("NewConsumableGroup").Enabled Then popmnuConsumableGroups.Items("NewConsumableGroup").Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "NewConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuConsumableGroups.Items("EditConsumableGroup").Enabled Then popmnuConsumableGroups.Items("EditConsumableGroup").Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "EditConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuConsumableGroups.Items("DeleteConsumableGroup").Enabled Then popmnuConsumableGroups.Items("DeleteConsumableGroup").Enabled = modCom.GetAccessGranted("ConsumableGroupsManager", "DeleteConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

    End Sub

#End Region

#Region "Refresh"

    ''' <summary>
    ''' Brings the tree up to date after a group is created, edited or deleted, then selects
    ''' SelectedConsumableGroup and resets the buttons. "New" and "Delete" build a fresh list;
    ''' "Edit" reloads only the matching item. Any other mode string skips straight to the selection
    ''' step.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedConsumableGroup As String, ByVal RefreshMode As String)

        Select Case RefreshMode

            ' The new group's number is passed in, and its node is found by value after the
            ' rebuild, because node IDs are list indexes.
            Case "New"

                'consumable group don't exists in list take from database
                flagLoadingData = True
                ConsumableGroupList = New clsPOConsumableGroupList(VesselsConnectionString)

                'get data
                Call procGetData()

                If treelistCG.Nodes.Count <> 0 Then
                    frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey = SelectedConsumableGroup
                    ' Looking up a number that is not in the rebuilt tree returns Nothing, and
                    ' reading Id from it throws, so the caller must pass a number that exists.
                    SelectedConsumableGroupNodeIndex = treelistCG.FindNodeByFieldValue("GroupNumber", SelectedConsumableGroup).Id
                    ' Same rule as in Load: shorter than 3 characters may get a child, with the
                    ' number derived from the last child or by appending "1".
                    If SelectedConsumableGroup.Length < 3 Then
                        If treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex).HasChildren Then
                            flagCalculatedNewConsumableGroupNumber = funSetNewConsumableGroupNumber((treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex).LastNode("GroupNumber").ToString))
                        Else
                            flagCalculatedNewConsumableGroupNumber = (treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex)("GroupNumber")).ToString & "1"
                        End If
                    Else
                        flagCalculatedNewConsumableGroupNumber = ""
                    End If
                Else
                    ' Clearing the parameter as well makes the later RemoteSelectConsumableGroup
                    ' call, which does nothing on an empty tree, match the cleared fields.
                    SelectedConsumableGroupNumber = ""
                    SelectedConsumableGroup = SelectedConsumableGroupNumber
                    SelectedConsumableGroupNumberTitle = ""
                    SelectedConsumableGroupNodeIndex = -1
                    SelectedConsumableGroupParentNodeIndex = -1
                    frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey = SelectedConsumableGroupNumber
                    flagCalculatedNewConsumableGroupNumber = "1"
                End If

                flagLoadingData = False

            ' Reloads only the list item whose number matches and rebuilds the tree from the same
            ' list. The calculated new number is left as it was.
            Case "Edit" 'recreate list no refresh from database

                'loop through list, get item
                flagLoadingData = True
                ' When no item has that number, nothing is reloaded, but the tree is still
                ' rebuilt.
                For n = 0 To ConsumableGroupList.Count - 1
                    If ConsumableGroupList.Item(n).GroupNumber = SelectedConsumableGroup Then
                        ConsumableGroupList.Item(n).Load(SelectedConsumableGroup)
                        Exit For
                    End If
                Next
                'get the data
                Call procGetData()
                flagLoadingData = False

            ' After deletion the selection moves to the deleted group's parent, or to node 0 when
            ' the deleted group was a root.
            Case "Delete"

                'consumable group don't exists in list take from database
                flagLoadingData = True
                ConsumableGroupList = New clsPOConsumableGroupList(VesselsConnectionString)

                'get data
                Call procGetData()

                If treelistCG.Nodes.Count <> 0 Then
                    ' The parent is found by the node ID recorded before the rebuild, and that ID
                    ' is read as an index into the rebuilt tree.
                    If SelectedConsumableGroupParentNodeIndex <> -1 Then
                        ' The parameter is overwritten so that the final
                        ' RemoteSelectConsumableGroup call selects the parent, not the deleted
                        ' number.
                        SelectedConsumableGroupNumber = (treelistCG.FindNodeByID(SelectedConsumableGroupParentNodeIndex).GetValue("GroupNumber")).ToString
                        SelectedConsumableGroup = SelectedConsumableGroupNumber
                        SelectedConsumableGroupNumberTitle = (treelistCG.FindNodeByID(SelectedConsumableGroupParentNodeIndex).GetValue("myColCGNumberName")).ToString
                        SelectedConsumableGroupNodeIndex = treelistCG.FindNodeByFieldValue("GroupNumber", SelectedConsumableGroup).Id
                    Else
                        ' Root case: falls back to node 0, the first item of the new list.
                        SelectedConsumableGroupNumber = (treelistCG.FindNodeByID(0).GetValue("GroupNumber")).ToString
                        SelectedConsumableGroup = SelectedConsumableGroupNumber
                        SelectedConsumableGroupNumberTitle = (treelistCG.FindNodeByID(0).GetValue("myColCGNumberName")).ToString
                        SelectedConsumableGroupNodeIndex = 0
                    End If
                    ' The new number is then recalculated for the new selection, using the same
                    ' length and last-child rules as Load.
                    frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey = SelectedConsumableGroupNumber
                    If SelectedConsumableGroupNumber.Length < 3 Then
                        If treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex).HasChildren Then
                            flagCalculatedNewConsumableGroupNumber = funSetNewConsumableGroupNumber((treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex).LastNode("GroupNumber").ToString))
                        Else
                            flagCalculatedNewConsumableGroupNumber = (treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex)("GroupNumber")).ToString & "1"
                        End If
                    Else
                        flagCalculatedNewConsumableGroupNumber = ""
                    End If
                Else
                    SelectedConsumableGroupNumber = ""
                    SelectedConsumableGroup = SelectedConsumableGroupNumber
                    SelectedConsumableGroupNumberTitle = ""
                    SelectedConsumableGroupNodeIndex = -1
                    SelectedConsumableGroupParentNodeIndex = -1
                    frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey = SelectedConsumableGroupNumber
                    flagCalculatedNewConsumableGroupNumber = "1"
                End If

                flagLoadingData = False

        End Select

        'select consumable group, and set up buttons
        Call RemoteSelectConsumableGroup(SelectedConsumableGroup)
        Call procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Selects and expands the node with the given group number, copies its number, title, ID and
    ''' parent ID into the selection fields, and focuses the tree. On an empty tree it does nothing.
    ''' Otherwise the number must exist, because each lookup here uses the found node without a null
    ''' check.
    ''' </summary>
    Public Sub RemoteSelectConsumableGroup(ByVal SelectedConsumableGroup As String)

        If treelistCG.Nodes.Count <> 0 Then
            ' Each property is read through its own FindNodeByFieldValue lookup of the same
            ' number, so all of them refer to the same node.
            treelistCG.FindNodeByFieldValue("GroupNumber", SelectedConsumableGroup).Selected = True
            SelectedConsumableGroupNumber = (treelistCG.FindNodeByFieldValue("GroupNumber", SelectedConsumableGroup).GetValue("GroupNumber")).ToString
            SelectedConsumableGroupNumberTitle = (treelistCG.FindNodeByFieldValue("GroupNumber", SelectedConsumableGroup).GetValue("myColCGNumberName")).ToString
            SelectedConsumableGroupNodeIndex = treelistCG.FindNodeByFieldValue("GroupNumber", SelectedConsumableGroup).Id
            ' A root has no ParentNode, so -1 is stored for it.
            If treelistCG.FindNodeByFieldValue("GroupNumber", SelectedConsumableGroup).ParentNode IsNot Nothing Then
                SelectedConsumableGroupParentNodeIndex = treelistCG.FindNodeByFieldValue("GroupNumber", SelectedConsumableGroup).ParentNode.Id
            Else
                SelectedConsumableGroupParentNodeIndex = -1
            End If
            ' Expanding the node shows the selected group's children.
            treelistCG.FindNodeByFieldValue("GroupNumber", SelectedConsumableGroup).Expanded = True
            treelistCG.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Proposes the number after the given last child by integer increment, for example "47" gives
    ''' "48" and "5" gives "6". A number ending in 9 returns "", because adding 1 would carry into
    ''' the parent's digits ("19" would become "20"). The "" result disables New.
    ''' </summary>
    Private Function funSetNewConsumableGroupNumber(ByVal LastConsumableGroupNumber As String) As String

        'function code
        Dim strConsumableGroupsNumberNew As String = ""

        'if not last group
        If LastConsumableGroupNumber.Substring(LastConsumableGroupNumber.Length - 1, 1) <> "9" Then

            'set new group 
            strConsumableGroupsNumberNew = (CInt(LastConsumableGroupNumber) + 1).ToString

        Else

            'set new group parent 
            strConsumableGroupsNumberNew = ""

        End If

        'return
        Return strConsumableGroupsNumberNew

    End Function

#End Region

#Region "View, New, Edit and Delete"

    ''' <summary>
    ''' Opens the shared group dialog read-only for the selected group, if ManageFrame accepts a
    ''' "CONGDLG" frame; otherwise it reports that no more windows can open.
    ''' </summary>
    Private Sub procViewConsumableGroup()

        'create new window manager
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "CONGDLG", 2, "View") Then

            'declarations
            Dim objConsumableGroup As New clsPOConsumableGroup(VesselsConnectionString)

            'get consumable group
            objConsumableGroup.Load(SelectedConsumableGroupNumber)

            'dialog call 
            Dim dlgConsumableGroupNewEdit As New dlgConsumableGroupNewEdit(objConsumableGroup, VesselsConnectionString, "View", "ConsumableGroupsManager")

            'show dialog
            dlgConsumableGroupNewEdit.Show(Me)

            'exit
            Exit Sub

        Else
            ' Shown when ManageFrame refuses to open another "CONGDLG" frame.
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens the dialog in New mode with an empty group whose number is the calculated proposal, so
    ''' the dialog starts from a number that follows the selected group's existing children.
    ''' </summary>
    Private Sub procNewConsumableGroup()

        'create new window manager
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "CONGDLG", 1, "New") Then

            'declarations
            Dim objConsumableGroup As New clsPOConsumableGroup(VesselsConnectionString)

            'set consumable group number
            objConsumableGroup.GroupNumber = flagCalculatedNewConsumableGroupNumber

            'dialog call 
            Dim dlgConsumableGroupNewEdit As New dlgConsumableGroupNewEdit(objConsumableGroup, VesselsConnectionString, "New", "ConsumableGroupsManager")

            'show dialog
            dlgConsumableGroupNewEdit.Show(Me)

            'exit
            Exit Sub

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Loads the selected group and opens it in Edit mode; the dialog is modeless and owned, so it
    ''' keeps the manager from closing while it is open.
    ''' </summary>
    Private Sub procEditConsumableGroup()

        'create new window manager
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "CONGDLG", 2, "Edit") Then

            'declarations
            Dim objConsumableGroup As New clsPOConsumableGroup(VesselsConnectionString)

            'get consumable group
            objConsumableGroup.Load(SelectedConsumableGroupNumber)

            'dialog call 
            Dim dlgConsumableGroupNewEdit As New dlgConsumableGroupNewEdit(objConsumableGroup, VesselsConnectionString, "Edit", "ConsumableGroupsManager")

            'show dialog
            dlgConsumableGroupNewEdit.Show(Me)

            'exit
            Exit Sub

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' After a Yes answer, loads the selected group and calls UpdateDelete(False, ""). A return of
    ''' 1 counts as success and triggers the Delete refresh, which moves the selection to the
    ''' parent; any other value leaves the tree as it is.
    ''' </summary>
    Private Sub procDeleteConsumableGroup()

        'created 03/02/08
        If XtraMessageBox.Show("Delete selected consumable group?", "Info", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

            'declarations
            Dim objConsumableGroup As New clsPOConsumableGroup(VesselsConnectionString)

            'get consumable group
            objConsumableGroup.Load(SelectedConsumableGroupNumber)

            'delete record
            If objConsumableGroup.UpdateDelete(False, "") = 1 Then

                'refresh
                Call RefreshData(SelectedConsumableGroupNumber, "Delete")

                'set up buttons
                Call procSetUpButtons()

                'exit
                Exit Sub

            Else

                ' Any UpdateDelete result other than 1 ends here, and the tree is not refreshed.
                XtraMessageBox.Show("Consumable group not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

            End If

        Else

            ' Answering No gives the same message as a failed delete.
            XtraMessageBox.Show("Consumable group not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End If

    End Sub

    ''' <summary>
    ''' Copies the newly focused node into the selection fields, recomputes the proposed child
    ''' number and refreshes the buttons. It is skipped while flagLoadingData is set, so rebuilding
    ''' the tree does not change the selection.
    ''' </summary>
    Private Sub treelistCG_FocusedNodeChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles treelistCG.FocusedNodeChanged

        If Not flagLoadingData Then
            SelectedConsumableGroupNumber = (e.Node.GetValue("GroupNumber")).ToString
            ' The title here is read from column index 5, the "number  title" text set in
            ' procRefreshCG.
            SelectedConsumableGroupNumberTitle = (e.Node.GetValue(5)).ToString
            SelectedConsumableGroupNodeIndex = e.Node.Id
            If e.Node.ParentNode IsNot Nothing Then
                SelectedConsumableGroupParentNodeIndex = e.Node.ParentNode.Id
            Else
                SelectedConsumableGroupParentNodeIndex = -1
            End If
            frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey = SelectedConsumableGroupNumber
            ' Same rule as in Load and RefreshData, applied directly to e.Node.
            If SelectedConsumableGroupNumber.Length < 3 Then
                If e.Node.HasChildren Then
                    flagCalculatedNewConsumableGroupNumber = funSetNewConsumableGroupNumber((e.Node.LastNode("GroupNumber").ToString))
                Else
                    flagCalculatedNewConsumableGroupNumber = (e.Node("GroupNumber")).ToString & "1"
                End If
            Else
                flagCalculatedNewConsumableGroupNumber = ""
            End If
            Call procSetUpButtons()
        End If

    End Sub

#End Region

#Region "Users Controls"

    ''' <summary>
    ''' Custom button 0 is a toggle: checking it expands every node.
    ''' </summary>
    Private Sub gboxConsumableGroups_CustomButtonChecked(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxConsumableGroups.CustomButtonChecked

        'Expand Collapse
        Select Case e.Button.Properties.VisibleIndex
            Case 0
                treelistCG.ExpandAll()

        End Select

    End Sub

    Private Sub gboxConsumableGroups_CustomButtonUnchecked(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxConsumableGroups.CustomButtonUnchecked

        'Expand Collapse
        Select Case e.Button.Properties.VisibleIndex
            Case 0
                treelistCG.CollapseAll()
                ' After collapsing everything, re-expanding the focused node's subtree keeps the
                ' current selection and its children in view.
                If treelistCG.FocusedNode IsNot Nothing Then treelistCG.FocusedNode.ExpandAll()

        End Select

    End Sub

    ''' <summary>
    ''' Handles the group box's custom buttons: index 1 prints and index 2 opens help; other indexes
    ''' do nothing here.
    ''' </summary>
    Private Sub gboxConsumableGroups_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxConsumableGroups.CustomButtonClick

        Select Case e.Button.Properties.VisibleIndex

            Case 1  'Print
                Dim OldCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                ' The previous cursor is saved so it can be put back after the document is built
                ' and the preview is shown.
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                PrintableComponentLinkConsumableGroups.CreateDocument()
                ' Fits the printed tree to one page across.
                PrintableComponentLinkConsumableGroups.PrintingSystem.Document.AutoFitToPagesWidth = 1I
                PrintableComponentLinkConsumableGroups.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                System.Windows.Forms.Cursor.Current = OldCursor

            ' HelpFilesViewer picks either the built-in help form or the system browser; any other
            ' value shows nothing.
            Case 2  'Help
                'Show
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

                    Case "Help viewer" 'local

                        ' The help form is registered with ManageFrame like the dialogs, so it can
                        ' also be refused.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                            Dim fhelp As New frmHelp

                            fhelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                            fhelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' When on-line help is chosen but no internet connection is
                                    ' found, the form falls back to the local server location.
                                    If Not (frmZALVINIA.ZALVINIA.TestInternetConnection) Then
                                        fhelp.HelpFilesLocation = "Local server"
                                    Else
                                        fhelp.HelpFilesLocation = "On-line"
                                    End If
                                    ' Only English and Polish have help files; any other language
                                    ' leaves HelpFile unset before the form is shown.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            fhelp.HelpFile = "7200_ConsumablesGroups.html"
                                        Case "Polish"
                                            fhelp.HelpFile = "7200_ConsumablesGroupsPOL.html"
                                        Case Else
                                    End Select
                                Case "Local server"
                                    fhelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            fhelp.HelpFile = "7200_ConsumablesGroups.html"
                                        Case "Polish"
                                            fhelp.HelpFile = "7200_ConsumablesGroupsPOL.html"
                                        Case Else
                                    End Select
                                Case Else
                            End Select

                            fhelp.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Sub
                        End If

                    ' Browser mode hands the on-line address, or the local directory joined with
                    ' the file name, to Process.Start; unknown locations or languages open
                    ' nothing.
                    Case "Web browser" 'on-line
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/7200_ConsumablesGroups.html")
                                    Case "Polish"
                                        Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/7200_ConsumablesGroupsPOL.html")
                                    Case Else
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "7200_ConsumablesGroups.html")
                                    Case "Polish"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "7200_ConsumablesGroupsPOL.html")
                                    Case Else
                                End Select
                            Case Else
                        End Select
                    Case Else
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Each toolbar button and the popup menu item with the same action call one shared procedure,
    ''' so both paths behave the same.
    ''' </summary>
    Private Sub cbtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtView.Click
        Call procViewConsumableGroup()
    End Sub


    Private Sub ViewConsumableGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewConsumableGroup.Click
        Call procViewConsumableGroup()
    End Sub


    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        Call procNewConsumableGroup()
    End Sub

    Private Sub NewConsumableGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewConsumableGroup.Click
        Call procNewConsumableGroup()
    End Sub


    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        Call procEditConsumableGroup()
    End Sub

    Private Sub EditConsumableGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConsumableGroup.Click
        Call procEditConsumableGroup()
    End Sub


    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        Call procDeleteConsumableGroup()
    End Sub

    Private Sub DeleteConsumableGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteConsumableGroup.Click
        Call procDeleteConsumableGroup()
    End Sub

    ''' <summary>
    ''' Close still passes through FormClosing, which cancels it while any owned dialog is open.
    ''' </summary>
    Private Sub cbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub

#End Region

End Class
