' Numbers new component tree nodes, colours job progress bars, picks the component tree's state
' icons, records layout positions and opens the other manager windows from the menu bar. Handlers
' skip their work while flagLoadingData is set. A focus change stores the chosen node in the
' SelectedComponent fields. A later focus event reuses those fields to reload the parts, jobs,
' work order and requisition panes and the buttons. Most menu handlers first call
' frmZALVINIA.ZALVINIA.ManageFrame, seed the frame's ItemSelectedKeys when it has one instance and
' no keys, then show the form owned by this one or report that no more windows can open.
Imports IXNOVO.modRoutines
Imports IXNOVO.modSQL
Imports IXNOVO.modCls
Imports IXNOVO.modDeclarations
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports System.IO.Compression
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Win
Imports DevExpress.XtraBars
Imports DevExpress.XtraMap

Partial Public Class frmComponentsManager
  Inherits DevExpress.XtraEditors.XtraForm

#Region "TREE ROUTINES"

  ''' <summary>
  ''' Works out the next number by finding the last relevant existing number, then adding one to the
  ''' part after its last dot. If the selected node is not a part, or IsPartSelected is False, the
  ''' last matching child of the selected node is used. If IsPartSelected is True and the selected
  ''' node is a part, its parent's last child is used. For example, selected "3.2" with part
  ''' children "3.2.1" and "3.2.4" gives "3.2.5". An empty string is returned when no number can be
  ''' formed.
  ''' </summary>
  Private Function funSetNewComponentNumber(SelectedNode As DevExpress.XtraTreeList.Nodes.TreeListNode, IsPartSelected As Boolean, IsPartToSet As Boolean) As String

    ' Swi is True, so "Case Swi" below is the branch taken when IsPartToSet is True.
    Dim Swi As Boolean = True
    funSetNewComponentNumber = ""
    Dim flagFound As Boolean = False
    Dim LastDigitsValue As String = ""
    Dim ComponentNumber As String = ""
    Dim LastComponentNumber As String = ""
    If IsPartSelected Then
      If CBool(SelectedNode.Item("IsPart")) Then
        ' The parent's LastNode is taken as it is, without checking IsPart, so the new number
        ' follows the last sibling of either kind.
        LastComponentNumber = SelectedNode.ParentNode.LastNode("ComponentNumber").ToString
      Else
        If SelectedNode.Nodes.Count <> 0 Then
          ' Children are scanned from the end, so the first part found is the last part child.
          For IX As Integer = SelectedNode.Nodes.Count - 1 To 0 Step -1
            If CBool(SelectedNode.Nodes(IX).Item("IsPart")) Then
              LastComponentNumber = SelectedNode.Nodes(IX).Item("ComponentNumber").ToString
              Exit For
            End If
          Next
          ' With no part child, ".0" is appended so the increment below yields the first child
          ' number, e.g. "3.2" becomes "3.2.0" and then "3.2.1".
          If LastComponentNumber = "" Then
            LastComponentNumber = SelectedNode.Item("ComponentNumber").ToString & ".0"
          End If
        Else
          LastComponentNumber = SelectedNode.Item("ComponentNumber").ToString & ".0"
        End If
      End If
    Else
      ' Neither a part nor a part's parent is selected, so the kind being created decides whether
      ' the last part child or the last non-part child sets the sequence.
      Select Case IsPartToSet
        Case Swi
          If SelectedNode.Nodes.Count <> 0 Then
            For IX As Integer = SelectedNode.Nodes.Count - 1 To 0 Step -1
              If CBool(SelectedNode.Nodes(IX).Item("IsPart")) Then
                LastComponentNumber = SelectedNode.Nodes(IX).Item("ComponentNumber").ToString
                Exit For
              End If
            Next
            If LastComponentNumber = "" Then
              LastComponentNumber = SelectedNode.Item("ComponentNumber").ToString & ".0"
            End If
          Else
            LastComponentNumber = SelectedNode.Item("ComponentNumber").ToString & ".0"
          End If
        Case Else
          If SelectedNode.Nodes.Count <> 0 Then
            For IX As Integer = SelectedNode.Nodes.Count - 1 To 0 Step -1
              ' The non-part branch mirrors the part branch, looking for the last child whose
              ' IsPart is False.
              If Not CBool(SelectedNode.Nodes(IX).Item("IsPart")) Then
                LastComponentNumber = SelectedNode.Nodes(IX).Item("ComponentNumber").ToString
                Exit For
              End If
            Next
            If LastComponentNumber = "" Then
              LastComponentNumber = SelectedNode.Item("ComponentNumber").ToString & ".0"
            End If
          Else
            LastComponentNumber = SelectedNode.Item("ComponentNumber").ToString & ".0"
          End If
      End Select
    End If
    ' Characters are collected right to left into LastDigitsValue until a dot is met. Everything
    ' before that dot is kept and only the final segment is incremented.
    For IX As Integer = LastComponentNumber.Length - 1 To 0 Step -1
      If LastComponentNumber.Substring(IX, 1) <> "." Then
        LastDigitsValue = LastComponentNumber.Substring(IX, 1) & LastDigitsValue
      Else
        flagFound = True
        ' If the segment after the dot is not numeric, the loop keeps going and ComponentNumber
        ' stays empty. For example, "3.x" still sets flagFound, so the result is "".
        If IsNumeric(LastDigitsValue) Then
          ComponentNumber = LastComponentNumber.Substring(0, IX) & "." & CStr(CInt(LastDigitsValue) + 1)
          Exit For
        End If
      End If
    Next
    If flagFound Then
      funSetNewComponentNumber = ComponentNumber
    Else
      ' Without any dot the number is top level: "7" gives "8". A value ending in "9", such as "9"
      ' or "19", gives an empty string instead of an increment.
      If IsNumeric(LastDigitsValue) Then
        If LastDigitsValue.Substring(LastDigitsValue.Length - 1, 1) <> "9" Then
          ComponentNumber = CStr(CInt(LastDigitsValue) + 1)
          funSetNewComponentNumber = ComponentNumber
        Else
          funSetNewComponentNumber = ""
        End If
      Else
        funSetNewComponentNumber = ""
      End If
    End If

  End Function

  ''' <summary>
  ''' Maps a job's progress to green, orange or red. When CellColour stays empty, no Select branch
  ''' assigns the result and the function returns the default Color value.
  ''' </summary>
  Private Function funSetCellProgBarColour(JobReported As clsMAJob) As Color

    Dim CellColour As String = ""
    Dim Swi As String = ""
    Dim FromDate As Date = Today
    With JobReported
      Swi = .PeriodType
      Select Case Swi
        ' Run-hour jobs compare PercentGone with RunHoursAlert. With an alert of 80, 50 is green,
        ' 90 is orange and 105 is red. A negative PercentGone sets no colour.
        Case "H"
          If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then
            CellColour = "G"
          End If
          If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then
            CellColour = "O"
          End If
          If .PercentGone > 100 Then
            CellColour = "R"
          End If
        Case Else
          ' Without a due window only the due date matters: later than Today is green, equal to
          ' Today is orange and earlier is red.
          If Not .IsDueWindow Then
            If .DueDate > Today Then
              CellColour = "G"
            End If
            If .DueDate = Today Then
              CellColour = "O"
            End If
            If .DueDate < Today Then
              CellColour = "R"
            End If
          Else
            ' The window opens before DueDate. Months count as 30 days and years as 365, so a
            ' window of 2 "W" before a due date of the 20th opens on the 6th.
            Select Case .DueWindowType
              Case "D"
                FromDate = .DueDate.AddDays(-.DueWindowValue)
              Case "W"
                FromDate = .DueDate.AddDays(-.DueWindowValue * 7)
              Case "M"
                FromDate = .DueDate.AddDays(-.DueWindowValue * 30)
              Case "Y"
                FromDate = .DueDate.AddDays(-.DueWindowValue * 365)
            End Select
            ' Before the window opens the job is green. Inside the window up to DueDate it is
            ' orange, and after DueDate it is red. An unknown DueWindowType leaves FromDate at
            ' Today, so the result is only orange or red.
            If Today < FromDate Then
              CellColour = "G"
            End If
            If Today >= FromDate And Today <= .DueDate Then
              CellColour = "O"
            End If
            If Today > .DueDate Then
              CellColour = "R"
            End If
          End If
      End Select
    End With

    Select Case CellColour
      Case "G"
        funSetCellProgBarColour = Color.Green
      Case "O"
        funSetCellProgBarColour = Color.Orange
      Case "R"
        funSetCellProgBarColour = Color.Red
    End Select

  End Function

