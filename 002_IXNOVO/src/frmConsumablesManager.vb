' Manages consumables with a tree of consumable groups and a grid of the consumables in the
' focused group, plus New, Edit, View and Delete actions that open dialogs. The constructor loads
' the group list and shows a wait form. Load scales fonts to the screen DPI, builds the tree with
' procRefreshCG, binds the full consumable list and then closes the wait form. Focus changes in
' the tree reload ConsumableList, and focus changes in the grid update the selected stamp and
' index. Those values are mirrored into frmZALVINIA's frame keys and decide which toolbar buttons
' and menu items procSetUpButtons enables. Dialogs and popups are shown owned by this form, and
' closing is refused while any of them is still open.
Imports System
Imports System.IO
Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports DevExpress.Data
Imports DevExpress.Export
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.StyleFormatConditions
Imports IXNOVO.modFunctions
Imports IXNOVO.modCom
Imports DevExpress.XtraTreeList.Columns

''' <summary>
''' This form shows consumable groups in an unbound tree and the consumables of the chosen group in
''' a grid. Its selection is mirrored into the ZALVINIA frame keys for "treelistCG" and "gridC".
''' </summary>
Public Class frmConsumablesManager

#Region "Initialization"

    ' Form state flags
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Stays True from the constructor until the end of Load, so treelistCG_FocusedNodeChanged
    ''' ignores the focus events raised while the tree is being filled.
    ''' </summary>
    Public flagLoadingData As Boolean = False

    ''' <summary>
    ''' Passed to every list, consumable and dialog this form creates; the access checks in
    ''' procSetUpButtons use frmZALVINIA.ZALVINIA.VesselsConnectionString instead.
    ''' </summary>
    Private VesselsConnectionString As String = ""          ' User's vessels connection string

    ' Public data
    Public SelectedConsumableGroupNumber As String = ""    ' Selected consumable group number
    ''' <summary>
    ''' Holds column 5 of the focused node, which is the "number  title" text; the print preview
    ''' uses it as the report header.
    ''' </summary>
    Public SelectedConsumableGroupNumberTitle As String = ""    ' Selected consumable group number title
    ''' <summary>
    ''' An empty string means no consumable is selected, and procSetUpButtons takes its first branch
    ''' in that case.
    ''' </summary>
    Public SelectedConsumableItemStamp As String = ""      ' Selected consumable item stamp
    ''' <summary>
    ''' A data-source index into ConsumableList, or -1 when no row is focused; procSetUpButtons
    ''' reads IsOriginalConsumable through it.
    ''' </summary>
    Public SelectedConsumableIndex As Integer = -1         ' Selected consumable muber
    ''' <summary>
    ''' Stays -1 until a tree node gets focus after loading; the print header tests for -1. The root
    ''' node has Id 0, so focusing the root does not count as -1.
    ''' </summary>
    Public SelectedConsumableGroupNodeIndex As Integer = -1    ' Selected node index in treelist

    ' Collections
    Dim ConsumableGroupList As clsPOConsumableGroupList
    ''' <summary>
    ''' Serves as the grid's data source and is replaced by a new list each time the group changes;
    ''' the grid's data-source row indexes point straight into it.
    ''' </summary>
    Dim ConsumableList As clsPOConsumableList

    ' Splash screen
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ' CONSTRUCTOR
    Public Sub New(ByVal relVesselsConnectionString As String)

        ' Set before InitializeComponent so that events raised during setup are ignored until Load
        ' clears the flag.
        flagLoadingData = True

        ' Initialize form component
        InitializeComponent()

        ' Get form size

        modCom.GetFormSize(Me, False)

        Me.flagCanClose = True

        ' Get connection string
        VesselsConnectionString = relVesselsConnectionString

        ' Update caption
        Me.Text = "Consumables manager"

        ' Show sppash
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' Get list of consumable group and consumables
        ConsumableGroupList = New clsPOConsumableGroupList(VesselsConnectionString)
    End Sub

#End Region

#Region "Terminate"

    ''' <summary>
    ''' Fires each time this form loses activation, so the parent form repaints with any changes
    ''' made here.
    ''' </summary>
    Private Sub frmConsumablesManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        ' Ricevera tutto l'update nella form padre (Refresh)
        frmZALVINIA.Refresh()

    End Sub

    ''' <summary>
    ''' The size is saved before the "ConsumablesManager" frame slot is released in ZALVINIA.
    ''' </summary>
    Private Sub frmConsumablesManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Update form state
        Call modCom.SaveFormSize(Me, Nothing)

        ' Update frame state
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "ConsumablesManager", 1, "View")

    End Sub

    ''' <summary>
    ''' Owned forms include the dialogs and the ConsumableNumber popups shown with Show(Me), so
    ''' closing is cancelled until the user closes them. The help viewer is shown without an owner
    ''' and does not block closing.
    ''' </summary>
    Private Sub frmConsumablesManager_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Nessuna form deve essere aperta altrimenti non posso chiudere questa
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

#End Region

