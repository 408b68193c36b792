' Runs a dialog that adds, edits or views one consumable line of a requisition order, in one of
' two modes. In "Predefined" mode the user picks a node in the group tree or types a number, and
' the title, unit and remarks fill from a consumable list loaded for that group. In "Define" mode
' the title comes from a separate list or from a dialog that defines a new consumable. Load builds
' the tree and unit list, works out the mode from an existing item's title, and then calls
' procSetUpButtons to lock controls by open mode and consumable mode. OK runs the error-provider
' checks, writes the fields into the item, and either adds it through the owner's order header or
' updates it, then refreshes the owner's item list. flagLoadingData and
' flagIsConsumableNumberFocused decide when the event handlers react, and the owner must be a
' dlgRequisitionOrderNewEdit.
Imports System.ComponentModel

Public Class dlgROItemCONNewEdit
    ''' <summary>
    ''' Read by FormClosing. While False, a close goes ahead silently and the flag flips to True.
    ''' When True, for example after a successful OK or a View-mode OK, SplashUpdated is shown
    ''' modally before the form closes.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' While True, treelistCG_FocusedNodeChanged and cmbgridConsumableTitle_EditValueChanged do
    ''' nothing. It is True from the constructor until the end of Load, except during
    ''' procRefreshDataItem, which clears it so those handlers fire while it fills the fields.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' Holds "Predefined" or "Define". Load sets it and cmbConsumableMode_SelectedIndexChanged
    ''' changes it. It decides which consumable list feeds the title box, which fields are
    ''' validated, and how the title is written back on OK.
    ''' </summary>
    Private flagConsumableMode As String = "Predefined"
    ''' <summary>
    ''' Holds "New", "Edit" or "View". procSetUpButtons and cbtOK read it, and FormClosed passes it
    ''' to ManageFrame.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' When True, every text change of spinConsumableNumber looks up a tree node with that number
    ''' and selects it. The focus events set it for typing by the user. procRefreshDataItem and
    ''' SelectConsumable set it so that values written from code also drive the tree.
    ''' </summary>
    Private flagIsConsumableNumberFocused As Boolean = False
    Public SelectedConsumableItemStamp As String = ""
    Public SelectedConsumableNumber As String = ""
    ''' <summary>
    ''' These three are copied from the focused tree node in treelistCG_FocusedNodeChanged. A node
    ''' index of -1 means no node has been focused yet, and procRemoteSelectConsumable then does
    ''' nothing.
    ''' </summary>
    Public SelectedConsumableGroupNumber As String = ""
    Public SelectedConsumableGroupNumberTitle As String = ""
    Public SelectedConsumableGroupNodeIndex As Integer = -1
    ''' <summary>
    ''' Loaded once in the constructor. It is the only source for the group nodes built by
    ''' procRefreshListCG, and it also supplies the group remarks.
    ''' </summary>
    Private ConsumableGroupList As clsPOConsumableGroupList
    ''' <summary>
    ''' Consumables of the most recently focused group. procRefreshListC adds them as child nodes
    ''' under that group.
    ''' </summary>
    Private ConsumablesList As clsPOConsumableList
    ''' <summary>
    ''' Data source of the title box in Define mode. procRefreshDataItem and the EditValueChanged
    ''' handler search it by title and by ItemStamp.
    ''' </summary>
    Private ConsumablesListDefine As clsPOConsumableList
    ''' <summary>
    ''' Data source of the title box in Predefined mode, reloaded whenever a group or consumable
    ''' node is focused.
    ''' </summary>
    Private ConsumablesListPredefined As clsPOConsumableList
    Private Vessel As clsVessel
    ''' <summary>
    ''' The item written by OK. In New mode it is created here. Otherwise it is the caller's object,
    ''' so changes made on OK land in the instance the caller holds.
    ''' </summary>
    Private RORequisitionOrderItemEdited As clsRORequisitionOrderItem

