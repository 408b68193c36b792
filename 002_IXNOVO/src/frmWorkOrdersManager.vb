' Shows the work orders of one vessel in a grid, filtered by status, department, priority, person
' in charge, years and groups, and opens view, edit and delete actions on the focused order. The
' constructor fills the filter combos first, then restores the user's saved filter from the
' registry, then loads the list, because restoring checks combo items by their text.
' GetDataWorkOrders rebuilds WorkOrderList from the filters and binds it to the grid, while the
' unbound image and text columns read back from that same list by source row index.
' SelectedWorkOrderItemStamp is shared state: each focus change, refresh and action writes it and
' mirrors it into the "WOMAN" frame's gridWorkOrders key, and procSetUpButtons turns it and the
' user's access level into button and menu states.
Imports DevExpress.XtraGrid.Views.Base
Imports Microsoft.Win32
Imports System.Data.SqlClient

''' <summary>
''' Lists the work orders of one vessel. The form is registered with frmZALVINIA under "WOMAN" plus
''' the vessel stamp, and keeps the stamp of the focused order in that frame's gridWorkOrders key.
''' </summary>
Public Class frmWorkOrdersManager

#Region "Attributes"


    ''' <summary>
    ''' The vessel passed to the constructor; it supplies the connection strings, the DBSystem that
    ''' hides columns, the display language and the ItemStamp in every "WOMAN" and "WODLG" frame
    ''' key.
    ''' </summary>
    Private Vessel As clsVessel

    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the start of the constructor until the end of Load.
    ''' </summary>
    Public flagLoadingData As Boolean
    Public flagOpenFrom As String = "Voyager"
    ''' <summary>
    ''' Stamp of the focused work order, or an empty string when no row is focused; procSetUpButtons
    ''' disables View and Edit and hides Delete while it is empty.
    ''' </summary>
    Public SelectedWorkOrderItemStamp As String = ""

    ''' <summary>
    ''' Current result list bound to gridWorkOrders; grid code reaches items by data source row
    ''' index, so it must be the grid's DataSource whenever those indexes are used.
    ''' </summary>
    Private WorkOrderList As clsWOWorkOrderHeaderList
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

#End Region

