' Shows one vessel's work order groups in a grid and lets the user create, edit, view and delete
' them through a shared dialog. Buttons and a popup menu are switched on by the current selection
' and the user's access rights. The constructor stores the vessel. Load scales fonts, loads the
' list and sets up the buttons. Every focus change in the grid keeps
' SelectedWorkOrderGroupItemStamp and the frame registry entry keyed "WOGMAN" plus the vessel
' stamp in step. Dialogs are shown as owned forms and report back through RefreshData, which
' patches the list, rebinds the grid and refocuses a row.
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing

Public Class frmWorkOrderGroupsManager
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the start of construction until Load has finished its first data load and button
    ''' setup.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' ItemStamp of the focused group, or empty when no row is focused. It decides which actions
    ''' procSetUpButtons enables and is copied into the frame registry under the grid key gridWOG.
    ''' </summary>
    Public SelectedWorkOrderGroupItemStamp As String = ""
    ''' <summary>
    ''' Supplies the connection string for every load, the name shown in the caption and the stamp
    ''' that suffixes the WOGMAN and WOGDLG frame keys.
    ''' </summary>
    Private Vessel As clsVessel
    ''' <summary>
    ''' Grid data source, indexed by the grid's data-source row index, so list entries and grid rows
    ''' must stay aligned; RefreshData rebinds after every change for that reason.
    ''' </summary>
    Private WorkOrderGroupList As clsWOWorkOrderGroupList
    Private tempWaitFormManager As New SplashScreenManager
    ''' <summary>
    ''' Form initialization
    ''' </summary>
    Public Sub New(ByVal relVessel As clsVessel)

        ' This call is required by the designer.
        Me.flagLoadingData = True
        InitializeComponent()
        ' Restores the saved window size; Load calls it again after the fonts have been rescaled.
        GetFormSize(Me, False)
        Me.flagCanClose = True
        Vessel = relVessel
        Me.Text = Vessel.VesselName + " - work order groups manager"
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Refresh the main form when this form is deactivated
    ''' </summary>
    Private Sub frmWorkOrderGroupsManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Close the form
    ''' </summary>
    Private Sub frmWorkOrderGroupsManager_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ''Save Form Size
        SaveFormSize(Me, Nothing)
        ' Releases this manager's registry entry in View mode. For a vessel stamp V1 the key is
        ' WOGMANV1, the same key that focus changes write into.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "WOGMAN" + Vessel.ItemStamp, 1, "View")
    End Sub

    ''' <summary>
    ''' Prevent closing while owned forms are open
    ''' </summary>
    Private Sub frmWorkOrderGroupsManager_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Dialogs opened here use Show(Me), so they count as owned forms. Closing is cancelled
        ' without a message while any of them is open, so a dialog never outlives the manager it
        ' reports back to.
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Form load procedure
    ''' </summary>
    Private Sub frmWorkOrderGroupsManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Screen resolution adjust
        Dim graphicsObj As System.Drawing.Graphics
        ' Fonts are scaled down when the display is not at 96 DPI, so the layout keeps its
        ' designed size. At 120 DPI a 9-point form font becomes 9 × 96 / 120 = 7.2 points.
        graphicsObj = Me.CreateGraphics()
        If graphicsObj.DpiX <> 96 Then
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, (Me.Font.Size * 96 / graphicsObj.DpiX))
            popmnuWorkOrderGroup.Font = New System.Drawing.Font(popmnuWorkOrderGroup.Font.FontFamily, popmnuWorkOrderGroup.Font.Size * 96 / graphicsObj.DpiX)
            ' These controls divide 100 rather than 96 by the DPI, so at 120 DPI a 9-point font
            ' becomes 9 × 100 / 120 = 7.5 points, slightly larger than the form font.
            Me.gboxX.AppearanceCaption.Font = New Font(Me.gboxX.AppearanceCaption.Font.FontFamily, Me.gboxX.AppearanceCaption.Font.Size * 100 / graphicsObj.DpiX)
            Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / graphicsObj.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / graphicsObj.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / graphicsObj.DpiX)
            Me.cbtView.Font = New Font(Me.cbtView.Font.FontFamily, Me.cbtView.Font.Size * 100 / graphicsObj.DpiX)
            Me.cbtClose.Font = New Font(Me.cbtClose.Font.FontFamily, Me.cbtClose.Font.Size * 100 / graphicsObj.DpiX)
            Me.gridWorkOrderGroups.Font = New System.Drawing.Font(gridWorkOrderGroups.Font.FontFamily, gridWorkOrderGroups.Font.Size * 100 / graphicsObj.DpiX)
            Me.colGroupTitle.AppearanceHeader.Font = New System.Drawing.Font(colGroupTitle.AppearanceHeader.Font.FontFamily, colGroupTitle.AppearanceHeader.Font.Size * 100 / graphicsObj.DpiX)
            Me.colGroupTitle.AppearanceCell.Font = New System.Drawing.Font(colGroupTitle.AppearanceCell.Font.FontFamily, colGroupTitle.AppearanceCell.Font.Size * 100 / graphicsObj.DpiX)
            Me.colRemarks.AppearanceHeader.Font = New System.Drawing.Font(colRemarks.AppearanceHeader.Font.FontFamily, colRemarks.AppearanceHeader.Font.Size * 100 / graphicsObj.DpiX)
            Me.colRemarks.AppearanceCell.Font = New System.Drawing.Font(colRemarks.AppearanceCell.Font.FontFamily, colRemarks.AppearanceCell.Font.Size * 100 / graphicsObj.DpiX)
        End If
        ' The graphics object is only needed to read DpiX, so it is released straight away, before
        ' the saved size is reapplied to the rescaled form.
        graphicsObj.Dispose()
        GetFormSize(Me, False)

        ' The wait form covers the data load only; it is closed before button setup, which depends
        ' on the selection that the load established.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        ' Open Data
        procGetData()
        SplashScreenManager.CloseForm()
        procSetUpButtons()

        ' Cleared only once data and button states are both in place.
        Me.flagLoadingData = False
    End Sub

    '''<summary>
    ''' Makes first load of data
    '''</summary>
    Private Sub procGetData()
        ' A fresh list object is built from the vessel's connection string and then bound to the
        ' grid by procRefreshDataLocations.
        WorkOrderGroupList = New clsWOWorkOrderGroupList(Vessel.DatabaseConnectionString)
        procRefreshDataLocations(False)
    End Sub

    '''<summary>
    ''' Refresh work order groups
    '''</summary>
    Private Sub procRefreshDataLocations(ByVal RemainSelection As Boolean)
        'Selected work order group
        Me.gridWorkOrderGroups.DataSource = WorkOrderGroupList
        ' After rebinding, the focused row's stamp is copied into the field and the registry, so
        ' both match what the grid shows.
        Me.gridWorkOrderGroups.MainView.RefreshData()
        ' Integer.MinValue is the grid's invalid row handle, meaning nothing is focused (for
        ' example, an empty list); the previous selection is then left unchanged.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            ' Any error while reading the row or writing the registry entry is swallowed, keeping
            ' whatever was assigned before it.
            Try
                Me.SelectedWorkOrderGroupItemStamp = WorkOrderGroupList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("WOGMAN" + Vessel.ItemStamp).ItemSelectedKeys("gridWOG").ItemKey = SelectedWorkOrderGroupItemStamp
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Called from the dialogue form with the itemstamp of the newly created item
    ''' </summary>
    ''' <param name="SelectedWorkOrderGroup"></param>
    ''' <remarks></remarks>
    Public Sub RefreshData(ByVal SelectedWorkOrderGroup As String, ByVal RefreshMode As String)
        ' RefreshMode picks how the in-memory list is updated. Any other value leaves the list
        ' untouched, and the grid is only rebound and refocused.
        Select Case RefreshMode
            ' The whole list is rebuilt so that the newly saved group appears; the grid then
            ' focuses it by the stamp passed in.
            Case "New"
                'Data Refresh
                WorkOrderGroupList = New clsWOWorkOrderGroupList(Vessel.DatabaseConnectionString)
            Case "Edit"
                'Data Refresh
                For i As Integer = 0 To WorkOrderGroupList.Count - 1
                    ' Only the matching entry is reloaded in place, keeping row order and the
                    ' other entries as they are; if no stamp matches, nothing is reloaded.
                    If WorkOrderGroupList(i).ItemStamp = SelectedWorkOrderGroup Then
                        WorkOrderGroupList(i).LoadByItemStamp(WorkOrderGroupList(i).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                'Data Refresh
                For i As Integer = 0 To WorkOrderGroupList.Count - 1
                    ' The database delete has already happened in procDeleteWorkOrderGroup, so
                    ' only the local entry is removed here.
                    If WorkOrderGroupList(i).ItemStamp = SelectedWorkOrderGroup Then
                        WorkOrderGroupList.RemoveAt(i)
                        SelectedWorkOrderGroup = ""
                        ' Exit For is required: the loop bound was fixed before RemoveAt, so
                        ' continuing would index past the end of the shortened list.
                        Exit For
                    End If
                Next
        End Select

        ' The list is rebound because New may have replaced the object, and the grid must point at
        ' the current instance.
        gridWorkOrderGroups.DataSource = WorkOrderGroupList
        Me.gridWorkOrderGroups.MainView.RefreshData()
        ' After a delete the stored selection is read from the row that the grid now focuses,
        ' whether or not the grid moved off the removed row.
        If RefreshMode <> "Delete" Then
            Me.SelectedWorkOrderGroupItemStamp = SelectedWorkOrderGroup
        ElseIf Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedWorkOrderGroupItemStamp = WorkOrderGroupList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedWorkOrderGroupItemStamp = ""
        End If
        ' The registry and grid focus are both set from the same stamp, then buttons are
        ' recomputed for the new selection.
        frmZALVINIA.ZALVINIA.Frames("WOGMAN" + Vessel.ItemStamp).ItemSelectedKeys("gridWOG").ItemKey = SelectedWorkOrderGroupItemStamp
        RemoteSelectWorkOrderGroup(SelectedWorkOrderGroupItemStamp)
        'Setup buttons
        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Procedure that remotely selects the required work order group when called from another form
    ''' </summary>
    ''' <param name="SelectedWorkOrderGroup">ItemStamp of selected work order group</param>
    Public Sub RemoteSelectWorkOrderGroup(ByVal SelectedWorkOrderGroup As String)
        ' Starts at 0, so if the lookup below throws, the first row receives focus.
        Dim FoundRowIndex As Integer = 0
        Dim ItemStampColumn As GridColumn

        ItemStampColumn = Me.gviewMainView.Columns("ItemStamp")
        Try
            ' The field is assigned before the search, so it holds the requested stamp even when
            ' no row carries it.
            SelectedWorkOrderGroupItemStamp = SelectedWorkOrderGroup
            ' LocateByDisplayText scans from row handle 0 for a row whose ItemStamp text equals
            ' the stamp. It returns Integer.MinValue when none matches, in which case focus is
            ' left where it is.
            FoundRowIndex = Me.gviewMainView.LocateByDisplayText(0, ItemStampColumn, SelectedWorkOrderGroupItemStamp)
        Catch ex As Exception
        End Try
        If FoundRowIndex <> Integer.MinValue Then Me.gviewMainView.FocusedRowHandle = FoundRowIndex

    End Sub

    ''' <summary>
    ''' Set up buttons accessibility
    ''' </summary>
    Private Sub procSetUpButtons()
        'Local
        If Me.SelectedWorkOrderGroupItemStamp = "" Then
            ' With no selection only New can act; Edit, Delete and View are switched off before
            ' any access check.
            Me.cbtNew.Enabled = True
            Me.cbtEdit.Enabled = False
            Me.cbtDelete.Enabled = False
            Me.cbtView.Enabled = False
            Me.popmnuWorkOrderGroup.Items("NewWorkOrderGroup").Enabled = True
            Me.popmnuWorkOrderGroup.Items("EditWorkOrderGroup").Enabled = False
            Me.popmnuWorkOrderGroup.Items("DeleteWorkOrderGroup").Enabled = False
            Me.popmnuWorkOrderGroup.Items("ViewWorkOrderGroup").Enabled = False
            ''
            If Me.cbtNew.Enabled = True Then Me.cbtNew.Enabled = GetAccessGranted("WorkOrderGroupsManager", "NewWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.cbtEdit.Enabled = True Then Me.cbtEdit.Enabled = GetAccessGranted("WorkOrderGroupsManager", "EditWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.cbtDelete.Enabled = True Then Me.cbtDelete.Enabled = GetAccessGranted("WorkOrderGroupsManager", "DeleteWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            ''
            If Me.popmnuWorkOrderGroup.Items("NewWorkOrderGroup").Enabled = True Then Me.popmnuWorkOrderGroup.Items("NewWorkOrderGroup").Enabled = GetAccessGranted("WorkOrderGroupsManager", "NewWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.popmnuWorkOrderGroup.Items("EditWorkOrderGroup").Enabled = True Then Me.popmnuWorkOrderGroup.Items("EditWorkOrderGroup").Enabled = GetAccessGranted("WorkOrderGroupsManager", "EditWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.popmnuWorkOrderGroup.Items("DeleteWorkOrderGroup").Enabled = True Then Me.popmnuWorkOrderGroup.Items("DeleteWorkOrderGroup").Enabled = GetAccessGranted("WorkOrderGroupsManager", "DeleteWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            ''
        Else
            ' With a selection every action starts enabled. New, Edit and Delete are then narrowed
            ' by the user's access level, while View is never restricted, so a user without edit
            ' rights can still open a group read-only.
            Me.cbtNew.Enabled = True
            Me.cbtEdit.Enabled = True
            Me.cbtDelete.Enabled = True
            Me.cbtView.Enabled = True
            ''
            Me.popmnuWorkOrderGroup.Items("NewWorkOrderGroup").Enabled = True
            Me.popmnuWorkOrderGroup.Items("EditWorkOrderGroup").Enabled = True
            Me.popmnuWorkOrderGroup.Items("DeleteWorkOrderGroup").Enabled = True
            Me.popmnuWorkOrderGroup.Items("ViewWorkOrderGroup").Enabled = True
            ''
            If Me.cbtNew.Enabled = True Then Me.cbtNew.Enabled = GetAccessGranted("WorkOrderGroupsManager", "NewWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.cbtEdit.Enabled = True Then Me.cbtEdit.Enabled = GetAccessGranted("WorkOrderGroupsManager", "EditWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.cbtDelete.Enabled = True Then Me.cbtDelete.Enabled = GetAccessGranted("WorkOrderGroupsManager", "DeleteWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.popmnuWorkOrderGroup.Items("NewWorkOrderGroup").Enabled = True Then Me.popmnuWorkOrderGroup.Items("NewWorkOrderGroup").Enabled = GetAccessGranted("WorkOrderGroupsManager", "NewWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.popmnuWorkOrderGroup.Items("EditWorkOrderGroup").Enabled = True Then Me.popmnuWorkOrderGroup.Items("EditWorkOrderGroup").Enabled = GetAccessGranted("WorkOrderGroupsManager", "EditWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.popmnuWorkOrderGroup.Items("DeleteWorkOrderGroup").Enabled = True Then Me.popmnuWorkOrderGroup.Items("DeleteWorkOrderGroup").Enabled = GetAccessGranted("WorkOrderGroupsManager", "DeleteWorkOrderGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

    '''<summary>
    ''' Open view work order group dialog
    '''</summary>
    Private Sub procViewWorkOrderGroup()
        ' The stamp is recomputed from the focused row at click time rather than taken from the
        ' field.
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedWorkOrderGroupItemStamp = WorkOrderGroupList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedWorkOrderGroupItemStamp = ""
        End If
        ' ManageFrame returning False means the dialog frame for this vessel could not be opened.
        ' New, Edit and View all request the same WOGDLG key, differing only in the mode argument.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WOGDLG" + Vessel.ItemStamp, 2, "View") Then
            Dim relWorkOrderGroup As New clsWOWorkOrderGroup(Vessel.DatabaseConnectionString)
            ' The group is loaded as a new object from the database, not taken from the grid list,
            ' so the dialog works on its own instance.
            relWorkOrderGroup.LoadByItemStamp(SelectedWorkOrderGroupItemStamp)
            Dim frmCR As New dlgWorkOrderGroupNewEdit(relWorkOrderGroup, Vessel, "View", "WorkOrderGroupsManager")
            ' Show(Me) makes the dialog owned by this form, which is what FormClosing checks
            ' before allowing a close.
            frmCR.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    '''<summary>
    ''' Opens work order group New/Edit Dialogue 
    '''</summary>
    Private Sub procNewWorkOrderGroup()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WOGDLG" + Vessel.ItemStamp, 2, "New") Then
            ' New starts from an unloaded group object; the dialog later hands the saved stamp
            ' back through RefreshData in New mode.
            Dim relWorkOrderGroup As New clsWOWorkOrderGroup(Vessel.DatabaseConnectionString)
            Dim frmCR As New dlgWorkOrderGroupNewEdit(relWorkOrderGroup, Vessel, "New", "WorkOrderGroupsManager")
            frmCR.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    '''<summary>
    ''' Opens work order group New/Edit Dialogue 
    '''</summary>
    Private Sub procEditWorkOrderGroup()
        ' Same selection read as in procViewWorkOrderGroup, so Edit acts on the row focused when
        ' it is invoked.
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedWorkOrderGroupItemStamp = WorkOrderGroupList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedWorkOrderGroupItemStamp = ""
        End If
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WOGDLG" + Vessel.ItemStamp, 2, "Edit") Then
            Dim relWorkOrderGroup As New clsWOWorkOrderGroup(Vessel.DatabaseConnectionString)
            relWorkOrderGroup.LoadByItemStamp(SelectedWorkOrderGroupItemStamp)
            Dim frmCR As New dlgWorkOrderGroupNewEdit(relWorkOrderGroup, Vessel, "Edit", "WorkOrderGroupsManager")
            frmCR.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    '''<summary>
    ''' Delete selected work order group
    '''</summary>
    Private Sub procDeleteWorkOrderGroup()
        ' Confirmation comes first; the focused row's stamp is read only after the user answers
        ' Yes.
        If XtraMessageBox.Show("Delete selected work order group?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                SelectedWorkOrderGroupItemStamp = WorkOrderGroupList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                SelectedWorkOrderGroupItemStamp = ""
            End If
            Dim relWorkOrderGroup As New clsWOWorkOrderGroup(Vessel.DatabaseConnectionString)
            ' A separate object is loaded for the delete, so the grid list is not touched until
            ' the delete succeeds.
            relWorkOrderGroup.LoadByItemStamp(SelectedWorkOrderGroupItemStamp)
            ' A return value of 1 is taken as success; only then does RefreshData in Delete mode
            ' drop the row, refocus and reset buttons. Any other result leaves the list as it was.
            If relWorkOrderGroup.UpdateDelete(False, "") = 1 Then
                RefreshData(SelectedWorkOrderGroupItemStamp, "Delete")
                procSetUpButtons()
            Else
                XtraMessageBox.Show("Work order group not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Work order group not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub



    ''' <summary>
    ''' A double-click opens Edit when that action is allowed, otherwise View. With no selection
    ''' both are disabled and a double-click does nothing.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick

        'load data
        If Me.cbtEdit.Enabled = True Then
            procEditWorkOrderGroup()
        ElseIf Me.cbtView.Enabled = True Then
            procViewWorkOrderGroup()
        End If

    End Sub

    ''' <summary>
    ''' When selected work order group changes in the main grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        ' Runs on every focus change, keeping the field, the registry entry and the button states
        ' consistent with the grid.
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedWorkOrderGroupItemStamp = WorkOrderGroupList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedWorkOrderGroupItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("WOGMAN" + Vessel.ItemStamp).ItemSelectedKeys("gridWOG").ItemKey = SelectedWorkOrderGroupItemStamp
        procSetUpButtons()
    End Sub

    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        ''
        Select Case e.Button.Properties.VisibleIndex
            Case 0
                ' Chooses between the built-in help form and handing the page to the system; any
                ' other setting does nothing.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim frmCR As New frmHelp
                            frmCR.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                            frmCR.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' Only the built-in viewer falls back: if the connectivity
                                    ' test fails, it is pointed at the local server copy under the
                                    ' same file name.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                        frmCR.HelpFilesLocation = "On-line"
                                    Else
                                        frmCR.HelpFilesLocation = "Local server"
                                    End If
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        ' The language selects the file, with Polish adding a POL
                                        ' suffix; any other language leaves HelpFile unset.
                                        Case "English"
                                            frmCR.HelpFile = "9150_WorkOrderGroupsNewEditDelete.html"
                                        Case "Polish"
                                            frmCR.HelpFile = "9150_WorkOrderGroupsNewEditDeletePOL.html"
                                    End Select
                                Case "Local server"
                                    frmCR.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmCR.HelpFile = "9150_WorkOrderGroupsNewEditDelete.html"
                                        Case "Polish"
                                            frmCR.HelpFile = "9150_WorkOrderGroupsNewEditDeletePOL.html"
                                    End Select
                            End Select
                            frmCR.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Web browser"
                        ' Process.Start passes the address or path to the shell, which opens it
                        ' with the default handler; this branch has no connectivity fallback.
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/9150_WorkOrderGroupsNewEditDelete.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/9150_WorkOrderGroupsNewEditDeletePOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "9150_WorkOrderGroupsNewEditDelete.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "9150_WorkOrderGroupsNewEditDeletePOL.html")
                                End Select
                        End Select

                End Select
            Case 1
                ' The current cursor is saved so it can be restored once document generation and
                ' preview have returned.
                Dim tempCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                PrintableComponentLinkWorkOrderGroup.CreateDocument()
                ' A value of 1 scales the printout so that all grid columns fit the width of a
                ' single page.
                PrintableComponentLinkWorkOrderGroup.PrintingSystem.Document.AutoFitToPagesWidth = 1
                ' The preview uses the application's default look and feel so it matches the other
                ' windows.
                PrintableComponentLinkWorkOrderGroup.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                System.Windows.Forms.Cursor.Current = tempCursor
        End Select
    End Sub

    ''' <summary>
    ''' Call procedure
    ''' </summary>
    Private Sub cbtView_Click(sender As Object, e As EventArgs) Handles cbtView.Click
        ' The button and its popup menu item call the same procedure, so both follow the enabled
        ' states set in procSetUpButtons.
        procViewWorkOrderGroup()
    End Sub

    ''' <summary>
    ''' Call procedure
    ''' </summary>
    Private Sub ViewWorkOrderGroup_Click(sender As Object, e As EventArgs) Handles ViewWorkOrderGroup.Click
        procViewWorkOrderGroup()
    End Sub

    ''' <summary>
    ''' Call procedure
    ''' </summary>
    Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click
        ' New has no selection requirement, so it is enabled whenever the access check allows it.
        procNewWorkOrderGroup()

    End Sub

    ''' <summary>
    ''' Call procedure
    ''' </summary>
    Private Sub NewWorkOrderGroup_Click(sender As Object, e As EventArgs) Handles NewWorkOrderGroup.Click
        procNewWorkOrderGroup()

    End Sub

    ''' <summary>
    ''' Call procedure
    ''' </summary>
    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
        procEditWorkOrderGroup()

    End Sub

    ''' <summary>
    ''' Call procedure
    ''' </summary>
    Private Sub EditWorkOrderGroup_Click(sender As Object, e As EventArgs) Handles EditWorkOrderGroup.Click
        procEditWorkOrderGroup()

    End Sub


    ''' <summary>
    ''' Call procedure
    ''' </summary>
    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click
        ' Delete asks for confirmation inside the procedure, so both the button and the menu item
        ' get the same prompt.
        procDeleteWorkOrderGroup()

    End Sub

    ''' <summary>
    ''' Call procedure
    ''' </summary>
    Private Sub DeleteWorkOrderGroup_Click(sender As Object, e As EventArgs) Handles DeleteWorkOrderGroup.Click
        procDeleteWorkOrderGroup()
    End Sub


    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click
        ' Close goes through FormClosing, so it is refused while any dialog opened from this form
        ' is still open.
        Me.Close()
    End Sub
End Class