#Region "FORM ACTION PROCEDURES"
    ''' <summary>
    ''' Constructor for New mode. flagLoadingData is raised before InitializeComponent so that
    ''' events fired while the designer sets control values are ignored.
    ''' </summary>
    Public Sub New(ByVal relRequisitionOrderNumber As String, ByVal relVessel As clsVessel, ByVal relOpenMode As String)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        flagLoadingData = True
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        flagOpenMode = relOpenMode
        Vessel = relVessel

        ' The new item carries only the order number and the fixed constructor arguments until
        ' cbtOK fills in its title, unit, quantities and remarks.
        RORequisitionOrderItemEdited = New clsRORequisitionOrderItem(relRequisitionOrderNumber, 0, "Consumable", "", Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        Me.ConsumableGroupList = New clsPOConsumableGroupList(Vessel.VesselsConnectionString)
        ' The spell checker culture follows the vessel database language. Any language other than
        ' these two leaves the designer's culture in place.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish" : Dim currentCultureInfo As New System.Globalization.CultureInfo("pl-PL") : Me.SpellCheckerPOL.Culture = currentCultureInfo
            Case "English" : Dim currentCultureInfo As New System.Globalization.CultureInfo("en-US") : Me.SpellCheckerPOL.Culture = currentCultureInfo
        End Select
    End Sub
    ''' <summary>
    ''' Constructor for Edit and View. It wraps an existing item and otherwise sets up the same
    ''' state as the New constructor.
    ''' </summary>
    Public Sub New(ByRef relRequisitionOrderItem As clsRORequisitionOrderItem, ByVal relVessel As clsVessel, ByVal relOpenMode As String)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        flagLoadingData = True
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        flagOpenMode = relOpenMode
        Vessel = relVessel

        RORequisitionOrderItemEdited = relRequisitionOrderItem
        Me.ConsumableGroupList = New clsPOConsumableGroupList(Vessel.VesselsConnectionString)
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish" : Dim currentCultureInfo As New System.Globalization.CultureInfo("pl-PL") : Me.SpellCheckerPOL.Culture = currentCultureInfo
            Case "English" : Dim currentCultureInfo As New System.Globalization.CultureInfo("en-US") : Me.SpellCheckerPOL.Culture = currentCultureInfo
        End Select
    End Sub
    ''' <summary>
    ''' Repaints the main form whenever this dialog loses activation.
    ''' </summary>
    Private Sub dlgROItemCONNewEdit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub
    ''' <summary>
    ''' Saves the window size and reports the close to the main form's window manager under the
    ''' "ROICDLG" key, together with the open mode.
    ''' </summary>
    Private Sub dlgROItemCONNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "ROICDLG", 1, flagOpenMode)
    End Sub
    ''' <summary>
    ''' Neither branch cancels the close. The flag only decides whether the update splash is shown
    ''' first; see flagCanClose.
    ''' </summary>
    Private Sub dlgROItemCONNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            flagCanClose = True : e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me) : e.Cancel = False
        End If
    End Sub
    ''' <summary>
    ''' Scales fonts for the screen DPI, restores the saved size, and fills the tree and units. It
    ''' then sets the mode from the item, or defaults to Predefined for New, and locks controls to
    ''' match. At 96 DPI only the border and the bold quantity font change.
    ''' </summary>
    Private Sub dlgROItemCONNewEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim currentGraphics As Graphics = Me.CreateGraphics
        If currentGraphics.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Me.spinQuantity.Font = New Font(Me.spinQuantity.Font.FontFamily, Me.spinQuantity.Font.Size, FontStyle.Bold)
        Else
            ' Each font is scaled by 100 / DpiX, so at 120 DPI a 10-point font becomes 10 * 100 /
            ' 120 ≈ 8.33 points.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / currentGraphics.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / currentGraphics.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / currentGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / currentGraphics.DpiX)
            Me.cmbConsumableMode.Font = New Font(Me.cmbConsumableMode.Font.FontFamily, Me.cmbConsumableMode.Font.Size * 100 / currentGraphics.DpiX)
            Me.spinConsumableNumber.Font = New Font(Me.spinConsumableNumber.Font.FontFamily, Me.spinConsumableNumber.Font.Size * 100 / currentGraphics.DpiX)
            Me.memtxtGroupRemarks.Font = New Font(Me.memtxtGroupRemarks.Font.FontFamily, Me.memtxtGroupRemarks.Font.Size * 100 / currentGraphics.DpiX, FontStyle.Bold)
            Me.cmbgridConsumableTitle.Font = New Font(Me.cmbgridConsumableTitle.Font.FontFamily, Me.cmbgridConsumableTitle.Font.Size * 100 / currentGraphics.DpiX)
            Me.spinQuantity.Font = New Font(Me.spinQuantity.Font.FontFamily, Me.spinQuantity.Font.Size * 100 / currentGraphics.DpiX, FontStyle.Bold)
            Me.cmbgridUnit.Font = New Font(Me.cmbgridUnit.Font.FontFamily, Me.cmbgridUnit.Font.Size * 100 / currentGraphics.DpiX)
            Me.memtxtRemarks.Font = New Font(Me.memtxtRemarks.Font.FontFamily, Me.memtxtRemarks.Font.Size * 100 / currentGraphics.DpiX)
            Me.memtxtOrderingReason.Font = New Font(Me.memtxtOrderingReason.Font.FontFamily, Me.memtxtOrderingReason.Font.Size * 100 / currentGraphics.DpiX)
            Me.treelistCG.Font = New Font(Me.treelistCG.Font.FontFamily, Me.treelistCG.Font.Size * 100 / currentGraphics.DpiX)
            Me.treelistCG.FormatConditions.Item(0).Appearance.Font = New Font(Me.treelistCG.FormatConditions.Item(0).Appearance.Font.FontFamily, Me.treelistCG.FormatConditions.Item(0).Appearance.Font.Size * 100 / currentGraphics.DpiX, FontStyle.Bold)
            Me.myColCGNumberName.AppearanceHeader.Font = New Font(Me.myColCGNumberName.AppearanceHeader.Font.FontFamily, Me.myColCGNumberName.AppearanceHeader.Font.Size * 100 / currentGraphics.DpiX)
            Me.myColCGNumberName.AppearanceCell.Font = New Font(Me.myColCGNumberName.AppearanceCell.Font.FontFamily, Me.myColCGNumberName.AppearanceCell.Font.Size * 100 / currentGraphics.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        currentGraphics.Dispose()
        ' Runs after the fonts are scaled so the restored size is applied to the final layout.
        GetFormSize(Me, True)

        ' The group tree must exist before procRefreshDataItem or any mode change tries to find
        ' nodes by number.
        procRefreshListCG()
        procRefreshCmbListUnits()
        If flagOpenMode = "New" Then
            ' Setting the combo text raises cmbConsumableMode_SelectedIndexChanged, which loads
            ' the matching consumable list and sets up the buttons.
            Me.cmbConsumableMode.Text = "Predefined consumable (recommended)"
            flagConsumableMode = "Predefined"
            ' The owner's search list is loaded only while it is empty, so later dialogs reuse it.
            ' TryCast returns Nothing if the owner is a different type, and the member access then
            ' throws.
            If TryCast(Me.Owner, dlgRequisitionOrderNewEdit).ConsumablesSearchList.Count = 0 Then
                TryCast(Me.Owner, dlgRequisitionOrderNewEdit).ConsumablesSearchList = New clsPOConsumableList(True, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
            End If
        Else
            With RORequisitionOrderItemEdited
                ' The mode is read back from the title format that cbtOK writes in Predefined
                ' mode, "(" + number + ") " + title. "(12345) Gloves" has length over 6 and
                ' "12345" is numeric, so it is Predefined. "Rope" has length 4, so it is Define.
                ' "Safety boots" gives "afety", which is not numeric, so it is Define.
                Select Case .ComponentTitle.Length <= 6
                    Case True : Me.cmbConsumableMode.Text = "Define new consumable (not predefined)"
                        flagConsumableMode = "Define"
                    ' This Case Else only runs for lengths over 6, so Substring(1, 5) always has
                    ' enough characters.
                    Case Else : Select Case .ComponentTitle.Length > 6 And IsNumeric(.ComponentTitle.Substring(1, 5))
                        Case True : Me.cmbConsumableMode.Text = "Predefined consumable (recommended)"
                            flagConsumableMode = "Predefined"
                        Case False : Me.cmbConsumableMode.Text = "Define new consumable (not predefined)"
                            flagConsumableMode = "Define"
                    End Select
                End Select
            End With
            ' Setting cmbConsumableMode.Text just above has already run the mode handler, so the
            ' list that procRefreshDataItem searches is loaded by this point.
            procRefreshDataItem()
        End If

        ' Runs last so the lock state matches both the open mode and the mode chosen above.
        procSetUpButtons()
        ' From here on, tree and title events made by the user are handled.
        flagLoadingData = False
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Copies the stored item into the controls. flagLoadingData is cleared at the start so the
    ''' tree and title handlers run and cascade into the dependent fields. It is raised again at the
    ''' end, and Load clears it after procSetUpButtons.
    ''' </summary>
    Private Sub procRefreshDataItem()
        flagLoadingData = False
        With RORequisitionOrderItemEdited
            If flagConsumableMode = "Predefined" Then
                flagIsConsumableNumberFocused = True
                ' Writes growing prefixes of the number inside the brackets. For "(12345) X" these
                ' are 1, 12, 123, 1234 and 12345, and each TextChanged selects the node with that
                ' number. Consumable nodes are added under a group only by procRefreshListC when
                ' that group is focused, so stepping one digit at a time lets each level be
                ' reached before the longer number is looked up.
                Me.spinConsumableNumber.EditValue = .ComponentTitle.Substring(1, 1)
                Me.spinConsumableNumber.EditValue = .ComponentTitle.Substring(1, 2)
                Me.spinConsumableNumber.EditValue = .ComponentTitle.Substring(1, 3)
                Me.spinConsumableNumber.EditValue = .ComponentTitle.Substring(1, 4)
                Me.spinConsumableNumber.EditValue = .ComponentTitle.Substring(1, 5)
            Else
                flagIsConsumableNumberFocused = False
                ' Matches the item by its full title against the Define list and selects that
                ' entry by ItemStamp. If no title matches, the title box is left as it is.
                For i = 0 To Me.ConsumablesListDefine.Count - 1
                    If Me.ConsumablesListDefine.Item(i).ConsumableTitle = .ComponentTitle Then
                        Me.cmbgridConsumableTitle.EditValue = Me.ConsumablesListDefine.Item(i).ItemStamp : Exit For
                    End If
                Next
                Me.memtxtOrderingReason.Text = .OrderingReason
            End If
            ' Quantity, unit text and remarks are restored the same way in both modes.
            Me.spinQuantity.EditValue = .QuantityOrdered
            Me.cmbgridUnit.Text = .UnitTitle
            Me.memtxtRemarks.Text = .Remarks
        End With
        flagLoadingData = True
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from ConsumableGroupList. Each node's ID is its list index i, so
    ''' FindNodeByID(i) returns the node just appended. The columns are: 0 stamp, 1 number, 2 title,
    ''' 3 and 4 blank, 5 "number  title", 6 number length, and 7 a flag meaning the consumables are
    ''' already loaded.
    ''' </summary>
    Private Sub procRefreshListCG()
        Dim CurrentGroupNumberLength As Integer = 0

        treelistCG.BeginUnboundLoad()
        treelistCG.Nodes.Clear()
        For i = 0 To Me.ConsumableGroupList.Count - 1
            Dim CurrentGroupNumber As Integer = Me.ConsumableGroupList.Item(i).GroupNumber.Length
            ' One-character numbers are root nodes. Longer numbers go under the nearest existing
            ' ancestor, found by trimming their own number.
            Select Case CurrentGroupNumber
                Case 1
                    Dim NewNode As New MyNode(i, treelistCG.Nodes)
                    treelistCG.AppendNode(NewNode, -1)
                    treelistCG.FindNodeByID(i).SetValue(0, ConsumableGroupList.Item(i).ItemStamp)
                    treelistCG.FindNodeByID(i).SetValue(1, ConsumableGroupList.Item(i).GroupNumber)
                    treelistCG.FindNodeByID(i).SetValue(2, ConsumableGroupList.Item(i).GroupTitle)
                    treelistCG.FindNodeByID(i).SetValue(3, "")
                    treelistCG.FindNodeByID(i).SetValue(4, "")
                    treelistCG.FindNodeByID(i).SetValue(5, ConsumableGroupList.Item(i).GroupNumber + "  " + ConsumableGroupList.Item(i).GroupTitle)
                    treelistCG.FindNodeByID(i).SetValue(6, ConsumableGroupList.Item(i).GroupNumber.Length)
                    treelistCG.FindNodeByID(i).SetValue(7, False)
                    treelistCG.FindNodeByID(i).ImageIndex = 4
                    treelistCG.FindNodeByID(i).SelectImageIndex = 4
                Case Else : Dim NewNode As New MyNode(i, treelistCG.Nodes)
                    ' Tries ever shorter prefixes. "1234" looks for "123", then "12", then "1",
                    ' and the first node found becomes the parent. A parent is found only if it
                    ' appears earlier in the list. If no prefix matches, the node is never
                    ' appended.
                    CurrentGroupNumberLength = ConsumableGroupList.Item(i).GroupNumber.Length - 1
                    While CurrentGroupNumberLength >= 1
                        ' A failed lookup or append is swallowed, and the loop moves on to the
                        ' next shorter prefix.
                        Try
                            If Not IsNothing(treelistCG.FindNodeByFieldValue("GroupNumber", ConsumableGroupList.Item(i).GroupNumber.Substring(0, CurrentGroupNumberLength))) Then
                                treelistCG.AppendNode(NewNode, treelistCG.FindNodeByFieldValue("GroupNumber", ConsumableGroupList.Item(i).GroupNumber.Substring(0, CurrentGroupNumberLength)))
                                treelistCG.FindNodeByID(i).SetValue(0, ConsumableGroupList.Item(i).ItemStamp)
                                treelistCG.FindNodeByID(i).SetValue(1, ConsumableGroupList.Item(i).GroupNumber)
                                treelistCG.FindNodeByID(i).SetValue(2, ConsumableGroupList.Item(i).GroupTitle)
                                treelistCG.FindNodeByID(i).SetValue(3, "")
                                treelistCG.FindNodeByID(i).SetValue(4, "")
                                treelistCG.FindNodeByID(i).SetValue(5, ConsumableGroupList.Item(i).GroupNumber + "  " + ConsumableGroupList.Item(i).GroupTitle)
                                treelistCG.FindNodeByID(i).SetValue(6, ConsumableGroupList.Item(i).GroupNumber.Length)
                                treelistCG.FindNodeByID(i).SetValue(7, False)
                                treelistCG.FindNodeByID(i).ImageIndex = 4
                                treelistCG.FindNodeByID(i).SelectImageIndex = 4
                                Exit While
                            End If
                        Catch ex As Exception
                        End Try
                        CurrentGroupNumberLength -= 1
                    End While
            End Select
        Next
        ' Ends the batch started by BeginUnboundLoad, so the tree redraws once after all nodes are
        ' added.
        treelistCG.EndUnboundLoad()
    End Sub
    ''' <summary>
    ''' Adds the consumables of the focused group as child nodes with image 5. Column 7 is set to
    ''' True on the group and on each consumable node, so focusing either again adds nothing and
    ''' duplicate children are avoided.
    ''' </summary>
    Private Sub procRefreshListC()
        Dim CurrentConsumableNumberLength As Integer = 0

        If CBool(treelistCG.FindNodeByID(SelectedConsumableGroupNodeIndex)(7)) = False Then
            treelistCG.BeginUnboundLoad()
            For i = 0 To Me.ConsumablesList.Count - 1
                ' The new node's ID is the current node count, so it follows the IDs already in
                ' the tree and FindNodeByID can fetch it straight after the append.
                CurrentConsumableNumberLength = treelistCG.AllNodesCount
                Dim NewNode As New MyNode(CurrentConsumableNumberLength, treelistCG.Nodes)
                Try
                    ' The parent is the node whose number equals the consumable's group number. A
                    ' consumable with no such node is skipped, and errors are swallowed per item.
                    If Not IsNothing(treelistCG.FindNodeByFieldValue("GroupNumber", Me.ConsumablesList.Item(i).ConsumableGroupNumber)) Then
                        treelistCG.AppendNode(NewNode, treelistCG.FindNodeByFieldValue("GroupNumber", Me.ConsumablesList.Item(i).ConsumableGroupNumber))
                        treelistCG.FindNodeByID(CurrentConsumableNumberLength).SetValue(0, Me.ConsumablesList.Item(i).ItemStamp)
                        treelistCG.FindNodeByID(CurrentConsumableNumberLength).SetValue(1, Me.ConsumablesList.Item(i).ConsumableNumber)
                        treelistCG.FindNodeByID(CurrentConsumableNumberLength).SetValue(2, Me.ConsumablesList.Item(i).ConsumableTitle)
                        treelistCG.FindNodeByID(CurrentConsumableNumberLength).SetValue(3, "")
                        treelistCG.FindNodeByID(CurrentConsumableNumberLength).SetValue(4, "")
                        treelistCG.FindNodeByID(CurrentConsumableNumberLength).SetValue(5, Me.ConsumablesList.Item(i).ConsumableNumber + "  " + Me.ConsumablesList.Item(i).ConsumableTitle)
                        treelistCG.FindNodeByID(CurrentConsumableNumberLength).SetValue(6, Me.ConsumablesList.Item(i).ConsumableNumber.Length)
                        treelistCG.FindNodeByID(CurrentConsumableNumberLength).SetValue(7, True)
                        treelistCG.FindNodeByID(CurrentConsumableNumberLength).ImageIndex = 5
                        treelistCG.FindNodeByID(CurrentConsumableNumberLength).SelectImageIndex = 5
                        treelistCG.FindNodeByFieldValue("GroupNumber", Me.ConsumablesList.Item(i).ConsumableGroupNumber).SetValue(7, True)
                    End If
                Catch ex As Exception
                End Try
            Next
            treelistCG.EndUnboundLoad()
        End If
    End Sub
    ''' <summary>
    ''' Loads the unit list and shows only the title column for the database language, Polish or
    ''' English, which is also used as the display text. cbtOK stores this display text as
    ''' UnitTitle.
    ''' </summary>
    Private Sub procRefreshCmbListUnits()
        Dim MaUnits As clsMAUnitList = New clsMAUnitList(False, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish" : cmbgridUnit.Properties.Columns.Item("UnitTitleEng").Visible = False : cmbgridUnit.Properties.DisplayMember = "UnitTitle"
            Case "English" : cmbgridUnit.Properties.Columns.Item("UnitTitle").Visible = False : cmbgridUnit.Properties.DisplayMember = "UnitTitleEng"
        End Select
        cmbgridUnit.Properties.DataSource = MaUnits : cmbgridUnit.Refresh()
    End Sub
    ''' <summary>
    ''' Swaps the title box's data source to the list for the given mode. Predefined loads the
    ''' consumables of SelectedConsumableGroupNumber, so it depends on the last focused tree node.
    ''' Define loads a list that does not depend on the tree.
    ''' </summary>
    Private Sub procRefreshCmbListConsumables(ConsumableMode As String)
        Select Case ConsumableMode
            Case "Predefined"
                Me.ConsumablesListPredefined = New clsPOConsumableList(Me.SelectedConsumableGroupNumber, Vessel.VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
                cmbgridConsumableTitle.Properties.DataSource = Me.ConsumablesListPredefined
                cmbgridConsumableTitle.Refresh()
            Case "Define"
                Me.ConsumablesListDefine = New clsPOConsumableList(frmZALVINIA.ZALVINIA.SystemLanguage, Vessel.VesselsConnectionString, True)
                cmbgridConsumableTitle.Properties.DataSource = Me.ConsumablesListDefine
                cmbgridConsumableTitle.Refresh()
        End Select
    End Sub
    ''' <summary>
    ''' Reloads the Define list before setting the text, so the given title is looked up in the
    ''' fresh list and not in the one loaded earlier.
    ''' </summary>
    Public Sub RefreshCmbListConsumables(ConsumableTitle As String)
        Me.ConsumablesListDefine = New clsPOConsumableList(frmZALVINIA.ZALVINIA.SystemLanguage, Vessel.VesselsConnectionString, True)
        cmbgridConsumableTitle.Properties.DataSource = Me.ConsumablesListDefine
        cmbgridConsumableTitle.Refresh()
        cmbgridConsumableTitle.Text = ConsumableTitle
    End Sub
    ''' <summary>
    ''' Shows a consumable chosen by its stamp. An original consumable is reached through Predefined
    ''' mode and the tree. Any other consumable is selected directly in the Define list.
    ''' </summary>
    Public Sub SelectConsumable(ConsumableItemStamp As String)
        Dim isOriginal As Boolean = True
        Dim tmpConsum As clsPOConsumable = New clsPOConsumable(ConsumableItemStamp, Vessel.VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)

        Select Case tmpConsum.IsOriginalConsumable
            ' isOriginal is always True, so this branch is taken when IsOriginalConsumable is
            ' True.
            Case isOriginal
                ' Changing the mode text reloads the Predefined list and the button state through
                ' the mode handler.
                Me.cmbConsumableMode.Text = "Predefined consumable (recommended)"
                flagIsConsumableNumberFocused = True
                ' The group number is written first so its node is selected, and its consumables
                ' get loaded, before the consumable's own number is looked up. The flag is dropped
                ' afterwards so later programmatic writes do not move the tree.
                Me.spinConsumableNumber.Text = tmpConsum.ConsumableGroupNumber
                Me.spinConsumableNumber.Text = tmpConsum.ConsumableNumber
                flagIsConsumableNumberFocused = False
            Case Else
                Me.cmbConsumableMode.Text = "Define new consumable (not predefined)"
                Me.cmbgridConsumableTitle.EditValue = ConsumableItemStamp
        End Select

    End Sub
    ''' <summary>
    ''' Sets which controls are editable for each pair of open mode and consumable mode. Title
    ''' button 1 opens the new-consumable dialog and button 2 opens the search. spinQuantity is
    ''' never touched here, and New mode also leaves memtxtRemarks as the designer set it.
    ''' </summary>
    Private Sub procSetUpButtons()
        Select Case flagOpenMode
            Case "New"
                Me.Text = "Add consumable position to requisition order"
                Select Case flagConsumableMode
                    ' Predefined in New mode: the title is chosen only through the number or the
                    ' tree, so it is read-only and only the search button works. Unit and ordering
                    ' reason come from the chosen consumable.
                    Case "Predefined"
                        Me.gboxPredefinedConsumable.Enabled = True
                        Me.spinConsumableNumber.Properties.ReadOnly = False
                        Me.cmbgridConsumableTitle.Properties.ReadOnly = True
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = False
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = True
                        Me.cmbgridUnit.Properties.ReadOnly = True
                        Me.memtxtOrderingReason.Properties.ReadOnly = True
                    ' Define in New mode: the number and group area are off, and the title, both
                    ' buttons, unit and ordering reason can be edited.
                    Case "Define"
                        Me.gboxPredefinedConsumable.Enabled = False
                        Me.spinConsumableNumber.Properties.ReadOnly = True
                        Me.cmbgridConsumableTitle.Properties.ReadOnly = False
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = True
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = True
                        Me.cmbgridUnit.Properties.ReadOnly = False
                        Me.memtxtOrderingReason.Properties.ReadOnly = False
                End Select
            ' Edit mode fixes the consumable itself: the mode combo and the tree are locked. Only
            ' remarks, plus ordering reason in Define mode, stay editable.
            Case "Edit"
                Me.Text = "Edit consumable position in requisition order"
                Me.cmbConsumableMode.Properties.ReadOnly = True
                Me.treelistCG.Enabled = False
                Select Case flagConsumableMode
                    Case "Predefined"
                        Me.gboxPredefinedConsumable.Enabled = True
                        Me.spinConsumableNumber.Properties.ReadOnly = True
                        Me.cmbgridConsumableTitle.Properties.ReadOnly = True
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = False
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = False
                        Me.cmbgridUnit.Properties.ReadOnly = True
                        Me.memtxtRemarks.Properties.ReadOnly = False
                        Me.memtxtOrderingReason.Properties.ReadOnly = True
                    Case "Define"
                        Me.gboxPredefinedConsumable.Enabled = False
                        Me.spinConsumableNumber.Properties.ReadOnly = True
                        Me.cmbgridConsumableTitle.Properties.ReadOnly = True
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = False
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = False
                        Me.cmbgridUnit.Properties.ReadOnly = True
                        Me.memtxtRemarks.Properties.ReadOnly = False
                        Me.memtxtOrderingReason.Properties.ReadOnly = False
                End Select
            ' View mode locks every field listed here in both consumable modes. cbtOK then just
            ' closes.
            Case "View"
                Me.Text = "View consumable position in requisition order"
                Me.cmbConsumableMode.Properties.ReadOnly = True
                Me.treelistCG.Enabled = False
                Select Case flagConsumableMode
                    Case "Predefined"
                        Me.gboxPredefinedConsumable.Enabled = True
                        Me.spinConsumableNumber.Properties.ReadOnly = True
                        Me.cmbgridConsumableTitle.Properties.ReadOnly = True
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = False
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = False
                        Me.cmbgridUnit.Properties.ReadOnly = True
                        Me.memtxtRemarks.Properties.ReadOnly = True
                        Me.memtxtOrderingReason.Properties.ReadOnly = True
                    Case "Define"
                        Me.gboxPredefinedConsumable.Enabled = False
                        Me.spinConsumableNumber.Properties.ReadOnly = True
                        Me.cmbgridConsumableTitle.Properties.ReadOnly = True
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = False
                        CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = False
                        Me.cmbgridUnit.Properties.ReadOnly = True
                        Me.memtxtRemarks.Properties.ReadOnly = True
                        Me.memtxtOrderingReason.Properties.ReadOnly = True
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Restores the title from the last focused node after switching back to Predefined. A
    ''' five-character number marks a consumable node, whose stamp in column 0 is put into the title
    ''' box. A shorter number marks a group, so its remarks are shown and the title and reason are
    ''' cleared.
    ''' </summary>
    Private Sub procRemoteSelectConsumable()
        If Me.SelectedConsumableGroupNodeIndex <> -1 Then
            If Me.SelectedConsumableGroupNumber.Length = 5 Then
                treelistCG.FindNodeByID(Me.SelectedConsumableGroupNodeIndex).Selected = True
                Me.cmbgridConsumableTitle.EditValue = treelistCG.FindNodeByID(Me.SelectedConsumableGroupNodeIndex).GetValue(0).ToString
            Else
                For i = 0 To Me.ConsumableGroupList.Count - 1
                    If Me.ConsumableGroupList.Item(i).GroupNumber = Me.SelectedConsumableGroupNumber Then
                        Me.memtxtGroupRemarks.Text = Me.ConsumableGroupList.Item(i).Remarks : Exit For
                    End If
                Next
                Me.cmbgridConsumableTitle.EditValue = ""
                Me.memtxtOrderingReason.Text = ""
            End If
        End If
    End Sub
#End Region

#Region "FORM CONTROLS ACTION PROCEDURES"
    ''' <summary>
    ''' Reacts to the user moving through the tree. It records the node, loads that group's
    ''' consumables into the tree, and then either fills the title from a consumable node or shows
    ''' group remarks. It is skipped while flagLoadingData is True.
    ''' </summary>
    Private Sub treelistCG_FocusedNodeChanged(sender As Object, e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles treelistCG.FocusedNodeChanged
        If flagLoadingData = False Then
            SelectedConsumableGroupNumber = e.Node("GroupNumber").ToString
            ' Column 5 holds the "number  title" display text built when the node was created.
            SelectedConsumableGroupNumberTitle = e.Node(5).ToString
            SelectedConsumableGroupNodeIndex = e.Node.Id
            Me.ConsumablesList = New clsPOConsumableList(SelectedConsumableGroupNumber, Vessel.VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
            procRefreshListC()
            ' A five-character number marks a consumable node. The first entry of the list loaded
            ' for that number goes into the title box, and cmbgridConsumableTitle_EditValueChanged
            ' then fills the number, unit and remarks.
            If Me.SelectedConsumableGroupNumber.Length = 5 Then
                Me.ConsumablesListPredefined = New clsPOConsumableList(SelectedConsumableGroupNumber, Vessel.VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
                Me.cmbgridConsumableTitle.Properties.DataSource = Me.ConsumablesListPredefined : Me.cmbgridConsumableTitle.Refresh()
                Me.cmbgridConsumableTitle.EditValue = Me.ConsumablesListPredefined.Item(0).ItemStamp
            Else
                For i = 0 To Me.ConsumableGroupList.Count - 1
                    If Me.ConsumableGroupList.Item(i).GroupNumber = Me.SelectedConsumableGroupNumber Then
                        Me.memtxtGroupRemarks.Text = Me.ConsumableGroupList.Item(i).Remarks : Exit For
                    End If
                Next
                ' A group cannot be ordered itself, so the title and reason are cleared. The empty
                ' title in turn clears the dependent fields through the EditValueChanged handler.
                Me.cmbgridConsumableTitle.EditValue = ""
                Me.memtxtOrderingReason.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches between the two modes and reloads the title list for the new mode. Predefined
    ''' clears the empty-field prompt and restores the tree selection. Define shows the prompt and
    ''' clears the title.
    ''' </summary>
    Private Sub cmbConsumableMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbConsumableMode.SelectedIndexChanged
        Select Case (Me.cmbConsumableMode.Text)
            Case "Predefined consumable (recommended)"
                flagConsumableMode = "Predefined"
                CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).NullValuePrompt = ""
                CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).NullValuePromptShowForEmptyValue = False
                procRefreshCmbListConsumables(flagConsumableMode)
                procRemoteSelectConsumable()
            Case "Define new consumable (not predefined)"
                flagConsumableMode = "Define"
                CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).NullValuePrompt = "Select existing consumable or define new (button at the right)"
                CType(Me.cmbgridConsumableTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).NullValuePromptShowForEmptyValue = True
                procRefreshCmbListConsumables(flagConsumableMode)
                Me.cmbgridConsumableTitle.EditValue = ""
        End Select
        ' Reapplies the lock state for the new mode.
        procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Button 1 opens the new-consumable dialog, but only if ManageFrame allows another window
    ''' under the "CONDLG" key; otherwise the user gets a message. Button 2 opens the search over
    ''' the owner's shared search list. Both dialogs are shown modeless with this dialog as owner.
    ''' </summary>
    Private Sub cmbgridConsumableTitle_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridConsumableTitle.ButtonClick
        If e.Button.Index = 1 Then
            If frmZALVINIA.ZALVINIA.ManageFrame("Open", "CONDLG", 2, "New") Then
                Dim rCONSUM As New clsPOConsumable("", True, Vessel.VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
                Dim dlgConsumable As New dlgConsumableNewEdit(rCONSUM, Vessel.VesselsConnectionString, "New", "ROItemCONNewEdit", frmZALVINIA.ZALVINIA.SystemLanguage)
                dlgConsumable.Show(Me)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        If e.Button.Index = 2 Then
            Dim dlgConsumableSearch As New dlgConsumableSearch(Vessel.VesselsConnectionString, TryCast(Me.Owner, dlgRequisitionOrderNewEdit).ConsumablesSearchList)
            dlgConsumableSearch.Show(Me)
        End If
    End Sub
    ''' <summary>
    ''' Fills the dependent fields from the chosen consumable. An empty title clears the number,
    ''' unit, remarks, reason and group remarks. A stamp found in the current mode's list copies its
    ''' unit and remarks and clears any earlier error marks. A stamp found in neither list changes
    ''' nothing.
    ''' </summary>
    Private Sub cmbgridConsumableTitle_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridConsumableTitle.EditValueChanged
        If flagLoadingData = False Then
            If Me.cmbgridConsumableTitle.EditValue.ToString = "" Then
                memtxtGroupRemarks.Text = "" : Me.spinConsumableNumber.EditValue = "" : Me.cmbgridUnit.EditValue = "" : Me.memtxtRemarks.Text = "" : Me.memtxtOrderingReason.Text = ""
            Else
                Select Case flagConsumableMode
                    Case "Predefined"
                        For i = 0 To Me.ConsumablesListPredefined.Count - 1
                            If Me.ConsumablesListPredefined.Item(i).ItemStamp = Me.cmbgridConsumableTitle.EditValue.ToString Then
                                ' The number is stored as an Integer, so it is "(" + that number +
                                ' ") " that cbtOK later writes into the title.
                                Me.spinConsumableNumber.EditValue = CInt(Me.ConsumablesListPredefined.Item(i).ConsumableNumber)
                                Me.provErrEntry.SetError(Me.spinConsumableNumber, "")
                                Me.provErrEntry.SetError(Me.cmbgridConsumableTitle, "")
                                Me.cmbgridUnit.EditValue = Me.ConsumablesListPredefined.Item(i).UnitItemStamp
                                Me.provErrEntry.SetError(Me.cmbgridUnit, "")
                                Me.memtxtRemarks.Text = Me.ConsumablesListPredefined.Item(i).Remarks
                                Me.memtxtOrderingReason.Text = ""
                                Exit For
                            End If
                        Next
                    Case "Define"
                        For i = 0 To Me.ConsumablesListDefine.Count - 1
                            If Me.ConsumablesListDefine.Item(i).ItemStamp = Me.cmbgridConsumableTitle.EditValue.ToString Then
                                ' Defined consumables have no number, so the number box is
                                ' blanked.
                                Me.spinConsumableNumber.EditValue = ""
                                Me.cmbgridUnit.EditValue = Me.ConsumablesListDefine.Item(i).UnitItemStamp
                                Me.provErrEntry.SetError(Me.cmbgridUnit, "")
                                Me.memtxtRemarks.Text = Me.ConsumablesListDefine.Item(i).Remarks
                                Me.memtxtOrderingReason.Text = ""
                                Exit For
                            End If
                        Next
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Together with LostFocus, this ties number-to-tree syncing to the user typing in the box.
    ''' </summary>
    Private Sub spinConsumableNumber_GotFocus(sender As Object, e As EventArgs) Handles spinConsumableNumber.GotFocus
        flagIsConsumableNumberFocused = True
    End Sub
    Private Sub spinConsumableNumber_LostFocus(sender As Object, e As EventArgs) Handles spinConsumableNumber.LostFocus
        flagIsConsumableNumberFocused = False
    End Sub
    ''' <summary>
    ''' Value is numeric, so typing "012" looks up "12". A match selects that node and exits. No
    ''' match clears the title, which clears the dependent fields.
    ''' </summary>
    Private Sub spinConsumableNumber_TextChanged(sender As Object, e As EventArgs) Handles spinConsumableNumber.TextChanged
        If flagIsConsumableNumberFocused = True Then
            Dim tmpText As String = Me.spinConsumableNumber.Value.ToString
            If Not IsNothing(treelistCG.FindNodeByFieldValue("GroupNumber", tmpText)) Then
                treelistCG.FindNodeByFieldValue("GroupNumber", tmpText).Selected = True : Exit Sub
            Else
                Me.cmbgridConsumableTitle.EditValue = ""
            End If
        End If
    End Sub
#End Region

#Region "VALIDATION ACTION PROCEDURES"
    ''' <summary>
    ''' Reports the error text that a Validating handler left on provErrEntry for the control. If
    ''' there is one, it shows a message, puts focus back on the control and returns True. Any
    ''' non-zero text length counts as True.
    ''' </summary>
    Public Function funIsInvalidField(ValidatedControl As Control) As Boolean

        Dim errorText As String = provErrEntry.GetError(ValidatedControl)
        If errorText.Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
#Region "DATA VALIDATION DX PROCEDURES"
    ''' <summary>
    ''' cancel_event is passed by value, so the caller's e.Cancel is never changed and focus is not
    ''' held. The result is carried only by the error text, which funIsInvalidField reads. This
    ''' applies to every procedure in this region.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(myCmb As DevExpress.XtraEditors.ComboBoxEdit, cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            Me.provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    Private Sub procValidateCmbGridNoEmptyDX(myCmb As DevExpress.XtraEditors.LookUpEdit, cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            Me.provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    Private Sub procValidateMemoNoEmptyDX(myTextBox As DevExpress.XtraEditors.MemoEdit, cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Rejects text shorter than 5 characters or made only of spaces. "abc" fails. Five spaces give
    ''' len_counter 5, equal to the length, so they fail. "ab cd" has one space and passes.
    ''' </summary>
    Private Sub procValidateMemoLenghtDX(myTextBox As DevExpress.XtraEditors.MemoEdit, cancel_event As Boolean)
        Dim len_counter As Integer = 0
        If myTextBox.Text.Length < 5 Then
            cancel_event = True
        Else
            For i = 0 To myTextBox.Text.Length - 1
                If myTextBox.Text.Substring(i, 1) = " " Then len_counter += 1
            Next
            If len_counter = myTextBox.Text.Length Then cancel_event = True
        End If
        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Improper entry !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Flags a value below the spin's MinValue or above its MaxValue.
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(mySpin As DevExpress.XtraEditors.SpinEdit, cancel_event As Boolean)
        If mySpin.Value < mySpin.Properties.MinValue Or mySpin.Value > mySpin.Properties.MaxValue Then cancel_event = True
        If cancel_event Then
            Me.provErrEntry.SetError(mySpin, "Value out of range!")
        Else
            Me.provErrEntry.SetError(mySpin, "")
        End If
    End Sub
#End Region
    ''' <summary>
    ''' The number only has to be in range in Predefined mode, because in Define mode it stays
    ''' blank.
    ''' </summary>
    Private Sub spinConsumableNumber_Validating(sender As Object, e As CancelEventArgs) Handles spinConsumableNumber.Validating
        If flagConsumableMode = "Predefined" Then procValidateSpinInRangeDX(Me.spinConsumableNumber, e.Cancel)
    End Sub
    Private Sub spinQuantity_Validating(sender As Object, e As CancelEventArgs) Handles spinQuantity.Validating
        procValidateSpinInRangeDX(Me.spinQuantity, e.Cancel)
    End Sub
    Private Sub cmbgridConsumableTitle_Validating(sender As Object, e As CancelEventArgs) Handles cmbgridConsumableTitle.Validating
        procValidateCmbGridNoEmptyDX(Me.cmbgridConsumableTitle, e.Cancel)
    End Sub
    Private Sub cmbgridUnit_Validating(sender As Object, e As CancelEventArgs) Handles cmbgridUnit.Validating
        procValidateCmbGridNoEmptyDX(Me.cmbgridUnit, e.Cancel)
    End Sub
    ''' <summary>
    ''' The ordering reason is only required in Define mode.
    ''' </summary>
    Private Sub memtxtOrderingReason_Validating(sender As Object, e As CancelEventArgs) Handles memtxtOrderingReason.Validating
        If flagConsumableMode = "Define" Then procValidateMemoLenghtDX(Me.memtxtOrderingReason, e.Cancel)
    End Sub
    ''' <summary>
    ''' Moving focus into each control and then onto btnHelp raises that control's Validating event,
    ''' so its error text is current when checked. Checks run in a fixed order and stop at the first
    ''' bad field, which gets focus back. The result is True only if every checked field passes.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        If flagConsumableMode = "Predefined" Then
            Me.spinConsumableNumber.Focus() : Me.btnHelp.Focus() : If funIsInvalidField(Me.spinConsumableNumber) Then Return False
        End If
        Me.spinQuantity.Focus() : Me.btnHelp.Focus() : If funIsInvalidField(Me.spinQuantity) Then Return False
        Me.cmbgridConsumableTitle.Focus() : Me.btnHelp.Focus() : If funIsInvalidField(Me.cmbgridConsumableTitle) Then Return False
        Me.cmbgridUnit.Focus() : Me.btnHelp.Focus() : If funIsInvalidField(Me.cmbgridUnit) Then Return False
        If flagConsumableMode = "Define" Then Me.memtxtOrderingReason.Focus() : Me.btnHelp.Focus() : If funIsInvalidField(Me.memtxtOrderingReason) Then Return False
        Return True
    End Function
#End Region

#Region "CONTROL / BUTTON EVENT PROCEDURES"
    ''' <summary>
    ''' Opens the help page for this dialog in the chosen viewer and language. With the built-in
    ''' viewer, a failed connection test turns "On-line" into the local copy, and the window only
    ''' opens if ManageFrame allows it. A help language other than English or Polish leaves HelpFile
    ''' unset in the viewer and opens nothing in the browser.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim formHelp As New frmHelp
                    formHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    formHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line" : If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then : formHelp.HelpFilesLocation = "Local server" : Else : formHelp.HelpFilesLocation = "On-line" : End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English" : formHelp.HelpFile = "10300_RequisitionOrderReceive.html"
                                Case "Polish" : formHelp.HelpFile = "10300_RequisitionOrderReceivePOL.html"
                            End Select
                        Case "Local server" : formHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English" : formHelp.HelpFile = "10300_RequisitionOrderReceive.html"
                                Case "Polish" : formHelp.HelpFile = "10300_RequisitionOrderReceivePOL.html"
                            End Select
                    End Select
                    formHelp.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English" : System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/10300_RequisitionOrderReceive.html")
                            Case "Polish" : System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/10300_RequisitionOrderReceivePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English" : System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "10300_RequisitionOrderReceive.html")
                            Case "Polish" : System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "10300_RequisitionOrderReceivePOL.html")
                        End Select
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' flagCanClose is still False here, so the close happens without the update splash.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves the dialog. View mode only closes. A failed validation leaves the dialog open.
    ''' Otherwise the fields are written into the item, which is then added to the owner's order
    ''' header (New) or saved (Edit). A result of 1 means success, and the owner is then refreshed
    ''' and the item selected.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim UpdateResult As Integer = 0
        If flagOpenMode <> "View" Then
            If funValidateControls() Then
                With RORequisitionOrderItemEdited
                    Select Case flagConsumableMode
                        ' Builds the title format that Load reads back. Number 12345 and title
                        ' "Gloves" give "(12345) Gloves". A Define title is stored as it is,
                        ' together with the ordering reason.
                        Case "Predefined" : .ComponentTitle = "(" + Me.spinConsumableNumber.EditValue.ToString + ") " + Me.cmbgridConsumableTitle.Text
                        Case "Define" : .ComponentTitle = Me.cmbgridConsumableTitle.Text : .OrderingReason = Me.memtxtOrderingReason.Text
                    End Select
                    .UnitTitle = Me.cmbgridUnit.Text
                    ' The ordered quantity is also set as the expected quantity.
                    .QuantityOrdered = Me.spinQuantity.EditValue
                    .QuantityExpected = Me.spinQuantity.EditValue
                    .Remarks = Me.memtxtRemarks.Text
                    .SetOrderItemStatus("")
                End With
                Select Case Me.flagOpenMode
                    Case "New"
                        ' CType throws if the owner is not a dlgRequisitionOrderNewEdit. The
                        ' header rejects an item whose number and remarks already appear in the
                        ' order, which is the case the second message reports.
                        Dim tmpRequisitionOrderHeader As clsRORequisitionOrderHeader = CType(Me.Owner, dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited
                        If tmpRequisitionOrderHeader.CanAddOrderItem(RORequisitionOrderItemEdited) Then
                            UpdateResult = tmpRequisitionOrderHeader.OrderItem(RORequisitionOrderItemEdited)
                            If UpdateResult = 1 Then
                                ' The stamp is stored before the owner reloads its items, so the
                                ' new item can be selected again after the reload.
                                CType(Me.Owner, dlgRequisitionOrderNewEdit).RequisitionOrderItemStampSelected = RORequisitionOrderItemEdited.ItemStamp
                                CType(Me.Owner, dlgRequisitionOrderNewEdit).RefreshRequisitionOrderItemsData()
                                CType(Me.Owner, dlgRequisitionOrderNewEdit).RemoteSelectRequisitionOrderItem(RORequisitionOrderItemEdited.ItemStamp)
                                flagCanClose = True : Me.Close()
                            Else
                                DevExpress.XtraEditors.XtraMessageBox.Show("Can't add position.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't add. Position with selected number and remarks already in requisition order.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Edit"
                        ' A not-yet-saved item goes through UpdateNew and a saved one through
                        ' UpdateEdit. Both use the same success code, 1.
                        If RORequisitionOrderItemEdited.IsNew Then
                            UpdateResult = RORequisitionOrderItemEdited.UpdateNew(False, "")
                        Else
                            UpdateResult = RORequisitionOrderItemEdited.UpdateEdit(False, "")
                        End If
                        If UpdateResult = 1 Then
                            CType(Me.Owner, dlgRequisitionOrderNewEdit).RequisitionOrderItemStampSelected = RORequisitionOrderItemEdited.ItemStamp
                            CType(Me.Owner, dlgRequisitionOrderNewEdit).RefreshRequisitionOrderItemsData()
                            CType(Me.Owner, dlgRequisitionOrderNewEdit).RemoteSelectRequisitionOrderItem(RORequisitionOrderItemEdited.ItemStamp)
                            flagCanClose = True : Me.Close()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't update position.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                End Select
            Else
                ' Keeps the silent-close state, so a later Cancel closes without the splash.
                Me.flagCanClose = False
            End If
        Else
            flagCanClose = True : Me.Close()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' A tree node type whose constructor takes an explicit ID. procRefreshListCG and
    ''' procRefreshListC choose these IDs themselves and fetch nodes back with FindNodeByID.
    ''' </summary>
    Public Class MyNode
        Inherits DevExpress.XtraTreeList.Nodes.TreeListNode
        ' New constructor
        Public Sub New(ByVal ID As Integer, ByVal Owner As DevExpress.XtraTreeList.Nodes.TreeListNodes)
            MyBase.New(ID, Owner)
        End Sub
    End Class
End Class