#Region "Form load"

    ''' <summary>
    ''' The order matters: fonts are scaled first, then the size is restored and the data loaded,
    ''' and only then is the wait form opened in the constructor closed. Buttons are set up from the
    ''' resulting selection, and flagLoadingData is cleared last so tree focus events start
    ''' reloading the grid.
    ''' </summary>
    Private Sub frmConsumablesManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Graphics
        Dim g As Graphics = Me.CreateGraphics

        ' Adapt to screen resolution (font size)
        If g.DpiX <> 96 Then

            ' Example at 120 DPI: the form and menu use 96/120 = 0.8, so a 10 pt font becomes 8
            ' pt. The controls below use 100/120, so a 10 pt font becomes about 8.33 pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96.0! / g.DpiX)
            popmnuConsumables.Font = New Font(popmnuConsumables.Font.FontFamily, popmnuConsumables.Font.Size * 96.0! / g.DpiX)

            Me.gboxConsumableGroups.AppearanceCaption.Font = New Font(Me.gboxConsumableGroups.AppearanceCaption.Font.FontFamily, Me.gboxConsumableGroups.AppearanceCaption.Font.Size * 100.0! / g.DpiX)

            Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100.0! / g.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100.0! / g.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100.0! / g.DpiX)
            Me.cbtView.Font = New Font(Me.cbtView.Font.FontFamily, Me.cbtView.Font.Size * 100.0! / g.DpiX)
            Me.cbtClose.Font = New Font(Me.cbtClose.Font.FontFamily, Me.cbtClose.Font.Size * 100.0! / g.DpiX)

            Me.treelistCG.Font = New Font(Me.treelistCG.Font.FontFamily, Me.treelistCG.Font.Size * 100.0! / g.DpiX)
            ' The first format condition keeps a bold font at the scaled size.
            Me.treelistCG.FormatConditions(0).Appearance.Font = New Font(Me.treelistCG.FormatConditions(0).Appearance.Font.FontFamily, Me.treelistCG.FormatConditions(0).Appearance.Font.Size * 100.0! / g.DpiX, FontStyle.Bold)
            Me.myColCGNumberName.AppearanceHeader.Font = New Font(Me.myColCGNumberName.AppearanceHeader.Font.FontFamily, Me.myColCGNumberName.AppearanceHeader.Font.Size * 100.0! / g.DpiX)
            Me.myColCGNumberName.AppearanceCell.Font = New Font(Me.myColCGNumberName.AppearanceCell.Font.FontFamily, Me.myColCGNumberName.AppearanceCell.Font.Size * 100.0! / g.DpiX)

            Me.gridC.Font = New Font(Me.gridC.Font.FontFamily, Me.gridC.Font.Size * 100.0! / g.DpiX)
            Me.colConsumableNumber.AppearanceHeader.Font = New Font(Me.colConsumableNumber.AppearanceHeader.Font.FontFamily, Me.colConsumableNumber.AppearanceHeader.Font.Size * 100.0! / g.DpiX)
            Me.colConsumableNumber.AppearanceCell.Font = New Font(Me.colConsumableNumber.AppearanceCell.Font.FontFamily, Me.colConsumableNumber.AppearanceCell.Font.Size * 100.0! / g.DpiX)
            Me.colConsumableTitle.AppearanceHeader.Font = New Font(Me.colConsumableTitle.AppearanceHeader.Font.FontFamily, Me.colConsumableTitle.AppearanceHeader.Font.Size * 100.0! / g.DpiX)
            Me.colConsumableTitle.AppearanceCell.Font = New Font(Me.colConsumableTitle.AppearanceCell.Font.FontFamily, Me.colConsumableTitle.AppearanceCell.Font.Size * 100.0! / g.DpiX)
            Me.colUnitTitle.AppearanceHeader.Font = New Font(Me.colUnitTitle.AppearanceHeader.Font.FontFamily, Me.colUnitTitle.AppearanceHeader.Font.Size * 100.0! / g.DpiX)
            Me.colUnitTitle.AppearanceCell.Font = New Font(Me.colUnitTitle.AppearanceCell.Font.FontFamily, Me.colUnitTitle.AppearanceCell.Font.Size * 100.0! / g.DpiX)
            Me.colRemarksC.AppearanceHeader.Font = New Font(Me.colRemarksC.AppearanceHeader.Font.FontFamily, Me.colRemarksC.AppearanceHeader.Font.Size * 100.0! / g.DpiX)
            Me.colRemarksC.AppearanceCell.Font = New Font(Me.colRemarksC.AppearanceCell.Font.FontFamily, Me.colRemarksC.AppearanceCell.Font.Size * 100.0! / g.DpiX)
        End If

        ' The Graphics from CreateGraphics is disposed once DpiX has been read.
        g.Dispose()

        ' Restore form size
        GetFormSize(Me, False)

        ' Get form data
        procGetData()

        ' Close splash
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        ' Set up buttons
        procSetUpButtons()

        ' End of data loading
        Me.flagLoadingData = False

    End Sub

    ' Get data
    Private Sub procGetData()

        ' Refresh treelist
        procRefreshCG()

        ' Create consumable list sorted by number field
        ConsumableList = New clsPOConsumableList(frmZALVINIA.ZALVINIA.SystemLanguage, VesselsConnectionString, True)

        ' Refresh grid
        procRefreshDataC(False)

    End Sub

    ' Refresh data in grid
    Private Sub procRefreshDataC(ByVal RemainSelection As Boolean)

        ' Rebinds the grid to the current ConsumableList and then records the focused row as the
        ' selection. The RemainSelection argument is not read.
        Me.gridC.DataSource = ConsumableList
        Me.gridC.MainView.RefreshData()

        ' Integer.MinValue is the grid's invalid row handle, which is what the grid reports when
        ' the list is empty.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                ' Stores the stamp, then the index, then mirrors the stamp to the frame key. If
                ' any step throws, the error is swallowed and the later steps are skipped.
                Me.SelectedConsumableItemStamp = ConsumableList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                Me.SelectedConsumableIndex = gviewMainView.GetFocusedDataSourceRowIndex
                frmZALVINIA.ZALVINIA.Frames("ConsumablesManager").ItemSelectedKeys("gridC").ItemKey = Me.SelectedConsumableItemStamp
            Catch ex As Exception
                ' Errore beep!!! 
            End Try
        End If

    End Sub