#Region "Form"

    ''' <summary>
    ''' Builds the form for one vessel and leaves it loaded with the user's saved filter.
    ''' </summary>
    Public Sub New(ByVal relVessel As clsVessel)

        ' Stays True until frmWorkOrdersManager_Load finishes.
        flagLoadingData = True

        InitializeComponent()

        'CAPTION
        '******************************
        GetFormSize(Me, False)
        '******************************

        flagCanClose = True

        ' Add any initialization after the InitializeComponent() call.
        Vessel = relVessel
        ' The caption is the vessel name followed by " - work orders manager".
        Me.Text = Vessel.VesselName & " - work orders manager"
        ' The combos are filled before procRegistryLoad, which sets their text and checks year and
        ' group items by their text, so those items must already exist.
        procRefreshCmbIncharged()
        procRefreshCmbYears()
        procRefreshCmbGroups()
        ' Going through -1 before 0 makes SelectedIndexChanged fire even if the index was already
        ' 0, so the years handler clears the combo text and procSetUpButtons runs.
        rbtgroupYears.SelectedIndex = -1
        rbtgroupYears.SelectedIndex = 0
        ' The same -1 then 0 step runs the groups handler once in the constructor.
        rbtgroupGroups.SelectedIndex = -1
        rbtgroupGroups.SelectedIndex = 0

        ' Restores check boxes, combo texts and year and group choices; this may move the option
        ' groups to index 1 and check saved items.
        procRegistryLoad()

        ' The first load passes False, so the focused row of the new list becomes the selected
        ' stamp and the frame key.
        GetDataWorkOrders(False)
        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Refreshes the main frmZALVINIA form whenever this form loses activation.
    ''' </summary>
    Private Sub frmWorkOrdersManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Runs after closing is allowed; saves the filter only when "save as default" is checked,
    ''' stores the size, and releases the "WOMAN" frame slot in frmZALVINIA.ZALVINIA.
    ''' </summary>
    Private Sub frmWorkOrdersManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If chkSaveAsDefault.Checked = True Then
            procRegistrySave()
        End If

        SaveFormSize(Me, Nothing)

        ' Uses the same "WOMAN" plus vessel stamp key that the other methods use to store the
        ' selected order.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "WOMAN" & Vessel.ItemStamp, 1, "View")
    End Sub

    ''' <summary>
    ''' Blocks closing while any owned form is open; view and edit dialogs and the number popup are
    ''' all shown with Show(Me), so each of them keeps this form open.
    ''' </summary>
    Private Sub frmWorkOrdersManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Scales fonts for screens that are not 96 DPI, hides one column by database system, then
    ''' re-applies the saved size.
    ''' </summary>
    Private Sub frmWorkOrdersManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FormGraphics As Graphics = CreateGraphics()
        ' At 96 DPI nothing is rescaled.
        If FormGraphics.DpiX <> 96 Then

            ' Most fonts are scaled by 100 / DpiX; at 120 DPI a 9 pt font becomes 9 * 100 / 120 =
            ' 7.5 pt.
            Font = New Font(Font.FontFamily, Font.Size * 100 / FormGraphics.DpiX)
            ' The popup menu uses 96 / DpiX instead; at 120 DPI a 9 pt menu font becomes 9 * 96 /
            ' 120 = 7.2 pt.
            popmnuWorkOrders.Font = New Font(popmnuWorkOrders.Font.FontFamily, popmnuWorkOrders.Font.Size * 96 / FormGraphics.DpiX)

            gboxButtons.AppearanceCaption.Font = New Font(gboxButtons.AppearanceCaption.Font.FontFamily, gboxButtons.AppearanceCaption.Font.Size * 100 / FormGraphics.DpiX)
            gboxFilter.AppearanceCaption.Font = New Font(gboxFilter.AppearanceCaption.Font.FontFamily, gboxFilter.AppearanceCaption.Font.Size * 100 / FormGraphics.DpiX)
            gboxX.AppearanceCaption.Font = New Font(gboxX.AppearanceCaption.Font.FontFamily, gboxX.AppearanceCaption.Font.Size * 100 / FormGraphics.DpiX)

            cbtView.Font = New Font(cbtView.Font.FontFamily, cbtView.Font.Size * 100 / FormGraphics.DpiX)
            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / FormGraphics.DpiX)
            cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / FormGraphics.DpiX)
            cbtSearchAllCriteria.Font = New Font(cbtSearchAllCriteria.Font.FontFamily, cbtSearchAllCriteria.Font.Size * 100 / FormGraphics.DpiX)

            cmbCompanyDepartment.Font = New Font(cmbCompanyDepartment.Font.FontFamily, cmbCompanyDepartment.Font.Size * 100 / FormGraphics.DpiX)
            cmbGeneralDepartment.Font = New Font(cmbGeneralDepartment.Font.FontFamily, cmbGeneralDepartment.Font.Size * 100 / FormGraphics.DpiX)
            cmbPriority.Font = New Font(cmbPriority.Font.FontFamily, cmbPriority.Font.Size * 100 / FormGraphics.DpiX)
            cmbIncharged.Font = New Font(cmbIncharged.Font.FontFamily, cmbIncharged.Font.Size * 100 / FormGraphics.DpiX)
            cmbchkSelectedYears.Font = New Font(cmbchkSelectedYears.Font.FontFamily, cmbchkSelectedYears.Font.Size * 100 / FormGraphics.DpiX)
            cmbchkSelectedGroups.Font = New Font(cmbchkSelectedGroups.Font.FontFamily, cmbchkSelectedGroups.Font.Size * 100 / FormGraphics.DpiX)

            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / FormGraphics.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / FormGraphics.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / FormGraphics.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / FormGraphics.DpiX)

            ' Grid columns carry their own header and cell appearance fonts, so each one is
            ' rescaled by the same factor as the grid.
            gridWorkOrders.Font = New Font(gridWorkOrders.Font.FontFamily, gridWorkOrders.Font.Size * 100 / FormGraphics.DpiX)
            colPercentCompleted.AppearanceHeader.Font = New Font(colPercentCompleted.AppearanceHeader.Font.FontFamily, colPercentCompleted.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            colPercentCompleted.AppearanceCell.Font = New Font(colPercentCompleted.AppearanceCell.Font.FontFamily, colPercentCompleted.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)
            colWorkOrderNumber.AppearanceHeader.Font = New Font(colWorkOrderNumber.AppearanceHeader.Font.FontFamily, colWorkOrderNumber.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            colWorkOrderNumber.AppearanceCell.Font = New Font(colWorkOrderNumber.AppearanceCell.Font.FontFamily, colWorkOrderNumber.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)
            colContractorType.AppearanceHeader.Font = New Font(colContractorType.AppearanceHeader.Font.FontFamily, colContractorType.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            colContractorType.AppearanceCell.Font = New Font(colContractorType.AppearanceCell.Font.FontFamily, colContractorType.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)
            colWorkOrderTitle.AppearanceHeader.Font = New Font(colWorkOrderTitle.AppearanceHeader.Font.FontFamily, colWorkOrderTitle.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            colWorkOrderTitle.AppearanceCell.Font = New Font(colWorkOrderTitle.AppearanceCell.Font.FontFamily, colWorkOrderTitle.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)
            colDateDueBeginRescheduled.AppearanceHeader.Font = New Font(colDateDueBeginRescheduled.AppearanceHeader.Font.FontFamily, colDateDueBeginRescheduled.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            colDateDueBeginRescheduled.AppearanceCell.Font = New Font(colDateDueBeginRescheduled.AppearanceCell.Font.FontFamily, colDateDueBeginRescheduled.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)
            colDateDueEndRescheduled.AppearanceHeader.Font = New Font(colDateDueEndRescheduled.AppearanceHeader.Font.FontFamily, colDateDueEndRescheduled.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            colDateDueEndRescheduled.AppearanceCell.Font = New Font(colDateDueEndRescheduled.AppearanceCell.Font.FontFamily, colDateDueEndRescheduled.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)
            mycolRescheduling.AppearanceHeader.Font = New Font(mycolRescheduling.AppearanceHeader.Font.FontFamily, mycolRescheduling.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            mycolRescheduling.AppearanceCell.Font = New Font(mycolRescheduling.AppearanceCell.Font.FontFamily, mycolRescheduling.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)
            colIncharged.AppearanceHeader.Font = New Font(colIncharged.AppearanceHeader.Font.FontFamily, colIncharged.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            colIncharged.AppearanceCell.Font = New Font(colIncharged.AppearanceCell.Font.FontFamily, colIncharged.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)
            mycolTechnicalManager.AppearanceHeader.Font = New Font(mycolTechnicalManager.AppearanceHeader.Font.FontFamily, mycolTechnicalManager.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            mycolTechnicalManager.AppearanceCell.Font = New Font(mycolTechnicalManager.AppearanceCell.Font.FontFamily, mycolTechnicalManager.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)
            colComponentNumber.AppearanceHeader.Font = New Font(colComponentNumber.AppearanceHeader.Font.FontFamily, colComponentNumber.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            colComponentNumber.AppearanceCell.Font = New Font(colComponentNumber.AppearanceCell.Font.FontFamily, colComponentNumber.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)
            colGeneralDepartment.AppearanceHeader.Font = New Font(colGeneralDepartment.AppearanceHeader.Font.FontFamily, colGeneralDepartment.AppearanceHeader.Font.Size * 100 / FormGraphics.DpiX)
            colGeneralDepartment.AppearanceCell.Font = New Font(colGeneralDepartment.AppearanceCell.Font.FontFamily, colGeneralDepartment.AppearanceCell.Font.Size * 100 / FormGraphics.DpiX)

        End If
        ' Disposes the Graphics object from CreateGraphics once the DPI has been read.
        FormGraphics.Dispose()

        ' "Ship" databases hide the technical manager column and "Office" databases hide the
        ' in-charge column; any other value keeps both.
        Select Case Vessel.DBSystem
            Case "Ship"
                mycolTechnicalManager.Visible = False
            Case "Office"
                colIncharged.Visible = False
        End Select

        ' Called again after the font changes so the stored size is applied to the rescaled
        ' layout.
        GetFormSize(Me, False)

        'DATA
        '******************************
        procGetData()
        '******************************

        flagLoadingData = False
        ' Runs once more with loading finished, so buttons match the selection that the
        ' constructor left.
        procSetUpButtons()
    End Sub

    Private Sub procGetData()

    End Sub

    ''' <summary>
    ''' Re-reads the list from the current filter controls and rebinds the grid; with
    ''' RemainSelection False the focused row of the new list becomes the selected stamp.
    ''' </summary>
    Public Sub GetDataWorkOrders(ByVal RemainSelection As Boolean)
        Dim flagProject As Boolean = False
        Dim flagSent As Boolean = False
        Dim flagFiled As Boolean = False
        Dim flagCanceled As Boolean = False
        Dim msgCompanyDepartment As String = ""
        Dim msgGeneralDepartment As String = ""
        Dim msgPriority As String = ""
        Dim msgIncharged As String = ""
        Dim collYears As New ArrayList
        Dim collGroups As New ArrayList
        Dim item As Integer

        'SHOW
        '*********************
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        '*********************

        If chkProject.Checked = True Then flagProject = True Else flagProject = False
        ' Each status box becomes a Boolean flag for the list constructor.
        If chkSent.Checked = True Then flagSent = True Else flagSent = False
        If chkFiled.Checked = True Then flagFiled = True Else flagFiled = False
        If chkCanceled.Checked = True Then flagCanceled = True Else flagCanceled = False

        ' The sentinel text "All departments" is passed as an empty string; any other text is
        ' passed as typed or picked.
        If cmbCompanyDepartment.Text = "All departments" Then
            msgCompanyDepartment = ""
        Else
            msgCompanyDepartment = cmbCompanyDepartment.Text
        End If

        If cmbGeneralDepartment.Text = "All departments" Then
            msgGeneralDepartment = ""
        Else
            msgGeneralDepartment = cmbGeneralDepartment.Text
        End If

        ' "All priority" and "All incharged" are sentinels in the same way.
        If cmbPriority.Text = "All priority" Then
            msgPriority = ""
        Else
            msgPriority = cmbPriority.Text
        End If

        If cmbIncharged.Text = "All incharged" Then
            msgIncharged = ""
        Else
            msgIncharged = cmbIncharged.Text
        End If

        ' Index 0 of the option group means all years and sends an empty list; index 1 sends the
        ' text of each checked item, and if none are checked the list is also empty.
        If rbtgroupYears.SelectedIndex = 0 Then
            collYears.Clear()
        Else
            collYears.Clear()
            For item = 0 To cmbchkSelectedYears.Properties.Items.Count - 1
                If cmbchkSelectedYears.Properties.Items(item).CheckState = CheckState.Checked Then
                    collYears.Add(cmbchkSelectedYears.Properties.Items(item).ToString)
                End If
            Next
        End If

        ' Groups follow the same rule: index 0 sends an empty list, index 1 sends only the checked
        ' group titles.
        If rbtgroupGroups.SelectedIndex = 0 Then
            collGroups.Clear()
        Else
            collGroups.Clear()
            For item = 0 To cmbchkSelectedGroups.Properties.Items.Count - 1
                If cmbchkSelectedGroups.Properties.Items(item).CheckState = CheckState.Checked Then
                    collGroups.Add(cmbchkSelectedGroups.Properties.Items(item).ToString)
                End If
            Next
        End If

        ' The list receives the four status flags, the four filter texts, both collections, True
        ' and the vessel, and replaces the previous list object.
        WorkOrderList = New clsWOWorkOrderHeaderList(flagProject, flagSent, flagFiled, flagCanceled, _
                                                     msgCompanyDepartment, msgGeneralDepartment, _
                                                     msgPriority, msgIncharged, collYears, collGroups, _
                                                     True, Vessel)

        gridWorkOrders.DataSource = WorkOrderList
        ' Forces the main view to re-read the new DataSource, which keeps row indexes in step with
        ' WorkOrderList.
        gridWorkOrders.MainView.RefreshData()

        ' Edit refreshes pass True and keep the stamp already held; other loads take the stamp of
        ' whatever row is focused after binding.
        If RemainSelection = False Then
            ' Integer.MinValue is treated as no focused row, and in that case the stamp and frame
            ' key are left as they were.
            If Not gviewMainView.FocusedRowHandle = Integer.MinValue Then
                Try
                    ' The focused data source row index is used because WorkOrderList is in source
                    ' order, not in the grid's sorted order.
                    SelectedWorkOrderItemStamp = WorkOrderList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                    ' Any error while reading the row or writing the frame key is caught and
                    ' ignored.
                    frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = SelectedWorkOrderItemStamp

                Catch ex As Exception

                End Try
            End If
        End If
        'CLOSE
        '*********************
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        '*********************
    End Sub

    ''' <summary>
    ''' Called after an order is viewed, edited or deleted to reload the list and focus an order
    ''' again.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedWorkOrder As String, ByVal RefreshMode As String)
        ' "Edit" reloads and keeps the current stamp; "Delete" reloads and takes the stamp of the
        ' row focused after the reload; other modes skip the reload.
        Select Case RefreshMode
            Case "Edit"
                GetDataWorkOrders(True)
            Case "Delete"
                GetDataWorkOrders(False)
        End Select

        ' For Delete, the stamp passed in is the removed order, so the stamp set by
        ' GetDataWorkOrders is kept instead; all other modes adopt the stamp passed in.
        If RefreshMode <> "Delete" Then
            SelectedWorkOrderItemStamp = SelectedWorkOrder
        End If
        ' Mirrors the chosen stamp into the frame key before the grid focus is moved.
        frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = SelectedWorkOrderItemStamp

        RemoteSelectWorkOrder(SelectedWorkOrderItemStamp)
    End Sub

    ''' <summary>
    ''' Focuses the grid row whose ItemStamp column shows the given stamp, searching from row 0.
    ''' </summary>
    Public Sub RemoteSelectWorkOrder(ByVal SelectedWorkOrder As String)
        ' Starts at 0, so when LocateByDisplayText throws, RowHandle keeps 0 and the first row is
        ' focused by the last line.
        Dim RowHandle As Integer = 0
        Dim SelectedColumn As DevExpress.XtraGrid.Columns.GridColumn
        SelectedColumn = gviewMainView.Columns("ItemStamp")
        Try
            SelectedWorkOrderItemStamp = SelectedWorkOrder
            ' A handle of Integer.MinValue counts as not found and leaves the focus unchanged.
            RowHandle = gviewMainView.LocateByDisplayText(0, SelectedColumn, SelectedWorkOrderItemStamp)
        Catch ex As Exception
            ' On an exception the stamp falls back to the currently focused row, and that is
            ' mirrored into the frame key.
            If Not gviewMainView.FocusedRowHandle = Integer.MinValue Then
                Try
                    SelectedWorkOrderItemStamp = WorkOrderList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                    frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = SelectedWorkOrderItemStamp

                Catch ex2 As Exception

                End Try
            End If
        End Try

        ' Moving FocusedRowHandle raises gviewMainView_FocusedRowChanged, which stores the stamp
        ' again and resets the buttons.
        If RowHandle <> Integer.MinValue Then gviewMainView.FocusedRowHandle = RowHandle
    End Sub

    ''' <summary>
    ''' Derives every enabled and visible state on the form from the filter controls, the database
    ''' system, the selected stamp and the user's access level.
    ''' </summary>
    Private Sub procSetUpButtons()
        ' A general department can only be picked once a company department other than the
        ' sentinel is chosen.
        If cmbCompanyDepartment.Text = "All departments" Then
            cmbGeneralDepartment.Enabled = False
        Else
            cmbGeneralDepartment.Enabled = True
        End If

        ' The checked year list is editable only when the option group is at index 1, and groups
        ' follow the same rule.
        If rbtgroupYears.SelectedIndex = 0 Then
            cmbchkSelectedYears.Enabled = False
        Else
            cmbchkSelectedYears.Enabled = True
        End If

        If rbtgroupGroups.SelectedIndex = 0 Then
            cmbchkSelectedGroups.Enabled = False
        Else
            cmbchkSelectedGroups.Enabled = True
        End If

        ' In "Office" databases the Project status box is forced unchecked and locked.
        If frmZALVINIA.ZALVINIA.DBSystem = "Office" Then
            chkProject.CheckState = CheckState.Unchecked
            chkProject.Enabled = False
        End If

        ' An empty stamp means no row, so View and Edit are disabled and Delete is hidden, both on
        ' the buttons and in the popup menu.
        If SelectedWorkOrderItemStamp = "" Then
            cbtView.Enabled = False
            cbtEdit.Enabled = False
            cbtDelete.Visible = False

            popmnuWorkOrders.Items("EditWorkOrder").Enabled = False
            popmnuWorkOrders.Items("ViewWorkOrder").Enabled = False
            popmnuWorkOrders.Items("DeleteWorkOrder").Visible = False
        Else
            cbtView.Enabled = True
            cbtEdit.Enabled = True
            cbtDelete.Visible = True

            popmnuWorkOrders.Items("EditWorkOrder").Enabled = True
            popmnuWorkOrders.Items("ViewWorkOrder").Enabled = True
            popmnuWorkOrders.Items("DeleteWorkOrder").Visible = True
        End If

        'ACCESS LEVELS
        If cbtEdit.Enabled = True Then cbtEdit.Enabled = GetAccessGranted("WorkOrdersManager", "EditWorkOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtDelete.Visible = True Then cbtDelete.Visible = GetAccessGranted("WorkOrdersManager", "DeleteWorkOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' The popup menu's Edit and Delete items get the same access checks as the buttons; View
        ' is not checked against access.
        If popmnuWorkOrders.Items("EditWorkOrder").Enabled = True Then popmnuWorkOrders.Items("EditWorkOrder").Enabled = GetAccessGranted("WorkOrdersManager", "EditWorkOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuWorkOrders.Items("DeleteWorkOrder").Available = True Then popmnuWorkOrders.Items("DeleteWorkOrder").Visible = GetAccessGranted("WorkOrdersManager", "DeleteWorkOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
    End Sub

#End Region

#Region "cmbCompanyDepartment"

    ''' <summary>
    ''' Fills the general department combo for the given company department, with the "All
    ''' departments" sentinel first.
    ''' </summary>
    Private Sub procRefreshCmbGeneralDepartments(ByVal CompanyDepartment As String)

        ' For the sentinel the combo is only emptied, because no general department list applies.
        Select Case CompanyDepartment
            Case "All departments"
                cmbGeneralDepartment.Properties.Items.Clear()
            Case Else
                cmbGeneralDepartment.Properties.Items.Clear()

                ' Reads the list for the given department through the vessel's
                ' VesselsConnectionString.
                Dim ThisGeneralDepartments As New clsMAGeneralDepartmentList(CompanyDepartment, Vessel.VesselsConnectionString)
                Dim item As Integer

                cmbGeneralDepartment.Properties.Items.Add("All departments")

                For item = 0 To ThisGeneralDepartments.Count - 1
                    cmbGeneralDepartment.Properties.Items.Add(ThisGeneralDepartments(item).GeneralDepartmentTitle)
                Next
        End Select

    End Sub

    ''' <summary>
    ''' Fills the in-charge combo with the sentinel and then one position name per entry, in the
    ''' vessel's database language.
    ''' </summary>
    Private Sub procRefreshCmbIncharged()
        Dim item As Integer
        Dim PositionList As New clsPositionList(Vessel.VesselsConnectionString)

        cmbIncharged.Properties.Items.Clear()
        cmbIncharged.Properties.Items.Add("All incharged")

        ' Only "Polish" and "English" add names; any other language leaves only "All incharged".
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                For item = 0 To PositionList.Count - 1
                    cmbIncharged.Properties.Items.Add(PositionList(item).PositionPolish)
                Next

            Case "English"
                For item = 0 To PositionList.Count - 1
                    cmbIncharged.Properties.Items.Add(PositionList(item).PositionEnglish)
                Next

        End Select
    End Sub

    ''' <summary>
    ''' Fills the checked year combo with the distinct issue years of work orders not flagged as
    ''' deleted, newest first.
    ''' </summary>
    Private Sub procRefreshCmbYears()
        ' Without a connection string the method returns before clearing, so the year items stay
        ' as they were.
        If Vessel.DatabaseConnectionString = "" Then Exit Sub

        Dim ProgressConnection As SqlConnection
        Dim ProgressReader As SqlDataReader
        Dim ProgressCommand As SqlCommand
        Dim ProgressCommandText As String

        ' refresh cmsChecked
        cmbchkSelectedYears.Properties.Items.Clear()
        ProgressConnection = New SqlConnection(Vessel.DatabaseConnectionString)
        ' DATEPART(yyyy, ...) returns the year of WOH_DateIssue; DISTINCT keeps one row per year.
        ProgressCommandText = "SELECT DISTINCT DATEPART(yyyy, WOH_DateIssue) as WOYear " & _
                              "FROM WOHeaders " & _
                              "WHERE WOH_IsDeleted='False' " & _
                              "ORDER BY WOYear DESC"
        ProgressCommand = New SqlCommand(ProgressCommandText, ProgressConnection)
        Try
            ProgressConnection.Open()
            ProgressReader = ProgressCommand.ExecuteReader()
            Do While ProgressReader.Read
                ' A NULL issue date gives a NULL year and is skipped.
                If Not ProgressReader("WOYear") Is DBNull.Value Then
                    ' Years are stored as text, and procRegistryLoad and procRegistrySave find
                    ' items by that same text.
                    cmbchkSelectedYears.Properties.Items.Add(ProgressReader("WOYear").ToString)
                End If
            Loop
            ProgressReader.Close()
            ProgressConnection.Close()
        Catch ex As Exception
            ProgressConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the checked group combo with the title of each group read through the vessel's
    ''' DatabaseConnectionString, in list order.
    ''' </summary>
    Private Sub procRefreshCmbGroups()
        Dim GroupList As New clsWOWorkOrderGroupList(Vessel.DatabaseConnectionString)
        Dim item As Integer

        cmbchkSelectedGroups.Properties.Items.Clear()

        For item = 0 To GroupList.Count - 1
            cmbchkSelectedGroups.Properties.Items.Add(GroupList(item).GroupTitle)
        Next

    End Sub

#End Region

#Region "Registry"

    ''' <summary>
    ''' Restores the filter controls from the per-user WorkOrders registry key whose name ends with
    ''' the user's signature.
    ''' </summary>
    Private Sub procRegistryLoad()
        Dim ThisRegistryKey As RegistryKey
        Dim MsgTypeYears As String
        RegistryCheck()

        ' OpenSubKey without the writable flag opens the key read-only, and returns Nothing when
        ' it does not exist yet.
        ThisRegistryKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\WorkOrders" & frmZALVINIA.ZALVINIA.User.UserSignature)

        If IsNothing(ThisRegistryKey) Then
            ' A missing key is created and seeded with defaults: Project and Sent on, Filed,
            ' Canceled and All off, every combo at its "All" sentinel, and all years and all
            ' groups.
            ThisRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\WorkOrders" & frmZALVINIA.ZALVINIA.User.UserSignature)

            ' Each default is written only if its value is absent, which keeps any value already
            ' present.
            If ThisRegistryKey.GetValue("Project") Is Nothing Then ThisRegistryKey.SetValue("Project", 1)
            If ThisRegistryKey.GetValue("Sent") Is Nothing Then ThisRegistryKey.SetValue("Sent", 1)
            If ThisRegistryKey.GetValue("Filed") Is Nothing Then ThisRegistryKey.SetValue("Filed", 0)
            If ThisRegistryKey.GetValue("Canceled") Is Nothing Then ThisRegistryKey.SetValue("Canceled", 0)
            If ThisRegistryKey.GetValue("All") Is Nothing Then ThisRegistryKey.SetValue("All", 0)

            If ThisRegistryKey.GetValue("CompanyDepartment") Is Nothing Then ThisRegistryKey.SetValue("CompanyDepartment", "All departments")
            If ThisRegistryKey.GetValue("GeneralDepartment") Is Nothing Then ThisRegistryKey.SetValue("GeneralDepartment", "All departments")
            If ThisRegistryKey.GetValue("Priority") Is Nothing Then ThisRegistryKey.SetValue("Priority", "All priority")
            If ThisRegistryKey.GetValue("Incharged") Is Nothing Then ThisRegistryKey.SetValue("Incharged", "All incharged")

            If ThisRegistryKey.GetValue("TypeYears") Is Nothing Then ThisRegistryKey.SetValue("TypeYears", "AllYears")
            If ThisRegistryKey.GetValue("ValueYears") Is Nothing Then ThisRegistryKey.SetValue("ValueYears", "")
            If ThisRegistryKey.GetValue("TypeGroups") Is Nothing Then ThisRegistryKey.SetValue("TypeGroups", "AllGroups")
            If ThisRegistryKey.GetValue("ValueGroups") Is Nothing Then ThisRegistryKey.SetValue("ValueGroups", "")

            ' Stored values come back as Object and are converted on assignment; the second
            ' argument is returned only when a value is missing.
            chkProject.Checked = ThisRegistryKey.GetValue("Project", True)
            chkSent.Checked = ThisRegistryKey.GetValue("Sent", True)
            chkFiled.Checked = ThisRegistryKey.GetValue("Filed", True)
            chkCanceled.Checked = ThisRegistryKey.GetValue("Canceled", True)
            chkAll.Checked = ThisRegistryKey.GetValue("All", True)

            ' The sentinel defaults make a fresh key show "All departments", "All priority" and
            ' "All incharged".
            cmbCompanyDepartment.Text = ThisRegistryKey.GetValue("CompanyDepartment", True)
            cmbGeneralDepartment.Text = ThisRegistryKey.GetValue("GeneralDepartment", True)
            cmbPriority.Text = ThisRegistryKey.GetValue("Priority", True)
            cmbIncharged.Text = ThisRegistryKey.GetValue("Incharged", True)

            ' "AllYears" selects option 0 and clears the combo text; "SelectedYears" selects
            ' option 1 and checks the saved years; any other value leaves the option as the
            ' constructor set it.
            MsgTypeYears = ThisRegistryKey.GetValue("TypeYears", "AllYears")
            Select Case MsgTypeYears
                Case "AllYears"
                    rbtgroupYears.SelectedIndex = 0
                    cmbchkSelectedYears.Enabled = False
                    cmbchkSelectedYears.Text = ""
                Case "SelectedYears"
                    Dim item As Integer
                    Dim collYears As ArrayList

                    ' Moving to index 1 runs rbtgroupYears_SelectedIndexChanged, which unchecks
                    ' every year, before the loop below checks the saved ones; reversing these
                    ' steps would wipe the restored checks.
                    rbtgroupYears.SelectedIndex = 1
                    cmbchkSelectedYears.Enabled = True

                    collYears = New ArrayList
                    ' The saved value is split on "#"; for example "A#B#" yields the items A and
                    ' B.
                    collYears = ParseStringToArray(ThisRegistryKey.GetValue("ValueYears", ""), "#")
                    For item = 0 To collYears.Count - 1
                        ' Items are looked up by text, so each saved year must still be among the
                        ' years loaded by procRefreshCmbYears.
                        cmbchkSelectedYears.Properties.Items(collYears(item).ToString).CheckState = CheckState.Checked
                    Next
            End Select

            Dim MsgTypeGroups As String
            ' Groups are restored with the same rules and order as years, using "AllGroups",
            ' "SelectedGroups" and ValueGroups.
            MsgTypeGroups = ThisRegistryKey.GetValue("TypeGroups", "AllGroups")
            Select Case MsgTypeGroups
                Case "AllGroups"
                    rbtgroupGroups.SelectedIndex = 0
                    cmbchkSelectedGroups.Enabled = False
                    cmbchkSelectedGroups.Text = ""
                Case "SelectedGroups"
                    Dim item As Integer
                    Dim collGroups As ArrayList

                    rbtgroupGroups.SelectedIndex = 1
                    cmbchkSelectedGroups.Enabled = True

                    collGroups = New ArrayList
                    collGroups = ParseStringToArray(ThisRegistryKey.GetValue("ValueGroups", ""), "#")
                    For item = 0 To collGroups.Count - 1
                        cmbchkSelectedGroups.Properties.Items(collGroups(item).ToString).CheckState = CheckState.Checked
                    Next
            End Select

        Else

            ' An existing key is read with the same steps as a new one, without writing defaults
            ' first.
            chkProject.Checked = ThisRegistryKey.GetValue("Project", True)
            chkSent.Checked = ThisRegistryKey.GetValue("Sent", True)
            chkFiled.Checked = ThisRegistryKey.GetValue("Filed", True)
            chkCanceled.Checked = ThisRegistryKey.GetValue("Canceled", True)
            chkAll.Checked = ThisRegistryKey.GetValue("All", True)

            cmbCompanyDepartment.Text = ThisRegistryKey.GetValue("CompanyDepartment", True)
            cmbGeneralDepartment.Text = ThisRegistryKey.GetValue("GeneralDepartment", True)
            cmbPriority.Text = ThisRegistryKey.GetValue("Priority", True)
            cmbIncharged.Text = ThisRegistryKey.GetValue("Incharged", True)

            Dim item As Integer

            ' Same year restore as above: option 1 first unchecks all, then the saved years are
            ' checked by text.
            MsgTypeYears = ThisRegistryKey.GetValue("TypeYears", "AllYears")
            Select Case MsgTypeYears
                Case "AllYears"
                    rbtgroupYears.SelectedIndex = 0
                    cmbchkSelectedYears.Enabled = False
                    cmbchkSelectedYears.Text = ""
                Case "SelectedYears"
                    rbtgroupYears.SelectedIndex = 1
                    cmbchkSelectedYears.Enabled = True

                    Dim collYears As New ArrayList
                    collYears = ParseStringToArray(ThisRegistryKey.GetValue("ValueYears", ""), "#")
                    For item = 0 To collYears.Count - 1
                        cmbchkSelectedYears.Properties.Items(collYears(item).ToString).CheckState = CheckState.Checked
                    Next
            End Select

            Dim MsgTypeGroups As String
            ' Same group restore as above.
            MsgTypeGroups = ThisRegistryKey.GetValue("TypeGroups", "AllGroups")
            Select Case MsgTypeGroups
                Case "AllGroups"
                    rbtgroupGroups.SelectedIndex = 0
                    cmbchkSelectedGroups.Enabled = False
                    cmbchkSelectedGroups.Text = ""
                Case "SelectedGroups"
                    rbtgroupGroups.SelectedIndex = 1
                    cmbchkSelectedGroups.Enabled = True

                    Dim collGroups As New ArrayList
                    collGroups = ParseStringToArray(ThisRegistryKey.GetValue("ValueGroups", ""), "#")
                    For item = 0 To collGroups.Count - 1
                        cmbchkSelectedGroups.Properties.Items(collGroups(item).ToString).CheckState = CheckState.Checked
                    Next
            End Select
        End If
        ' Closes the key on both paths.
        ThisRegistryKey.Close()
    End Sub

    ''' <summary>
    ''' Writes the current filter to the same per-user key; CreateSubKey opens it for writing and
    ''' creates it if missing.
    ''' </summary>
    Private Sub procRegistrySave()
        Dim ThisRegistryKey As RegistryKey
        ThisRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\WorkOrders" & frmZALVINIA.ZALVINIA.User.UserSignature)

        ' Booleans are written through SetValue and read back into the check boxes by
        ' procRegistryLoad.
        ThisRegistryKey.SetValue("Project", chkProject.Checked)
        ThisRegistryKey.SetValue("Sent", chkSent.Checked)
        ThisRegistryKey.SetValue("Filed", chkFiled.Checked)
        ThisRegistryKey.SetValue("Canceled", chkCanceled.Checked)
        ThisRegistryKey.SetValue("All", chkAll.Checked)

        ThisRegistryKey.SetValue("CompanyDepartment", cmbCompanyDepartment.Text)
        ThisRegistryKey.SetValue("GeneralDepartment", cmbGeneralDepartment.Text)
        ThisRegistryKey.SetValue("Priority", cmbPriority.Text)
        ThisRegistryKey.SetValue("Incharged", cmbIncharged.Text)

        ' Option 0 writes only "AllYears" and leaves ValueYears untouched; procRegistryLoad
        ' ignores ValueYears in that case.
        Select Case rbtgroupYears.SelectedIndex
            Case 0
                ThisRegistryKey.SetValue("TypeYears", "AllYears")
            Case Else
                Dim item As Integer
                Dim MsgYears As String
                ThisRegistryKey.SetValue("TypeYears", "SelectedYears")
                MsgYears = ""
                ' Each checked year is followed by "#", so checking A and B saves "A#B#" and
                ' checking none saves an empty string.
                For item = 0 To cmbchkSelectedYears.Properties.Items.Count - 1
                    If cmbchkSelectedYears.Properties.Items(item).CheckState = CheckState.Checked Then
                        MsgYears = MsgYears & CType(cmbchkSelectedYears.Properties.Items(item).ToString, String) & "#"
                    End If
                Next
                ThisRegistryKey.SetValue("ValueYears", MsgYears)
        End Select

        ' Groups are saved the same way; checking the titles Hull and Deck saves "Hull#Deck#".
        Select Case rbtgroupGroups.SelectedIndex
            Case 0
                ThisRegistryKey.SetValue("TypeGroups", "AllGroups")
            Case Else
                Dim item As Integer
                Dim MsgGroups As String
                ThisRegistryKey.SetValue("TypeGroups", "SelectedGroups")
                MsgGroups = ""
                For item = 0 To cmbchkSelectedGroups.Properties.Items.Count - 1
                    If cmbchkSelectedGroups.Properties.Items(item).CheckState = CheckState.Checked Then
                        MsgGroups = MsgGroups & cmbchkSelectedGroups.Properties.Items(item).ToString & "#"
                    End If
                Next
                ThisRegistryKey.SetValue("ValueGroups", MsgGroups)
        End Select
        ThisRegistryKey.Close()

    End Sub

#End Region

#Region "Shortcuts menu"

    ''' <summary>
    ''' Opens the focused order read-only in an owned dialog, after recording its stamp and calling
    ''' the header's two SetAsReaded methods.
    ''' </summary>
    Private Sub procViewWorkOrder()
        Dim ThisWO As clsWOWorkOrderHeader

        ' Without a focused row the stamp becomes empty and the frame key is cleared.
        If Not gviewMainView.GetFocusedDataSourceRowIndex() = Integer.MinValue Then
            SelectedWorkOrderItemStamp = WorkOrderList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedWorkOrderItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = SelectedWorkOrderItemStamp

        ' Proceeds only when frmZALVINIA.ZALVINIA.ManageFrame accepts opening a "WODLG" frame for
        ' this vessel in "View" mode; otherwise the user gets "Can't open more windows.".
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WODLG" & Vessel.ItemStamp, 2, "View") Then
            ' Loads a fresh header for the stamp instead of reusing the grid item.
            ThisWO = New clsWOWorkOrderHeader(Vessel, SelectedWorkOrderItemStamp, True, False)
            ' SetAsReaded gets the vessel's DBSystem, and SetAsReadedTechnicalManager gets the
            ' user's first and last name.
            ThisWO.SetAsReaded(Vessel.DBSystem)
            ThisWO.SetAsReadedTechnicalManager(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName)

            ' Refreshes in "Edit" mode with the stamp from the frame key, so the list is re-read
            ' and the same order stays focused before the dialog appears.
            RefreshData(frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey, "Edit")
            Dim myWODLG As New dlgWorkOrderNewEdit(ThisWO, Vessel, "View", "WorkOrdersManager")
            ' Shown with Show(Me), so this form cannot close while the dialog is open.
            myWODLG.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as procViewWorkOrder, but the frame request and the dialog use "Edit".
    ''' </summary>
    Private Sub procEditWorkOrder()
        Dim ThisWO As clsWOWorkOrderHeader

        If Not gviewMainView.GetFocusedDataSourceRowIndex() = Integer.MinValue Then
            SelectedWorkOrderItemStamp = WorkOrderList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedWorkOrderItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = SelectedWorkOrderItemStamp

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WODLG" & Vessel.ItemStamp, 2, "Edit") Then
            ThisWO = New clsWOWorkOrderHeader(Vessel, SelectedWorkOrderItemStamp, True, False)
            ThisWO.SetAsReaded(Vessel.DBSystem)
            ThisWO.SetAsReadedTechnicalManager(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName)

            RefreshData(frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey, "Edit")
            Dim myWODLG As New dlgWorkOrderNewEdit(ThisWO, Vessel, "Edit", "WorkOrdersManager")
            myWODLG.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the focused order through its UpdateDelete method.
    ''' </summary>
    Private Sub procDeleteWorkOrder()

        If Not gviewMainView.GetFocusedDataSourceRowIndex() = Integer.MinValue Then
            ' The stamp is taken before deletion so RefreshData gets the removed order; in
            ' "Delete" mode it then moves to whatever row is focused after the reload.
            SelectedWorkOrderItemStamp = WorkOrderList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedWorkOrderItemStamp = ""
        End If

        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected work order?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' A return value of exactly 1 counts as success; any other value shows "Work order not
            ' deleted.".
            If WorkOrderList(gviewMainView.GetFocusedDataSourceRowIndex()).UpdateDelete(False, "") = 1 Then
                RefreshData(SelectedWorkOrderItemStamp, "Delete")
                ' Buttons are reset after the reload because the selected stamp may now be empty.
                procSetUpButtons()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Work order not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' Declining the question shows the same message as a failed delete.
            DevExpress.XtraEditors.XtraMessageBox.Show("Work order not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Choosing the sentinel resets the general department text; any other company department
    ''' reloads its general departments.
    ''' </summary>
    Private Sub cmbCompanyDepartment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCompanyDepartment.SelectedIndexChanged
        Select Case cmbCompanyDepartment.Text
            Case "All departments"
                cmbGeneralDepartment.Text = "All departments"
            Case Else
                procRefreshCmbGeneralDepartments(cmbCompanyDepartment.Text)
        End Select

        ' Called in both cases so the general department combo is enabled or disabled to match.
        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Switching to all years clears the combo text; switching to selected years unchecks every
    ''' year so the user starts from none.
    ''' </summary>
    Private Sub rbtgroupYears_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtgroupYears.SelectedIndexChanged
        Dim item As Integer

        ' Index -1, set once in the constructor, changes nothing here apart from the button
        ' update.
        Select Case rbtgroupYears.SelectedIndex
            Case 0
                cmbchkSelectedYears.Text = ""
            Case 1
                For item = 0 To cmbchkSelectedYears.Properties.Items.Count - 1
                    cmbchkSelectedYears.Properties.Items(item).CheckState = CheckState.Unchecked
                Next
        End Select

        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Same rules as the years option group, applied to the group combo.
    ''' </summary>
    Private Sub rbtgroupGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtgroupGroups.SelectedIndexChanged
        Dim item As Integer

        Select Case rbtgroupGroups.SelectedIndex
            Case 0
                cmbchkSelectedGroups.Text = ""
            Case 1
                For item = 0 To cmbchkSelectedGroups.Properties.Items.Count - 1
                    cmbchkSelectedGroups.Properties.Items(item).CheckState = CheckState.Unchecked
                Next
        End Select

        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Checking All turns on every status box; unchecking All changes none of them.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        If chkAll.Checked = True Then
            ' Project is skipped in "Office" databases, where procSetUpButtons keeps it unchecked
            ' and locked.
            If frmZALVINIA.ZALVINIA.DBSystem <> "Office" Then chkProject.Checked = True
            chkSent.Checked = True
            chkFiled.Checked = True
            chkCanceled.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Unchecking any single status box also unchecks All, so All is only on when it was checked
    ''' directly; the other three boxes do the same.
    ''' </summary>
    Private Sub chkProject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProject.CheckedChanged
        If chkProject.Checked = False Then
            chkAll.Checked = False
        End If
    End Sub

    Private Sub chkSent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSent.CheckedChanged
        If chkSent.Checked = False Then
            chkAll.Checked = False
        End If
    End Sub

    Private Sub chkFiled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFiled.CheckedChanged
        If chkFiled.Checked = False Then
            chkAll.Checked = False
        End If
    End Sub

    Private Sub chkCanceled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCanceled.CheckedChanged
        If chkCanceled.Checked = False Then
            chkAll.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the query with the current filter and takes the focused row of the new list as the
    ''' selection.
    ''' </summary>
    Private Sub cbtSearchAllCriteria_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtSearchAllCriteria.Click
        GetDataWorkOrders(False)
    End Sub

    ''' <summary>
    ''' Supplies values for the unbound columns from the WorkOrderList item at the row's list source
    ''' index.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        Dim ThisWorkOrder As clsWOWorkOrderHeader
        ThisWorkOrder = WorkOrderList(e.ListSourceRowIndex)

        ' Each block runs only when the grid asks for a value and the column matches; image index
        ' 3 is the fallback in every image column.
        If e.Column.FieldName = "mycolIsMonit" And e.IsGetData Then
            If ThisWorkOrder.IsMonit Then
                e.Value = imlIML.Images(19)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If

        If e.Column.FieldName = "mycolUrgency" And e.IsGetData Then
            If ThisWorkOrder.IsUrgent Then
                e.Value = imlIML.Images(9)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If

        ' StatusGeneral values "Project", "Sent", "Canceled" and "Filed" each get their own image,
        ' and any other value gets the fallback.
        If e.Column.FieldName = "mycolStatusSending" And e.IsGetData Then
            Select Case ThisWorkOrder.StatusGeneral
                Case "Project"
                    e.Value = imlIML.Images(11)
                Case "Sent"
                    e.Value = imlIML.Images(12)
                Case "Canceled"
                    e.Value = imlIML.Images(13)
                Case "Filed"
                    e.Value = imlIML.Images(14)
                Case Else
                    e.Value = imlIML.Images(3)
            End Select
        End If

        ' Completion picks one of two images, then a "Canceled" order is overridden with the
        ' fallback whatever its completion.
        If e.Column.FieldName = "mycolStatusCompletion" And e.IsGetData Then
            If ThisWorkOrder.StatusCompletion = "Completed" Then
                e.Value = imlIML.Images(6)
            Else
                e.Value = imlIML.Images(5)
            End If
            If ThisWorkOrder.StatusGeneral = "Canceled" Then
                e.Value = imlIML.Images(3)
            End If
        End If

        ' Builds "begin/end" with a dash for any zero; for example ReschedulingBegin 3 and
        ' ReschedulingEnd 0 give "3/-", and both zero give "-/-".
        If e.Column.FieldName = "mycolRescheduling" And e.IsGetData Then
            Dim MsgRes As String

            MsgRes = ""
            If ThisWorkOrder.ReschedulingBegin <> 0 Then
                MsgRes = ThisWorkOrder.ReschedulingBegin.ToString & "/"
            Else
                MsgRes = "-/"
            End If
            If ThisWorkOrder.ReschedulingEnd <> 0 Then
                MsgRes = MsgRes & ThisWorkOrder.ReschedulingEnd.ToString
            Else
                MsgRes = MsgRes & "-"
            End If
            e.Value = MsgRes
        End If

        ' Shows the ContactPerson of the order's TechnicalManager.
        If e.Column.FieldName = "mycolTechnicalManager" And e.IsGetData Then
            e.Value = ThisWorkOrder.TechnicalManager.ContactPerson
        End If
    End Sub

    ''' <summary>
    ''' A double click edits when Edit is enabled, otherwise views, and otherwise does nothing;
    ''' since procSetUpButtons sets those states, access rights decide the action.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gviewMainView.DoubleClick
        If cbtEdit.Enabled = True Then
            procEditWorkOrder()
        ElseIf cbtView.Enabled = True Then
            procViewWorkOrder()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the selected stamp and the frame key in step with the focused row, then refreshes the
    ''' buttons.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If Not gviewMainView.GetFocusedDataSourceRowIndex() = Integer.MinValue Then
            SelectedWorkOrderItemStamp = WorkOrderList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedWorkOrderItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("WOMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = SelectedWorkOrderItemStamp

        procSetUpButtons()
    End Sub

#End Region

#Region "Buttons"
    ''' <summary>
    ''' Caption buttons of gboxX are told apart by visible index: 0 opens help, 1 prints the grid.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick

        Select Case e.Button.Properties.VisibleIndex

            Case 0      'Help

                ' "Help viewer" opens the help form in a "Help" frame slot; "Web browser" passes
                ' an address or local path to Process.Start.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim thishelp As New frmHelp
                            ' The online folder address is built from HelpDirectoryOnLine.
                            thishelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            thishelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' An online setting falls back to the local server when
                                    ' TestInternetConnection returns False.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        thishelp.HelpFilesLocation = "Local server"
                                    Else
                                        thishelp.HelpFilesLocation = "On-line"
                                    End If

                                    ' English and Polish each pick a help file; any other language
                                    ' leaves HelpFile unset.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            thishelp.HelpFile = "11000_WorkOrders.html"
                                        Case "Polish"
                                            thishelp.HelpFile = "11000_WorkOrdersPOL.html"
                                    End Select

                                ' A local-server setting always uses the local directory.
                                Case "Local server"
                                    thishelp.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            thishelp.HelpFile = "11000_WorkOrders.html"
                                        Case "Polish"
                                            thishelp.HelpFile = "11000_WorkOrdersPOL.html"
                                    End Select

                            End Select

                            thishelp.Show()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Case "Web browser"
                        ' Here the help file name is appended to HelpDirectoryLocal without a
                        ' separator, so the stored directory has to end with one.
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/11000_WorkOrders.html")
                                    Case "Polish"
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/11000_WorkOrdersPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "11000_WorkOrders.html")
                                    Case "Polish"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "11000_WorkOrdersPOL.html")
                                End Select
                        End Select

                End Select

            ' Builds the printable document for the grid, fits it to one page wide and shows a
            ' ribbon preview with the main form's look and feel.
            Case 1 '    Print
                ' The previous cursor is restored once the preview call returns.
                Dim OldCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                PrintableComponentLinkWorkOrders.CreateDocument()
                PrintableComponentLinkWorkOrders.PrintingSystem.Document.AutoFitToPagesWidth = 1
                PrintableComponentLinkWorkOrders.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                System.Windows.Forms.Cursor.Current = OldCursor

        End Select
    End Sub
#End Region

#Region "popmnuWorkOrders"
    ''' <summary>
    ''' The popup menu items and the buttons below all route to the same three procedures, so both
    ''' paths behave the same.
    ''' </summary>
    Private Sub ViewWorkOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewWorkOrder.Click
        procViewWorkOrder()
    End Sub

    Private Sub cbtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtView.Click
        procViewWorkOrder()
    End Sub

    Private Sub EditWorkOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditWorkOrder.Click
        procEditWorkOrder()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditWorkOrder()
    End Sub

    Private Sub DeleteWorkOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteWorkOrder.Click
        procDeleteWorkOrder()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteWorkOrder()
    End Sub
#End Region

#Region "POPUP"

    ''' <summary>
    ''' Clicking a work order number closes any open number popup and opens a new one beside the
    ''' click; clicking any other cell only closes popups.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        If e.Column.FieldName = "WorkOrderNumber" Then
            Dim OwnedForm As Form

            ' OwnedForms returns an array, so closing forms inside the loop does not disturb it;
            ' only forms tagged "POPUP" are closed.
            For Each OwnedForm In Me.OwnedForms
                If OwnedForm.Tag Is "POPUP" Then
                    Try
                        CType(OwnedForm, popWO).Close()
                    Catch ex As Exception

                    End Try
                End If
            Next

            Dim myPopWO As popWO
            ' The popup loads the order from SelectedWorkOrderItemStamp, which
            ' gviewMainView_FocusedRowChanged keeps, rather than from the clicked row itself.
            Dim ThisWO As New clsWOWorkOrderHeader(Vessel, Me.SelectedWorkOrderItemStamp, True, False)
            ' Placed 240 pixels right of the click point, with the "WOMAN" frame key passed along.
            myPopWO = New popWO(ThisWO, Vessel, "View", "WOMAN" & Vessel.ItemStamp, (e.X + 240), e.Y)
            ' The tag lets later clicks find and close this popup.
            myPopWO.Tag = "POPUP"
            myPopWO.Show(Me)

        Else

            ' Any other column closes every popup tagged "POPUP" the same way.
            Dim OwnedForm As Form

            For Each OwnedForm In Me.OwnedForms
                If OwnedForm.Tag Is "POPUP" Then
                    Try
                        CType(OwnedForm, popWO).Close()
                    Catch ex As Exception

                    End Try
                End If
            Next

        End If
    End Sub

#End Region

End Class