#End Region

#Region "EVENT HANDLERS"

  ''' <summary>
  ''' Picks the tree icon from the node's values at columns 4, 5, 6 and 9. When column 4 is true,
  ''' column 6 alone chooses between images 24 and 17, and the later tests are skipped.
  ''' </summary>
  Private Sub treelistComponents_GetStateImage(sender As Object, e As GetStateImageEventArgs) Handles treelistComponents.GetStateImage

    If CBool(e.Node.Item(4)) Then
      If CBool(e.Node.Item(6)) Then
        e.NodeImageIndex = 24
      Else
        e.NodeImageIndex = 17
      End If
      Exit Sub
    End If
    ' Nodes with children get separate expanded and collapsed images. Column 5 selects the 22/23
    ' and 50/51 set over the 0/1 and 48/49 set, and column 9 selects the higher index of each
    ' pair.
    If e.Node.HasChildren Then
      If CBool(e.Node.Item(5)) Then
        If e.Node.Expanded Then
          If CBool(e.Node.Item(9)) Then
            e.NodeImageIndex = 51
          Else
            e.NodeImageIndex = 23
          End If
        Else
          If CBool(e.Node.Item(9)) Then
            e.NodeImageIndex = 50
          Else
            e.NodeImageIndex = 22
          End If
        End If
      Else
        If e.Node.Expanded Then
          If CBool(e.Node.Item(9)) Then
            e.NodeImageIndex = 49
          Else
            e.NodeImageIndex = 1
          End If
        Else
          If CBool(e.Node.Item(9)) Then
            e.NodeImageIndex = 48
          Else
            e.NodeImageIndex = 0
          End If
        End If
      End If
    Else
      ' Leaf nodes cannot expand, so they always use the collapsed image of their set.
      If CBool(e.Node.Item(5)) Then
        If CBool(e.Node.Item(9)) Then
          e.NodeImageIndex = 50
        Else
          e.NodeImageIndex = 22
        End If
      Else
        If CBool(e.Node.Item(9)) Then
          e.NodeImageIndex = 48
        Else
          e.NodeImageIndex = 0
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Only a width change on the component number column is kept, and only outside data loading.
  ''' Widths applied while flagLoadingData is set do not overwrite Position1.
  ''' </summary>
  Private Sub treelistComponents_ColumnWidthChanged(sender As Object, e As ColumnChangedEventArgs) Handles treelistComponents.ColumnWidthChanged

    If Not flagLoadingData AndAlso e.Column.Name = "colTreeComponentNumber" Then
      SplittersPostionsFinal.Position1 = e.Column.Width
    End If

  End Sub

  ''' <summary>
  ''' Position2 tracks the tree splitter under the same loading rule.
  ''' </summary>
  Private Sub splitComponentsTree_SplitterPositionChanged(sender As Object, e As EventArgs) Handles splitComponentsTree.SplitterPositionChanged

    If Not flagLoadingData Then
      SplittersPostionsFinal.Position2 = splitComponentsTree.SplitterPosition
    End If

  End Sub

  ''' <summary>
  ''' Position3 tracks the tables splitter under the same loading rule.
  ''' </summary>
  Private Sub splitTables_SplitterPositionChanged(sender As Object, e As EventArgs) Handles splitTables.SplitterPositionChanged

    If Not flagLoadingData Then
      SplittersPostionsFinal.Position3 = splitTables.SplitterPosition
    End If

  End Sub

  ''' <summary>
  ''' Stores the focused node's number, node id, data index and item stamp, then reloads every
  ''' dependent pane. procSetUpButtons is called last, with the values just stored.
  ''' </summary>
  Private Sub treelistComponents_FocusedNodeChanged(sender As Object, e As FocusedNodeChangedEventArgs) Handles treelistComponents.FocusedNodeChanged

    If Not flagLoadingData Then
      Dim SaveCursor As Cursor = Cursor.Current
      Cursor.Current = Cursors.WaitCursor
      SelectedComponentNumber = e.Node.Item("ComponentNumber").ToString
      SelectedComponentNodeIndex = e.Node.Id
      SelectedComponentListIndex = CInt(e.Node.Item("DataIndex"))
      SelectedComponentItemStamp = e.Node.Item("ItemStamp").ToString
      ' The item stamp is recorded as the tree's selected key in this vessel's "COMP" frame entry.
      frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("treelistComponents").ItemKey = SelectedComponentItemStamp
      ' These loaders run in order on the UI thread under a wait cursor, which is put back only
      ' after the last call.
      GetDataComponentSingle(False)
      procGetDataParts(False)
      procGetDataJobs(False)
      procGetDataWorkOrders(False)
      procGetDataRequisitionOrders(False, False)
      procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, False, True)
      Cursor.Current = SaveCursor
    End If

  End Sub

  ''' <summary>
  ''' Unlike a focus change, this does not read the node. It reloads from the SelectedComponent
  ''' fields saved by the last FocusedNodeChanged, passing True to GetDataComponentSingle and
  ''' setting flagSelectingMode to "Component".
  ''' </summary>
  Private Sub treelistComponents_GotFocus(sender As Object, e As EventArgs) Handles treelistComponents.GotFocus

    If Not flagLoadingData Then
      flagSelectingMode = "Component"
      GetDataComponentSingle(True)
      procGetDataParts(False)
      procGetDataJobs(False)
      procGetDataWorkOrders(False)
      procGetDataRequisitionOrders(False, False)
      procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, False, True)
    End If

  End Sub

#End Region

#Region "MENU BAR EVENT HANDLERS"

  Private Sub mnuHelp_Click(sender As Object, e As EventArgs) Handles mnuHelp.Click

    ' "Help viewer" opens the in-app frmHelp through ManageFrame. "Web browser" hands the page
    ' straight to the system with Process.Start and never calls ManageFrame.
    Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
      Case "Help viewer"
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
          Dim frmNew As New frmHelp
          frmNew.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
          frmNew.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
          Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
            Case "On-line"
              ' When the online location is set but TestInternetConnection fails, the viewer is
              ' switched to the local server.
              If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                frmNew.HelpFilesLocation = "Local server"
              Else
                frmNew.HelpFilesLocation = "On-line"
              End If
              ' Only English and Polish set HelpFile. Any other HelpLanguage leaves it unset.
              Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                Case "English"
                  frmNew.HelpFile = "9000_Components.html"
                Case "Polish"
                  frmNew.HelpFile = "9000_ComponentsPOL.html"
              End Select
            Case "Local server"
              frmNew.HelpFilesLocation = "Local server"
              Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                Case "English"
                  frmNew.HelpFile = "9000_Components.html"
                Case "Polish"
                  frmNew.HelpFile = "9000_ComponentsPOL.html"
              End Select
          End Select
          frmNew.Show()
        Else
          XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
      Case "Web browser"
        ' The browser branch does not test the connection. It builds the online address from
        ' HelpDirectoryOnLine, or the local path from HelpDirectoryLocal, plus the same
        ' per-language page names.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
          Case "On-line"
            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
              Case "English"
                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9000_Components.html")
              Case "Polish"
                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9000_ComponentsPOL.html")
            End Select
          Case "Local server"
            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
              Case "English"
                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9000_Components.html")
              Case "Polish"
                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9000_ComponentsPOL.html")
            End Select
        End Select
    End Select

  End Sub

  Private Sub mnuReminder_Click(sender As Object, e As EventArgs) Handles mnuReminder.Click

    ' ManageFrame runs before the key check, so OpenedInstances already reflects this request when
    ' the frame's keys are seeded.
    Dim flagOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "REMIND" & Vessel.ItemStamp, 1, "View")
    ' On the first instance with no saved keys, empty selection keys are added for the four grids
    ' the reminder window uses.
    If frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
      frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridJobs", New clsItemSelectedKey("gridJobs", "", False))
      frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridTasks", New clsItemSelectedKey("gridTasks", "", False))
      frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridDocuments", New clsItemSelectedKey("gridDocuments", "", False))
      frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridReports", New clsItemSelectedKey("gridReports", "", False))
    End If
    If flagOpen Then
      ' The form is shown only if ManageFrame allowed opening, whatever happened with the keys
      ' above.
      Dim frmNew As New frmReminder(Vessel)
      frmNew.Owner = Me
      frmNew.Show()
    Else
      XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Private Sub mnuJobsManager_Click(sender As Object, e As EventArgs) Handles mnuJobsManager.Click

    ' The jobs manager frame is keyed by "JOBS" plus the vessel stamp and seeded with a single
    ' gridJobs key.
    Dim flagOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBS" & Vessel.ItemStamp, 1, "View")
    If frmZALVINIA.ZALVINIA.Frames("JOBS" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("JOBS" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
      frmZALVINIA.ZALVINIA.Frames("JOBS" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridJobs", New clsItemSelectedKey("gridJobs", "", False))
    End If
    If flagOpen Then
      Dim frmNew As New frmJobsManager(Vessel)
      frmNew.Owner = Me
      frmNew.Show()
    Else
      XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Private Sub mnuJobLayoutsManager_Click(sender As Object, e As EventArgs) Handles mnuJobLayoutsManager.Click

    ' The layouts manager uses the "JOBLAY" frame with a gridJobLayouts key.
    Dim flagOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBLAY" & Vessel.ItemStamp, 1, "View")
    If frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
      frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridJobLayouts", New clsItemSelectedKey("gridJobLayouts", "", False))
    End If
    If flagOpen Then
      Dim frmNew As New frmLayoutsManager(Vessel)
      frmNew.Owner = Me
      frmNew.Show()
    Else
      XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Private Sub mnuAdvancedReportsManager_Click(sender As Object, e As EventArgs) Handles mnuAdvancedReportsManager.Click

    ' The advanced reports frame is seeded with a gridAR key.
    Dim flagOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADVREP" & Vessel.ItemStamp, 1, "View")
    If frmZALVINIA.ZALVINIA.Frames("ADVREP" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("ADVREP" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
      frmZALVINIA.ZALVINIA.Frames("ADVREP" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridAR", New clsItemSelectedKey("gridAR", "", False))
    End If
    If flagOpen Then
      Dim frmNew As New frmAdvancedReportsManager(Vessel)
      frmNew.Owner = Me
      frmNew.Show()
    Else
      XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Private Sub mnuEngineReport_Click(sender As Object, e As EventArgs) Handles mnuEngineReport.Click

    ' The engine report object is rebuilt from both connection strings on every open and stored in
    ' Me.EngineReport before the window is shown.
    Dim flagOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "ENGREP" & Vessel.ItemStamp, 1, "View")
    If flagOpen Then
      Dim TimerDebugging As New Stopwatch
      TimerDebugging.Start()
      Me.EngineReport = New clsEREngineReport(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel)
      TimerDebugging.Stop()
      ' When IsValid is False, an exclamation message is shown and no window opens, although
      ' ManageFrame has already been called.
      If Me.EngineReport.IsValid Then
        Dim frmNew As New frmEngineReport(Vessel, Me.EngineReport)
        frmNew.Owner = Me
        frmNew.Show()
      Else
        XtraMessageBox.Show("Engine Report tables not found", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      End If
    Else
      XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Private Sub mnuEngineReportConfigurator_Click(sender As Object, e As EventArgs) Handles mnuEngineReportConfigurator.Click

    ' The configurator builds a fresh EngineReport the same way but does not go through
    ' ManageFrame, so it has no window limit check.
    Me.EngineReport = New clsEREngineReport(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel)
    If Me.EngineReport.IsValid Then
      Dim frmNew As New frmEngineReportConfigurator(Vessel, Me.EngineReport)
      frmNew.Owner = Me
      frmNew.Show()
    Else
      XtraMessageBox.Show("Engine Report tables not found", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End If

  End Sub

  Private Sub mnuUnits_Click(sender As Object, e As EventArgs) Handles mnuUnits.Click

    ' The "UnitsManager" key has no vessel stamp, so a single frame entry serves every vessel.
    Dim flagOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "UnitsManager", 1, "View")
    If frmZALVINIA.ZALVINIA.Frames("UnitsManager").OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys.Count = 0 Then
      frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys.Add("gridUnit", New clsItemSelectedKey("gridUnit", "", False))
    End If
    If flagOpen Then
      Dim frmNew As New frmUnitsManager(Vessel)
      frmNew.Owner = Me
      frmNew.Show()
    Else
      XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Private Sub mnuLocations_Click(sender As Object, e As EventArgs) Handles mnuLocations.Click

    ' Locations use a per-vessel "LOCATI" frame with a gridL key.
    Dim flagOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOCATI" & Vessel.ItemStamp, 1, "View")
    If frmZALVINIA.ZALVINIA.Frames("LOCATI" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOCATI" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
      frmZALVINIA.ZALVINIA.Frames("LOCATI" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridL", New clsItemSelectedKey("gridL", "", False))
    End If
    If flagOpen Then
      Dim frmNew As New frmLocationsManager(Vessel)
      frmNew.Owner = Me
      frmNew.Show()
    Else
      XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Private Sub mnuAddresses_Click(sender As Object, e As EventArgs) Handles mnuAddresses.Click

    ' Addresses use a per-vessel "ADDRESS" frame with a gridA key.
    Dim flagOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADDRESS" & Vessel.ItemStamp, 1, "View")
    If frmZALVINIA.ZALVINIA.Frames("ADDRESS" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("ADDRESS" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
      frmZALVINIA.ZALVINIA.Frames("ADDRESS" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridA", New clsItemSelectedKey("gridA", "", False))
    End If
    If flagOpen Then
      Dim frmNew As New frmAddressesManager(Vessel)
      frmNew.Owner = Me
      frmNew.Show()
    Else
      XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Private Sub mnuWorkOrderGroups_Click(sender As Object, e As EventArgs) Handles mnuWorkOrderGroups.Click

    ' Work order groups use a per-vessel "WOGMAN" frame with a gridWOG key.
    Dim flagOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "WOGMAN" & Vessel.ItemStamp, 1, "View")
    If frmZALVINIA.ZALVINIA.Frames("WOGMAN" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("WOGMAN" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
      frmZALVINIA.ZALVINIA.Frames("WOGMAN" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridWOG", New clsItemSelectedKey("gridWOG", "", False))
    End If
    If flagOpen Then
      Dim frmNew As New frmWorkOrderGroupsManager(Vessel)
      frmNew.Owner = Me
      frmNew.Show()
    Else
      XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Private Sub mnuDrawings_Click(sender As Object, e As EventArgs) Handles mnuDrawings.Click

    ' Like units, "DrawingsManager" is a single frame entry not tied to the vessel stamp, seeded
    ' with a gridDrawings key.
    Dim flagOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DrawingsManager", 1, "View")
    If frmZALVINIA.ZALVINIA.Frames("DrawingsManager").OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("DrawingsManager").ItemSelectedKeys.Count = 0 Then
      frmZALVINIA.ZALVINIA.Frames("DrawingsManager").ItemSelectedKeys.Add("gridDrawings", New clsItemSelectedKey("gridDrawings", "", False))
    End If
    If flagOpen Then
      Dim frmNew As New frmDrawingsManager(Vessel)
      frmNew.Owner = Me
      frmNew.Show()
    Else
      XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

#End Region

End Class