#End Region

#Region "Refresh data"

    ''' <summary>
    ''' RefreshMode "New" reloads the whole list for the current group, or all consumables when no
    ''' group is set. "Edit" reloads the matching item in place, and "Delete" removes the matching
    ''' item from the local list only. Any other mode just rebinds. The grid is then rebound, the
    ''' selection is re-recorded and refocused, and the buttons are reset.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedConsumable As String, ByVal RefreshMode As String)

        Select Case RefreshMode

            Case "New"

                ' Update collections
                If SelectedConsumableGroupNumber <> "" Then
                    ' The two constructors differ in argument types and order: one takes a group
                    ' number first, and the other takes the language first with a trailing True.
                    ConsumableList = New clsPOConsumableList(SelectedConsumableGroupNumber, VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
                Else
                    ConsumableList = New clsPOConsumableList(frmZALVINIA.ZALVINIA.SystemLanguage, VesselsConnectionString, True)
                End If

            Case "Edit"

                ' Refresh data
                For i = 0 To ConsumableList.Count - 1
                    ' The search is linear by ItemStamp, and only the first match is reloaded. If
                    ' no item matches, nothing is reloaded, but the stamp still becomes the
                    ' selection below.
                    If ConsumableList(i).ItemStamp = SelectedConsumable Then
                        ConsumableList(i).LoadByItemStamp(ConsumableList(i).ItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage)
                        Exit For
                    End If
                Next

            Case "Delete"

                ' Remove data
                For i = 0 To ConsumableList.Count - 1
                    If ConsumableList(i).ItemStamp = SelectedConsumable Then
                        ' Exit For follows RemoveAt at once, so the loop never reads past the
                        ' shortened list. Clearing the argument marks that a row was removed.
                        ConsumableList.RemoveAt(i)
                        SelectedConsumable = ""
                        Exit For
                    End If
                Next

        End Select

        ' The same list object is assigned again and the view refreshed, so the grid shows the
        ' items removed or reloaded in place.
        Me.gridC.DataSource = ConsumableList
        Me.gridC.MainView.RefreshData()

        ' After a delete, the stored stamp is read from the row that the grid now focuses instead of
        ' taking the cleared argument.
        If RefreshMode <> "Delete" Then
            ' For New and Edit, the stamp passed in becomes the selection, so
            ' RemoteSelectConsumable can focus the new or edited row by its stamp.
            Me.SelectedConsumableItemStamp = SelectedConsumable
        ElseIf gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedConsumableItemStamp = ConsumableList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedConsumableItemStamp = ""
        End If

        ' The frame key follows the stored stamp, so frmZALVINIA sees the same selection as this
        ' form.
        frmZALVINIA.ZALVINIA.Frames("ConsumablesManager").ItemSelectedKeys("gridC").ItemKey = Me.SelectedConsumableItemStamp

        ' Moving focus to the located row raises gviewMainView_FocusedRowChanged, which sets the
        ' stamp and index again from that row.
        RemoteSelectConsumable(SelectedConsumableItemStamp)

        ' Set up buttons
        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Finds a row by the displayed text of the ItemStamp column and focuses it. An empty stamp or
    ''' a stamp not in the grid leaves focus where it is.
    ''' </summary>
    Public Sub RemoteSelectConsumable(ByVal SelectedConsumable As String)

        Dim tmpRowHandle As Integer = 0
        Dim ConsumableStampColumn As DevExpress.XtraGrid.Columns.GridColumn = gviewMainView.Columns("ItemStamp")

        Try
            Me.SelectedConsumableItemStamp = SelectedConsumable
            ' The search starts at row handle 0 and returns the invalid row handle when nothing
            ' matches. If the call throws, tmpRowHandle keeps 0, so the first row gets focus.
            tmpRowHandle = gviewMainView.LocateByDisplayText(0, ConsumableStampColumn, Me.SelectedConsumableItemStamp)

        Catch ex As Exception
            ' Errore beep!!!
        End Try

        ' Focus changes only when a row was found.
        If tmpRowHandle <> Integer.MinValue Then
            gviewMainView.FocusedRowHandle = tmpRowHandle
        End If

    End Sub

#End Region

#Region "Refresh CG"

    ''' <summary>
    ''' A plain TreeListNode subclass that exposes the id and owner constructor, so procRefreshCG
    ''' can create nodes before appending them.
    ''' </summary>
    Public Class MyNode
        Inherits TreeListNode

        Public Sub New(ByVal id As Integer, ByVal owner As TreeListNodes)
            MyBase.New(id, owner)
        End Sub

    End Class

    ' Refresh groups list
    Private Sub procRefreshCG()

        ' Node index
        Dim NodeIndex As Integer = 0

        ' Turn off data and painting
        Me.treelistCG.BeginUnboundLoad()

        ' Clear list
        Me.treelistCG.Nodes.Clear()

        ' Root create
        Dim RootNode As New MyNode(0, Me.treelistCG.Nodes)
        ' The root has ID 0. Group nodes below are filled through the node that AppendNode
        ' returns, so their IDs need not follow the list index.
        Me.treelistCG.AppendNode(RootNode, -1)
        ' The values are set by column index: 0 is the item stamp, 1 the group number, 2 the
        ' title, 3 and 4 stay empty, 5 is the display text and 6 the number length. The root has
        ' an empty group number, so focusing it loads the unfiltered list in FocusedNodeChanged.
        Me.treelistCG.FindNodeByID(0).SetValue(0, "")
        Me.treelistCG.FindNodeByID(0).SetValue(1, "")
        Me.treelistCG.FindNodeByID(0).SetValue(2, "")
        Me.treelistCG.FindNodeByID(0).SetValue(3, "")
        Me.treelistCG.FindNodeByID(0).SetValue(4, "")
        ' Column 5 is what the tree shows and what FocusedNodeChanged copies into
        ' SelectedConsumableGroupNumberTitle.
        Me.treelistCG.FindNodeByID(0).SetValue(5, "Not predefined consumables")
        Me.treelistCG.FindNodeByID(0).SetValue(6, 0)
        ' Every node in the tree uses image 4, both normal and selected.
        Me.treelistCG.FindNodeByID(0).ImageIndex = 4
        Me.treelistCG.FindNodeByID(0).SelectImageIndex = 4

        ' Create groups
        For i = 0 To ConsumableGroupList.Count - 1

            ' Get length
            Select Case ConsumableGroupList(i).GroupNumber.Length
                ' A one-character group number is a top-level group and is appended under the
                ' root, whose node ID is 0.
                Case 1

                    ' Path 1: first level
                    Dim NewNode As New MyNode(i + 1, Me.treelistCG.Nodes)
                    Dim AddedNode As TreeListNode = Me.treelistCG.AppendNode(NewNode, 0)
                    AddedNode.SetValue(0, ConsumableGroupList(i).ItemStamp)
                    AddedNode.SetValue(1, ConsumableGroupList(i).GroupNumber)
                    AddedNode.SetValue(2, ConsumableGroupList(i).GroupTitle)
                    AddedNode.SetValue(3, "")
                    AddedNode.SetValue(4, "")
                    AddedNode.SetValue(5, ConsumableGroupList(i).GroupNumber & "  " & ConsumableGroupList(i).GroupTitle)
                    ' Column 6 stores the depth as the length of the group number, for example 1
                    ' for "1" and 3 for "125".
                    AddedNode.SetValue(6, ConsumableGroupList(i).GroupNumber.Length)
                    AddedNode.ImageIndex = 4
                    AddedNode.SelectImageIndex = 4

                ' Longer numbers look for a parent among the prefixes, trying the longest first. A
                ' group number of length 0 also lands here, but its loop runs from -1 to 1 with no
                ' steps, so that group is never added.
                Case Else

                    ' Create parent node
                    Dim NewNode As New MyNode(i + 1, Me.treelistCG.Nodes)

                    ' Path 2: lower levels, looking for father in the list
                    For NodeIndex = ConsumableGroupList(i).GroupNumber.Length - 1 To 1 Step -1
                        ' Example: for "1253" the loop tries "125", then "12", then "1", and
                        ' appends under the first prefix already in the tree. A parent therefore
                        ' has to come earlier in ConsumableGroupList than its children. If no
                        ' prefix is found, the group is left out of the tree. An exception on one
                        ' prefix moves on to the next shorter one.
                        Try    ' evitare che resituendo nothing vada in errore
                            ' The prefixes are at least one character long, so they never match
                            ' the root's empty group number.
                            If Not IsNothing(Me.treelistCG.FindNodeByFieldValue("GroupNumber", ConsumableGroupList(i).GroupNumber.Substring(0, NodeIndex))) Then
                                Dim AddedNode As TreeListNode = Me.treelistCG.AppendNode(NewNode, Me.treelistCG.FindNodeByFieldValue("GroupNumber", ConsumableGroupList(i).GroupNumber.Substring(0, NodeIndex)))
                                AddedNode.SetValue(0, ConsumableGroupList(i).ItemStamp)
                                AddedNode.SetValue(1, ConsumableGroupList(i).GroupNumber)
                                AddedNode.SetValue(2, ConsumableGroupList(i).GroupTitle)
                                AddedNode.SetValue(3, "")
                                AddedNode.SetValue(4, "")
                                AddedNode.SetValue(5, ConsumableGroupList(i).GroupNumber & "  " & ConsumableGroupList(i).GroupTitle)
                                AddedNode.SetValue(6, ConsumableGroupList(i).GroupNumber.Length)
                                AddedNode.ImageIndex = 4
                                AddedNode.SelectImageIndex = 4
                                ' Exit For stops after the nearest parent is found, so each group
                                ' is appended only once.
                                Exit For
                            End If
                        Catch ex As Exception
                        End Try
                    Next
            End Select
        Next

        ' Turn on data and painting
        Me.treelistCG.EndUnboundLoad()

    End Sub

#End Region

#Region "Set up buttons"

    ''' <summary>
    ''' Covers three states: no consumable selected, a consumable selected with no group (the root
    ''' or unfiltered list), and a consumable selected within a group. Each branch first sets the
    ''' enabled flags, then asks modCom.GetAccessGranted only for items that are still enabled. A
    ''' grant can therefore disable an item but never enable it, and View is never checked against a
    ''' grant.
    ''' </summary>
    Private Sub procSetUpButtons()

        ' With no selection, only New can stay enabled, and only if the user's access level grants
        ' it.
        If Me.SelectedConsumableItemStamp = "" Then

            ' If no consumables is selected - options for whole consumable collection

            ' Toolbar
            Me.cbtNew.Enabled = True
            Me.cbtEdit.Enabled = False
            Me.cbtDelete.Enabled = False
            Me.cbtView.Enabled = False

            ' Context menu
            Me.popmnuConsumables.Items("NewConsumable").Enabled = True
            Me.popmnuConsumables.Items("EditConsumable").Enabled = False
            Me.popmnuConsumables.Items("DeleteConsumable").Enabled = False
            Me.popmnuConsumables.Items("ViewConsumable").Enabled = False

            '  Check access grants
            If Me.cbtNew.Enabled = True Then
                Me.cbtNew.Enabled = modCom.GetAccessGranted("ConsumablesManager", "NewConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If Me.cbtEdit.Enabled = True Then
                Me.cbtEdit.Enabled = modCom.GetAccessGranted("ConsumablesManager", "EditConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If Me.cbtDelete.Enabled = True Then
                Me.cbtDelete.Enabled = modCom.GetAccessGranted("ConsumablesManager", "DeleteConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If Me.popmnuConsumables.Items("NewConsumable").Enabled = True Then
                Me.popmnuConsumables.Items("NewConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "NewConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If Me.popmnuConsumables.Items("EditConsumable").Enabled = True Then
                Me.popmnuConsumables.Items("EditConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "EditConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If Me.popmnuConsumables.Items("DeleteConsumable").Enabled = True Then
                Me.popmnuConsumables.Items("DeleteConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "DeleteConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

        Else

            ' An empty group number with a selected consumable means the unfiltered list is
            ' showing; New is switched off here.
            If Me.SelectedConsumableGroupNumber = "" Then

                ' No group is selected - options for one consumable

                ' Toolbar

                Me.cbtView.Enabled = True
                Me.popmnuConsumables.Items("ViewConsumable").Enabled = True

                Me.cbtNew.Enabled = False
                Me.popmnuConsumables.Items("NewConsumable").Enabled = False

                Me.cbtEdit.Enabled = True
                Me.popmnuConsumables.Items("EditConsumable").Enabled = True

                Me.cbtDelete.Enabled = True
                Me.popmnuConsumables.Items("DeleteConsumable").Enabled = True

                '  Check access grants
                If Me.cbtNew.Enabled = True Then
                    Me.cbtNew.Enabled = modCom.GetAccessGranted("ConsumablesManager", "NewConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If Me.cbtEdit.Enabled = True Then
                    ' SelectedConsumableIndex must be a valid index into ConsumableList here; it
                    ' is set by FocusedRowChanged and procRefreshDataC. Original consumables are
                    ' checked against the separate "EditConsumableOriginal" grant.
                    If ConsumableList(SelectedConsumableIndex).IsOriginalConsumable Then
                        Me.cbtEdit.Enabled = modCom.GetAccessGranted("ConsumablesManager", "EditConsumableOriginal", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    Else
                        Me.cbtEdit.Enabled = modCom.GetAccessGranted("ConsumablesManager", "EditConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    End If
                End If

                If Me.cbtDelete.Enabled = True Then
                    ' Delete follows the same rule as Edit: original consumables need
                    ' "DeleteConsumableOriginal", and others need "DeleteConsumable".
                    If ConsumableList(SelectedConsumableIndex).IsOriginalConsumable Then
                        Me.cbtDelete.Enabled = modCom.GetAccessGranted("ConsumablesManager", "DeleteConsumableOriginal", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    Else
                        Me.cbtDelete.Enabled = modCom.GetAccessGranted("ConsumablesManager", "DeleteConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    End If
                End If

                If Me.popmnuConsumables.Items("NewConsumable").Enabled = True Then
                    Me.popmnuConsumables.Items("NewConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "NewConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If Me.popmnuConsumables.Items("EditConsumable").Enabled = True Then
                    If ConsumableList(SelectedConsumableIndex).IsOriginalConsumable Then
                        Me.popmnuConsumables.Items("EditConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "EditConsumableOriginal", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    Else
                        Me.popmnuConsumables.Items("EditConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "EditConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    End If
                End If

                If Me.popmnuConsumables.Items("DeleteConsumable").Enabled = True Then
                    If ConsumableList(SelectedConsumableIndex).IsOriginalConsumable Then
                        Me.popmnuConsumables.Items("DeleteConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "DeleteConsumableOriginal", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    Else
                        Me.popmnuConsumables.Items("DeleteConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "DeleteConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    End If
                End If

            Else

                ' If consumable and group is selected - options for whole consumable collection

                ' Toolbar
                Me.cbtView.Enabled = True
                Me.popmnuConsumables.Items("ViewConsumable").Enabled = True

                Me.cbtNew.Enabled = True
                Me.popmnuConsumables.Items("NewConsumable").Enabled = True

                Me.cbtEdit.Enabled = True
                Me.popmnuConsumables.Items("EditConsumable").Enabled = True

                Me.cbtDelete.Enabled = True
                Me.popmnuConsumables.Items("DeleteConsumable").Enabled = True


                '  Check access grants
                If Me.cbtNew.Enabled = True Then
                    Me.cbtNew.Enabled = modCom.GetAccessGranted("ConsumablesManager", "NewConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If Me.cbtEdit.Enabled = True Then
                    Me.cbtEdit.Enabled = modCom.GetAccessGranted("ConsumablesManager", "EditConsumableOriginal", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If Me.cbtDelete.Enabled = True Then
                    Me.cbtDelete.Enabled = modCom.GetAccessGranted("ConsumablesManager", "DeleteConsumableOriginal", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If Me.popmnuConsumables.Items("NewConsumable").Enabled = True Then
                    Me.popmnuConsumables.Items("NewConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "NewConsumable", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If Me.popmnuConsumables.Items("EditConsumable").Enabled = True Then
                    Me.popmnuConsumables.Items("EditConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "EditConsumableOriginal", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If Me.popmnuConsumables.Items("DeleteConsumable").Enabled = True Then
                    Me.popmnuConsumables.Items("DeleteConsumable").Enabled = modCom.GetAccessGranted("ConsumablesManager", "DeleteConsumableOriginal", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

            End If

        End If

    End Sub

#End Region

#Region "Actions"

    ''' <summary>
    ''' Records the focused row's stamp and mirrors it to the frame key before asking frmZALVINIA
    ''' for a "CONDLG" frame slot. A fresh clsPOConsumable is loaded by stamp for the dialog, rather
    ''' than passing the grid's list item.
    ''' </summary>
    Private Sub procViewConsumable()

        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedConsumableItemStamp = ConsumableList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedConsumableItemStamp = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("ConsumablesManager").ItemSelectedKeys("gridC").ItemKey = Me.SelectedConsumableItemStamp

        ' ManageFrame returns False when no further window may open, and the user is told so
        ' instead of getting a dialog.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "CONDLG", 2, "View") = True Then

            Dim tmpConsumable As New clsPOConsumable(Me.SelectedConsumableItemStamp, Me.VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
            Dim frm As New dlgConsumableNewEdit(tmpConsumable, Me.VesselsConnectionString, "View", "ConsumablesManager", frmZALVINIA.ZALVINIA.SystemLanguage)
            ' The dialog is modeless and owned by this form, so FormClosing refuses to close while
            ' it is open.
            frm.Show(Me)

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Opens the dialog in "New" mode for the current group. The Boolean given to clsPOConsumable
    ''' is True when no group is focused and False otherwise. Both branches set the default currency
    ''' from frmZALVINIA.
    ''' </summary>
    Private Sub procNewConsumable()

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "CONDLG", 2, "New") = True Then

            Select Case Me.SelectedConsumableGroupNumber

                Case ""

                    ' The group number passed here is always the empty string, because this is the
                    ' "" case.
                    Dim tmpConsumable As New clsPOConsumable(Me.SelectedConsumableGroupNumber, True, Me.VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
                    tmpConsumable.UnitPriceCurrency = frmZALVINIA.ZALVINIA.DefaultCurrency
                    Dim frm As New dlgConsumableNewEdit(tmpConsumable, Me.VesselsConnectionString, "New", "ConsumablesManager", frmZALVINIA.ZALVINIA.SystemLanguage)
                    frm.Show(Me)

                Case Else

                    Dim tmpConsumable As New clsPOConsumable(Me.SelectedConsumableGroupNumber, False, Me.VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
                    tmpConsumable.UnitPriceCurrency = frmZALVINIA.ZALVINIA.DefaultCurrency
                    Dim frm As New dlgConsumableNewEdit(tmpConsumable, Me.VesselsConnectionString, "New", "ConsumablesManager", frmZALVINIA.ZALVINIA.SystemLanguage)
                    frm.Show(Me)

            End Select
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Works like procViewConsumable, but asks for the slot and opens the dialog in "Edit" mode.
    ''' </summary>
    Private Sub procEditConsumable()

        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedConsumableItemStamp = ConsumableList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedConsumableItemStamp = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("ConsumablesManager").ItemSelectedKeys("gridC").ItemKey = Me.SelectedConsumableItemStamp

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "CONDLG", 2, "Edit") = True Then

            Dim tmpConsumable As New clsPOConsumable(Me.SelectedConsumableItemStamp, Me.VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
            Dim frm As New dlgConsumableNewEdit(tmpConsumable, Me.VesselsConnectionString, "Edit", "ConsumablesManager", frmZALVINIA.ZALVINIA.SystemLanguage)
            frm.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation and then calls UpdateDelete on the focused list item. Only a return
    ''' value of 1 counts as success, and any other value shows "not deleted". On success,
    ''' RefreshData removes the item from the local list by stamp and moves focus to a remaining
    ''' row. No frame slot is requested.
    ''' </summary>
    Private Sub procDeleteConsumable()

        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedConsumableItemStamp = ConsumableList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedConsumableItemStamp = ""
        End If

        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected consumable?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ' The item is read by the focused data-source index again, not by the stored stamp.
            If ConsumableList(gviewMainView.GetFocusedDataSourceRowIndex).UpdateDelete(True, "", "") = 1 Then
                RefreshData(Me.SelectedConsumableItemStamp, "Delete")

                procSetUpButtons()
            Else
                XtraMessageBox.Show("Consumable not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            XtraMessageBox.Show("Consumable not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

#End Region

#Region "Treelist events"

    ''' <summary>
    ''' Runs only after loading. It copies the node's group number and column-5 title, mirrors the
    ''' number to the "treelistCG" frame key, and keeps the node Id for printing. It then replaces
    ''' ConsumableList and rebinds the grid, which also re-records the focused row.
    ''' </summary>
    Private Sub treelistCG_FocusedNodeChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles treelistCG.FocusedNodeChanged

        If Me.flagLoadingData Then Exit Sub

        ' Get selected consumables group number and title
        Me.SelectedConsumableGroupNumber = e.Node.Item("GroupNumber").ToString
        Me.SelectedConsumableGroupNumberTitle = e.Node.Item(5).ToString
        frmZALVINIA.ZALVINIA.Frames("ConsumablesManager").ItemSelectedKeys("treelistCG").ItemKey = Me.SelectedConsumableGroupNumber
        Me.SelectedConsumableGroupNodeIndex = e.Node.Id

        Select Case Me.SelectedConsumableGroupNumber.Length

            Case 0
                ' An empty group number, as on the root, loads the same unfiltered list that
                ' procGetData binds at load.
                Me.ConsumableList = New clsPOConsumableList(frmZALVINIA.ZALVINIA.SystemLanguage, Me.VesselsConnectionString, True)

            Case Else
                Me.ConsumableList = New clsPOConsumableList(Me.SelectedConsumableGroupNumber, Me.VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)

        End Select

        ' Refresh grid
        procRefreshDataC(False)

    End Sub

#End Region

#Region "Grid events"

    ''' <summary>
    ''' Supplies the two unbound icon columns from the list item at ListSourceRowIndex, so it relies
    ''' on ConsumableList being the list the grid is bound to. Only get requests are answered, and
    ''' image 3 is used whenever the flag is False.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData

        If e.Column.FieldName = "myColIsOriginalConsumable" And e.IsGetData Then
            If ConsumableList(e.ListSourceRowIndex).IsOriginalConsumable Then
                e.Value = Me.imlIML.Images(6)
            Else
                e.Value = Me.imlIML.Images(3)
            End If
        End If

        If e.Column.FieldName = "myColIsOrderingReasonRequired" And e.IsGetData Then
            If ConsumableList(e.ListSourceRowIndex).IsOrderReasonRequired Then
                e.Value = Me.imlIML.Images(7)
            Else
                e.Value = Me.imlIML.Images(3)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Edit is preferred when it is enabled, otherwise View, so a double-click obeys the same
    ''' grants as the toolbar.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles gviewMainView.DoubleClick

        If Me.cbtEdit.Enabled = True Then
            procEditConsumable()
        ElseIf Me.cbtView.Enabled = True Then
            procViewConsumable()
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Keeps the stamp and index in step with the focused row, or resets them to "" and -1 when no
    ''' row is focused, for example in an empty list. It then mirrors the stamp to the "gridC" key
    ''' and resets the buttons.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged

        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then

            ' Pick up values
            Me.SelectedConsumableItemStamp = Me.ConsumableList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Me.SelectedConsumableIndex = gviewMainView.GetFocusedDataSourceRowIndex

        Else
            Me.SelectedConsumableItemStamp = ""
            Me.SelectedConsumableIndex = -1
        End If


        frmZALVINIA.ZALVINIA.Frames("ConsumablesManager").ItemSelectedKeys("gridC").ItemKey = Me.SelectedConsumableItemStamp

        ' Set up toolbar options
        procSetUpButtons()

    End Sub

#End Region

#Region "Group controls events"

    ''' <summary>
    ''' The group box's custom buttons are identified by VisibleIndex: 0 opens help and 1 opens a
    ''' print preview of the grid.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick

        Select Case e.Button.Properties.VisibleIndex

            Case 0
                ' "Help viewer" opens frmHelp in a "Help" frame slot, while "Web browser" passes
                ' the page address or local path to Process.Start. The help file is chosen only
                ' for English and Polish; any other HelpLanguage leaves it unset, or starts
                ' nothing in the browser case.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            Dim HelpForm As New frmHelp
                            HelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            HelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' When the files are set to on-line but TestInternetConnection
                                    ' fails, the viewer falls back to the local server.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        HelpForm.HelpFilesLocation = "Local server"
                                    Else
                                        HelpForm.HelpFilesLocation = "On-line"
                                    End If
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "7000_Consumables.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "7000_ConsumablesPOL.html"
                                    End Select

                                Case "Local server"
                                    HelpForm.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "7000_Consumables.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "7000_ConsumablesPOL.html"
                                    End Select

                            End Select
                            ' The help form is shown without an owner, so it does not stop this
                            ' form from closing.
                            HelpForm.Show()

                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/7000_Consumables.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/7000_ConsumablesPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "7000_Consumables.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "7000_ConsumablesPOL.html")
                                End Select
                        End Select
                End Select

            Case 1
                ' The current cursor is saved so it can be put back after the preview, which may
                ' take time to build.
                Dim tmpCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                ' Update report header
                Select Case SelectedConsumableGroupNodeIndex
                    ' -1 means no tree node has been focused since loading, and the header then
                    ' reads "All consumables". Otherwise the node's column-5 text is placed inside
                    ' the same RTF header markup.
                    Case -1
                        Me.PrintableComponentLinkConsumables.RtfReportHeader = "{\rtf1\ansi\ansicpg1250\deff0\deflang1045{\fonttbl{\f0\fnil\fcharset238{\*\fname Arial;}Arial CE;}}\viewkind4\uc1\pard\b\f0\fs28 All consumables\par}"
                    Case Else
                        Me.PrintableComponentLinkConsumables.RtfReportHeader = "{\rtf1\ansi\ansicpg1250\deff0\deflang1045{\fonttbl{\f0\fnil\fcharset238{\*\fname Arial;}Arial CE;}}\viewkind4\uc1\pard\b\f0\fs28 " & Me.SelectedConsumableGroupNumberTitle & "\par}"
                End Select

                PrintableComponentLinkConsumables.CreateDocument()
                ' The document is built first and then scaled so that its width fits on one page.
                PrintableComponentLinkConsumables.PrintingSystem.Document.AutoFitToPagesWidth = 1

                ' The preview uses frmZALVINIA's default look and feel so it matches the main
                ' window.
                PrintableComponentLinkConsumables.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                System.Windows.Forms.Cursor.Current = tmpCursor

        End Select

    End Sub

#End Region

#Region "NEW FILE MENU"

    ''' <summary>
    ''' The toolbar buttons and the popup menu items call the same four procedures; procSetUpButtons
    ''' controls whether they are enabled.
    ''' </summary>
    Private Sub cbtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtView.Click

        procViewConsumable()

    End Sub

    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click

        procNewConsumable()

    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click

        procEditConsumable()

    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click

        procDeleteConsumable()

    End Sub

#End Region

#Region "Popup menu"

    ''' <summary>
    ''' The context menu items mirror the toolbar buttons one for one.
    ''' </summary>
    Private Sub ViewConsumable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewConsumable.Click

        procViewConsumable()

    End Sub

    Private Sub NewConsumable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewConsumable.Click

        procNewConsumable()

    End Sub

    Private Sub EditConsumable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConsumable.Click

        procEditConsumable()

    End Sub

    Private Sub DeleteConsumable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteConsumable.Click

        procDeleteConsumable()

    End Sub

#End Region

#Region "Close form"

    ''' <summary>
    ''' Closing still goes through FormClosing, which cancels it while owned forms are open.
    ''' </summary>
    Private Sub cbtClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtClose.Click

        ' Close this form
        Me.Close()

    End Sub

#End Region

#Region "ToolTip"

    ''' <summary>
    ''' A click in the ConsumableNumber cell closes every open popup tagged "POPUP" and opens a new
    ''' one for SelectedConsumableItemStamp, placed at the click point shifted 335 pixels to the
    ''' right. A click in any other cell only closes the popups. The stored stamp is used, not the
    ''' clicked row handle.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(ByVal sender As Object, ByVal e As RowCellClickEventArgs) Handles gviewMainView.RowCellClick

        If e.Column.FieldName = "ConsumableNumber" Then

            ' Close all POPUP menus
            For Each frm As Form In Me.OwnedForms
                ' The Tag marks popups apart from the edit dialogs, which are owned forms too. An
                ' error while closing one popup is ignored, so the other popups still close.
                If frm.Tag Is "POPUP" Then
                    Try
                        DirectCast(frm, popConsumable).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next

            ' The popup gets its own consumable loaded by stamp, separate from the grid's list
            ' item.
            Dim tmpConsumable As New clsPOConsumable(VesselsConnectionString)
            tmpConsumable.LoadByItemStamp(Me.SelectedConsumableItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage)
            Dim PopupForm As New popConsumable(tmpConsumable, Me.VesselsConnectionString, "View", "ConsumablesManager", e.X + 335, e.Y)
            ' The tag lets later clicks find and close this popup. Show(Me) makes it an owned
            ' form, so it also blocks FormClosing while it is open.
            PopupForm.Tag = "POPUP"   ' marker for popup forms
            PopupForm.Show(Me)

        Else

            ' Close all POPUP memus
            For Each frm As Form In Me.OwnedForms
                If frm.Tag Is "POPUP" Then
                    Try
                        DirectCast(frm, popConsumable).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next

        End If

    End Sub

#End Region

End Class
