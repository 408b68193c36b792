' Shows the units held in a clsMAUnitList in a DevExpress grid and lets the user create, edit,
' view and delete them, open help and print the list. The constructor loads the list and Load
' binds it to the grid. After that, the focused row's ItemStamp is copied into
' SelectedUnitItemStamp and into the frmZALVINIA.ZALVINIA.Frames("UnitsManager") entry, and
' procSetUpButtons enables buttons and menu items from that value. The dialogs and popups are
' shown owned by this form. The public RefreshData and RemoteSelectUnit let outside code report a
' change back and move the grid selection.
Imports DevExpress.XtraEditors

Public Class frmUnitsManager
    ''' <summary>
    ''' Set to True in the constructor, once InitializeComponent and GetFormSize have run.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the start of the constructor until the end of Load, so it covers construction and
    ''' the first data binding.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' ItemStamp of the unit treated as selected; an empty string means no selection, and
    ''' procSetUpButtons then disables Edit, Delete and View.
    ''' </summary>
    Public SelectedUnitItemStamp As String = ""
    Dim Vessel As clsVessel
    ''' <summary>
    ''' Bound as the grid's DataSource, so an index from GetFocusedDataSourceRowIndex is used
    ''' directly as an index into this list.
    ''' </summary>
    Dim UnitsList As clsMAUnitList
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' The unit list is loaded here, before the form is shown, behind a wait form.
    ''' </summary>
    Public Sub New(ByVal relVessel As clsVessel)

        ' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()
        GetFormSize(Me, False)
        flagCanClose = True

        ' Add any initialization after the InitializeComponent() call.
        Vessel = relVessel
        Me.Text = "Units manager"
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        Try
            UnitsList = New clsMAUnitList(False, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        Finally
            ' Finally closes the wait form even if the list constructor throws; the exception
            ' still leaves New.
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        End Try
    End Sub

    Private Sub frmUnitsManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Repaints the main form whenever this window loses activation.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmUnitsManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        ' Reports the "UnitsManager" frame as closed; the same frame name is used for the Frames
        ' lookups and access checks in this form.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "UnitsManager", 1, "View")
    End Sub

    Private Sub frmUnitsManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Dialogs and popUnit windows are all shown with Show(Me), so any open dialog or popup
        ' keeps this form from closing.
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' When the screen DPI is not 96, it scales fonts down to keep text at its designed size, then
    ''' loads data and sets up buttons in that order.
    ''' </summary>
    Private Sub frmUnitsManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim RelGraph As Graphics
        Dim RelFont As Font

        RelGraph = CreateGraphics()
        ' The form and popup menu are scaled by 96/DpiX and the other controls by 100/DpiX. At
        ' DpiX 120, a form font of 8.25 becomes 8.25*96/120 = 6.6, and a button font of 9 becomes
        ' 9*100/120 = 7.5.
        If RelGraph.DpiX <> 96 Then
            RelFont = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 96 / RelGraph.DpiX)
            Me.Font = RelFont
            RelFont = New System.Drawing.Font(Me.popmnuUnits.Font.FontFamily, Me.popmnuUnits.Font.Size * 96 / RelGraph.DpiX)
            Me.popmnuUnits.Font = RelFont
            RelFont = New System.Drawing.Font(Me.gboxX.Font.FontFamily, Me.gboxX.Font.Size * 100 / RelGraph.DpiX)
            Me.gboxX.Font = RelFont
            RelFont = New System.Drawing.Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / RelGraph.DpiX)
            Me.cbtNew.Font = RelFont
            RelFont = New System.Drawing.Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / RelGraph.DpiX)
            Me.cbtEdit.Font = RelFont
            RelFont = New System.Drawing.Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / RelGraph.DpiX)
            Me.cbtDelete.Font = RelFont
            RelFont = New System.Drawing.Font(Me.cbtView.Font.FontFamily, Me.cbtView.Font.Size * 100 / RelGraph.DpiX)
            Me.cbtView.Font = RelFont
            RelFont = New System.Drawing.Font(Me.cbtClose.Font.FontFamily, Me.cbtClose.Font.Size * 100 / RelGraph.DpiX)
            Me.cbtClose.Font = RelFont
            RelFont = New System.Drawing.Font(Me.gridUnit.Font.FontFamily, Me.gridUnit.Font.Size * 100 / RelGraph.DpiX)
            Me.gridUnit.Font = RelFont
            RelFont = New System.Drawing.Font(Me.colUnitTitle.AppearanceHeader.Font.FontFamily, Me.colUnitTitle.AppearanceHeader.Font.Size * 100 / RelGraph.DpiX)
            Me.colUnitTitle.AppearanceHeader.Font = RelFont
            RelFont = New System.Drawing.Font(Me.colUnitTitle.AppearanceCell.Font.FontFamily, Me.colUnitTitle.AppearanceCell.Font.Size * 100 / RelGraph.DpiX)
            Me.colUnitTitle.AppearanceCell.Font = RelFont
            RelFont = New System.Drawing.Font(Me.colUnitTitleEng.AppearanceHeader.Font.FontFamily, Me.colUnitTitleEng.AppearanceHeader.Font.Size * 100 / RelGraph.DpiX)
            Me.colUnitTitleEng.AppearanceHeader.Font = RelFont
            RelFont = New System.Drawing.Font(Me.colUnitTitleEng.AppearanceCell.Font.FontFamily, Me.colUnitTitleEng.AppearanceCell.Font.Size * 100 / RelGraph.DpiX)
            Me.colUnitTitleEng.AppearanceCell.Font = RelFont
            RelFont = New System.Drawing.Font(Me.colUnitDescription.AppearanceHeader.Font.FontFamily, Me.colUnitDescription.AppearanceHeader.Font.Size * 100 / RelGraph.DpiX)
            Me.colUnitDescription.AppearanceHeader.Font = RelFont
            RelFont = New System.Drawing.Font(Me.colUnitDescription.AppearanceCell.Font.FontFamily, Me.colUnitDescription.AppearanceCell.Font.Size * 100 / RelGraph.DpiX)
            Me.colUnitDescription.AppearanceCell.Font = RelFont
        End If
        RelGraph.Dispose()
        GetFormSize(Me, False)
        ' Data must come before procSetUpButtons, because procRefreshDataUnits sets
        ' SelectedUnitItemStamp, which the buttons depend on.
        procGetData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub

    Private Sub procGetData()
        procRefreshDataUnits(False)
    End Sub

    ''' <summary>
    ''' Rebinds the list and, if a row has focus, records its ItemStamp in the field and in the
    ''' frame registry.
    ''' </summary>
    Private Sub procRefreshDataUnits(ByVal RemainSelection As Boolean)
        Me.gridUnit.DataSource = UnitsList
        Me.gridUnit.MainView.RefreshData()
        ' Integer.MinValue is the grid's invalid row handle, meaning no row has focus, for example
        ' when the list is empty.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            ' A failure here is ignored. If only the Frames lookup fails, SelectedUnitItemStamp
            ' has already taken the new stamp.
            Try
                SelectedUnitItemStamp = UnitsList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys("gridUnit").ItemKey = SelectedUnitItemStamp
            Catch ex As Exception

            End Try
        End If
    End Sub

    ' In the refresh data there is difference for New and Edit- it reflects deleting/modifying actual list
    Public Sub RefreshData(ByVal SelectedUnit As String, ByVal RefreshMode As String)
        ' "New" reloads the whole list from the database, because the new unit's position is not
        ' known. "Edit" reloads only the matching item in place. "Delete" removes the item locally
        ' without a reload. Any other mode leaves the list as it is.
        Select Case RefreshMode
            Case "New"
                UnitsList = New clsMAUnitList(False, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            Case "Edit"
                ' Scans the list for the matching stamp. With stamps A, B, C and SelectedUnit = B,
                ' only item 1 is reloaded from the database.
                For i = 0 To UnitsList.Count - 1
                    If UnitsList.Item(i).ItemStamp = SelectedUnit Then
                        UnitsList.Item(i).LoadByItemStamp(UnitsList.Item(i).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                For i = 0 To UnitsList.Count - 1
                    If UnitsList.Item(i).ItemStamp = SelectedUnit Then
                        ' Exit For is required after RemoveAt: the loop bound was fixed at the old
                        ' Count, so continuing would step past the shortened list.
                        UnitsList.RemoveAt(i)
                        ' Clearing SelectedUnit stops the removed stamp from being kept as the
                        ' selection.
                        SelectedUnit = ""
                        Exit For
                    End If
                Next
        End Select
        gridUnit.DataSource = UnitsList
        gridUnit.MainView.RefreshData()
        ' After "Delete" the selection moves to the row focused afterwards, or is cleared.
        If RefreshMode <> "Delete" Then
            SelectedUnitItemStamp = SelectedUnit
        ElseIf gviewMainView.GetFocusedDataSourceRowIndex() >= 0 AndAlso gviewMainView.GetFocusedDataSourceRowIndex() < UnitsList.Count Then
            SelectedUnitItemStamp = UnitsList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedUnitItemStamp = ""
        End If
        ' The registry is updated before the grid is refocused. Setting FocusedRowHandle inside
        ' RemoteSelectUnit then raises FocusedRowChanged, which writes the stamp again from the
        ' actual focused row.
        frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys("gridUnit").ItemKey = SelectedUnitItemStamp
        RemoteSelectUnit(SelectedUnitItemStamp)
        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Focuses the grid row whose ItemStamp column shows the given text. The search starts at row
    ''' handle 0, and a result of Integer.MinValue (not found) leaves focus where it was.
    ''' </summary>
    Public Sub RemoteSelectUnit(ByVal SelectedUnit As String)
        Dim RelRowIndex As Integer = 0
        Dim column As DevExpress.XtraGrid.Columns.GridColumn = gviewMainView.Columns("ItemStamp")

        Try
            SelectedUnitItemStamp = SelectedUnit
            ' If this call throws, RelRowIndex keeps its initial 0 and the first row receives
            ' focus.
            RelRowIndex = gviewMainView.LocateByDisplayText(0, column, SelectedUnitItemStamp)
        Catch ex As Exception

        End Try
        If RelRowIndex <> Integer.MinValue Then
            gviewMainView.FocusedRowHandle = RelRowIndex
        End If
    End Sub

    ''' <summary>
    ''' Works in two passes. It first enables items by whether a unit is selected, then keeps each
    ''' enabled New, Edit or Delete item only if GetAccessGranted allows it for the user's access
    ''' level. View items are never checked against access.
    ''' </summary>
    Private Sub procSetUpButtons()
        If SelectedUnitItemStamp = "" Then
            cbtNew.Enabled = True
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False
            popmnuUnits.Items("NewUnit").Enabled = True
            popmnuUnits.Items("EditUnit").Enabled = False
            popmnuUnits.Items("DeleteUnit").Enabled = False
            popmnuUnits.Items("ViewUnit").Enabled = False

            ' Each check runs only while the item is still enabled. In this branch Edit and Delete
            ' are already off, so only New is actually checked.
            If cbtNew.Enabled = True Then
                cbtNew.Enabled = GetAccessGranted("UnitsManager", "NewUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If cbtEdit.Enabled = True Then
                cbtEdit.Enabled = GetAccessGranted("UnitsManager", "EditUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If cbtDelete.Enabled = True Then
                cbtDelete.Enabled = GetAccessGranted("UnitsManager", "DeleteUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuUnits.Items("NewUnit").Enabled = True Then
                popmnuUnits.Items("NewUnit").Enabled = GetAccessGranted("UnitsManager", "NewUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuUnits.Items("EditUnit").Enabled = True Then
                popmnuUnits.Items("EditUnit").Enabled = GetAccessGranted("UnitsManager", "EditUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuUnits.Items("DeleteUnit").Enabled = True Then
                popmnuUnits.Items("DeleteUnit").Enabled = GetAccessGranted("UnitsManager", "DeleteUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
        Else
            ' With a unit selected, all four start enabled, and New, Edit and Delete are then
            ' narrowed by the access checks below.
            cbtNew.Enabled = True
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtView.Enabled = True
            popmnuUnits.Items("NewUnit").Enabled = True
            popmnuUnits.Items("EditUnit").Enabled = True
            popmnuUnits.Items("DeleteUnit").Enabled = True
            popmnuUnits.Items("ViewUnit").Enabled = True

            If cbtNew.Enabled = True Then
                cbtNew.Enabled = GetAccessGranted("UnitsManager", "NewUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If cbtEdit.Enabled = True Then
                cbtEdit.Enabled = GetAccessGranted("UnitsManager", "EditUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If cbtDelete.Enabled = True Then
                cbtDelete.Enabled = GetAccessGranted("UnitsManager", "DeleteUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuUnits.Items("NewUnit").Enabled = True Then
                popmnuUnits.Items("NewUnit").Enabled = GetAccessGranted("UnitsManager", "NewUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuUnits.Items("EditUnit").Enabled = True Then
                popmnuUnits.Items("EditUnit").Enabled = GetAccessGranted("UnitsManager", "EditUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuUnits.Items("DeleteUnit").Enabled = True Then
                popmnuUnits.Items("DeleteUnit").Enabled = GetAccessGranted("UnitsManager", "DeleteUnit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the stamp from the focused row again rather than relying on the field. It then loads a
    ''' fresh clsMAUnit from the database, so the dialog never works on the grid's own list item.
    ''' </summary>
    Private Sub procViewUnit()
        Dim ActualUnit As clsMAUnit
        Dim dlgUnitView As dlgUnitNewEdit

        If (Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue) Then
            SelectedUnitItemStamp = UnitsList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedUnitItemStamp = ""
        End If
        ' ManageFrame with "Open" decides whether another "UNITDLG" window may open. A False
        ' result shows a message and opens nothing.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "UNITDLG", 2, "View") Then
            ActualUnit = New clsMAUnit(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            ActualUnit.LoadByItemStamp(SelectedUnitItemStamp)
            dlgUnitView = New dlgUnitNewEdit(ActualUnit, Vessel, "View", "UnitsManager")
            ' Modeless and owned by this form, so the manager stays usable but cannot close until
            ' the dialog is gone.
            dlgUnitView.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Needs no selection: the dialog receives an empty clsMAUnit built only from the vessel's
    ''' connection strings.
    ''' </summary>
    Private Sub procNewUnit()
        Dim ActualUnit As clsMAUnit
        Dim dlgUnitNew As dlgUnitNewEdit

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "UNITDLG", 2, "New") Then
            ActualUnit = New clsMAUnit(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            dlgUnitNew = New dlgUnitNewEdit(ActualUnit, Vessel, "New", "UnitsManager")
            dlgUnitNew.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as procViewUnit but in "Edit" mode. RefreshData with "Edit" is the matching step
    ''' that reloads one list item by its stamp.
    ''' </summary>
    Private Sub procEditUnit()
        Dim ActualUnit As clsMAUnit
        Dim dlgUnitEdit As dlgUnitNewEdit

        If (Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue) Then
            SelectedUnitItemStamp = UnitsList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedUnitItemStamp = ""
        End If
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "UNITDLG", 2, "Edit") Then
            ActualUnit = New clsMAUnit(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            ActualUnit.LoadByItemStamp(SelectedUnitItemStamp)
            dlgUnitEdit = New dlgUnitNewEdit(ActualUnit, Vessel, "Edit", "UnitsManager")
            dlgUnitEdit.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, reloads the unit from the database and deletes it only if
    ''' GetPartsInvolved returns no parts. On success, RefreshData("Delete") updates the list, grid
    ''' and buttons.
    ''' </summary>
    Private Sub procDeleteUnit()
        Dim ActualUnit As clsMAUnit
        Dim retVal As Integer
        Dim RelParts As ArrayList

        If XtraMessageBox.Show("Delete selected unit?", "Units manager", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            If (Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue) Then
                SelectedUnitItemStamp = UnitsList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                SelectedUnitItemStamp = ""
            End If
            ActualUnit = New clsMAUnit(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            ActualUnit.LoadByItemStamp(SelectedUnitItemStamp)
            ' Load the parts in database to make sure about parts involved.
            RelParts = New ArrayList
            RelParts = ActualUnit.GetPartsInvolved
            ' If any part uses the unit, deletion is refused with the count, for example "Unit not
            ' deleted. 3 parts use that unit."
            If RelParts.Count = 0 Then
                ActualUnit.DateModified = Date.Now
                ' UpdateDelete's first argument is True for "FTP" and False for "Mail". Any other
                ' synchronization type leaves retVal at 0, which is reported as "Unit not
                ' deleted."
                Select Case Vessel.SynchronizationType
                    Case "Mail"
                        retVal = ActualUnit.UpdateDelete(False, False, "")
                    Case "FTP"
                        retVal = ActualUnit.UpdateDelete(True, False, "")
                End Select
                ' Only a return value of 1 counts as success; the local list is changed only after
                ' that.
                If retVal = 1 Then
                    RefreshData(SelectedUnitItemStamp, "Delete")
                    procSetUpButtons()
                Else
                    XtraMessageBox.Show("Unit not deleted.", "Units manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                XtraMessageBox.Show("Unit not deleted. " & RelParts.Count.ToString & " parts use that unit.", "Units manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Unit not deleted.", "Units manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens Edit when the user may edit, otherwise View. With no selection both buttons are
    ''' disabled, so nothing opens.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gviewMainView.DoubleClick
        If cbtEdit.Enabled = True Then
            procEditUnit()
        Else
            If cbtView.Enabled = True Then
                procViewUnit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the field, the frame registry entry and the button states in step with grid focus. It
    ''' also runs when RemoteSelectUnit sets FocusedRowHandle.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If (Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue) Then
            SelectedUnitItemStamp = UnitsList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedUnitItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys("gridUnit").ItemKey = SelectedUnitItemStamp
        procSetUpButtons()
    End Sub

    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Select Case e.Button.Properties.VisibleIndex
            ' 0  -  Help
            ' 1  -  Print
            Case 0
                ' "Help viewer" opens the help page in a frmHelp window, subject to ManageFrame.
                ' "Web browser" passes the page to Process.Start, which opens it with the program
                ' the system associates with it.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim frmHelpX As frmHelp = New frmHelp()
                            frmHelpX.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmHelpX.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' On-line help falls back to the local copy when
                                    ' TestInternetConnection reports no connection.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        frmHelpX.HelpFilesLocation = "Local server"
                                    Else
                                        frmHelpX.HelpFilesLocation = "On-line"
                                    End If
                                    ' Only "English" and "Polish" choose a page; any other
                                    ' language leaves HelpFile unset.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmHelpX.HelpFile = "9110_UnitsNewEditDelete.html"
                                        Case "Polish"
                                            frmHelpX.HelpFile = "9110_UnitsNewEditDeletePOL.html"
                                    End Select
                                Case "Local server"
                                    frmHelpX.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmHelpX.HelpFile = "9110_UnitsNewEditDelete.html"
                                        Case "Polish"
                                            frmHelpX.HelpFile = "9110_UnitsNewEditDeletePOL.html"
                                    End Select
                            End Select
                            frmHelpX.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9110_UnitsNewEditDelete.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9110_UnitsNewEditDeletePOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The local directory is joined to the file name with no
                                        ' separator added, so HelpDirectoryLocal must already end
                                        ' with one.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9110_UnitsNewEditDelete.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9110_UnitsNewEditDeletePOL.html")
                                End Select
                        End Select
                End Select
            Case 1
                ' Shows a wait cursor while the printable document is built. AutoFitToPagesWidth =
                ' 1 fits the grid to a single page width in the ribbon preview.
                Dim savedcursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                Me.PrintableComponentLinkUnits.CreateDocument()
                Me.PrintableComponentLinkUnits.PrintingSystem.Document.AutoFitToPagesWidth = 1
                Me.PrintableComponentLinkUnits.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                Cursor.Current = savedcursor
        End Select
    End Sub

    ''' <summary>
    ''' Every button and its matching popup-menu item call the same procedure, so both paths behave
    ''' the same way and procSetUpButtons enables them in pairs.
    ''' </summary>
    Private Sub cbtView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtView.Click
        procViewUnit()
    End Sub

    Private Sub ViewUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewUnit.Click
        procViewUnit()
    End Sub

    Private Sub cbtNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        procNewUnit()
    End Sub

    Private Sub NewUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewUnit.Click
        procNewUnit()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditUnit()
    End Sub

    Private Sub EditUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditUnit.Click
        procEditUnit()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteUnit()
    End Sub

    Private Sub DeleteUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteUnit.Click
        procDeleteUnit()
    End Sub

    Private Sub cbtClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtClose.Click
        ' Goes through FormClosing, so the close is cancelled while any owned dialog or popup is
        ' open.
        Me.Close()
    End Sub

    ''' <summary>
    ''' A click on a UnitTitle cell replaces any open popUnit with a new one at the click position.
    ''' A click on any other column only closes open popups.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        Dim RelForm As System.Windows.Forms.Form
        If e.Column.FieldName = "UnitTitle" Then
            For Each RelForm In Me.OwnedForms
                ' The "POPUP" tag is what tells popups apart from the Edit and View dialogs among
                ' OwnedForms. A failed cast or close is ignored.
                If RelForm.Tag Is "POPUP" Then
                    Try
                        Dim RelOldPopup As popUnit
                        RelOldPopup = RelForm
                        RelOldPopup.Close()
                    Catch ex As Exception

                    End Try
                End If
            Next
            Dim ActualUnit As clsMAUnit
            ActualUnit = New clsMAUnit(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            ' The popup loads the unit by the current SelectedUnitItemStamp rather than by the
            ' clicked row's index.
            ActualUnit.LoadByItemStamp(SelectedUnitItemStamp)
            Dim RelPopup As popUnit
            RelPopup = New popUnit(ActualUnit, Vessel, "View", "UnitsManager", e.X, e.Y)
            ' The tag lets the next cell click find this popup and close it.
            RelPopup.Tag = "POPUP"
            RelPopup.Show(Me)
        Else
            For Each RelForm In Me.OwnedForms
                If RelForm.Tag Is "POPUP" Then
                    Try
                        Dim RelPopup As popUnit
                        RelPopup = RelForm
                        RelPopup.Close()
                    Catch ex As Exception

                    End Try
                End If
            Next
        End If
    End Sub
End Class
