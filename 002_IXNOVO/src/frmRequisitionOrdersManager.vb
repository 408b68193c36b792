' Lists one vessel's requisition orders in a DevExpress grid, filtered by sending status,
' department, priority and issue year, and opens the dialogs that view, create, edit, cancel or
' delete them. The constructor fills the department and year lists, restores the filters from a
' per-user registry key, loads the grid and sets up the buttons. Load then rescales fonts and
' hides columns according to the database system. SelectedRequisitionOrderItemStamp holds the
' focused order's stamp and is copied into the "gridRequisitionOrders" selected key of this
' vessel's "ROMAN" frame on focus changes, actions and RefreshData. procSetUpButtons reads both
' that stamp and RequisitionOrdersList, so it must run only once the list matches what the grid
' shows.
Imports Microsoft.Win32
Imports DevExpress.XtraBars
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Repository
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The form works for a single vessel: its title, the "ROMAN" and "RODLG" frame keys, and the year
''' and department queries all use the Vessel passed to New.
''' </summary>
Class frmRequisitionOrdersManager
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Public flag that is set True at the start of New and cleared only at the end of Load, after
    ''' the first data load and button setup.
    ''' </summary>
    Public flagLoadingData As Boolean
    Public flagOpenFrom As String = "Voyager"
    ''' <summary>
    ''' Empty when no row is focused; an empty value puts procSetUpButtons into its no-selection
    ''' state, where New is the only action still enabled.
    ''' </summary>
    Public SelectedRequisitionOrderItemStamp As String = ""
    ''' <summary>
    ''' Rebuilt on every GetDataRequisitionOrders call and bound as the grid's data source. The
    ''' unbound-column handler and every action index it by the grid's data source row index, so the
    ''' list and the grid must refer to the same rows.
    ''' </summary>
    Dim RequisitionOrdersList As clsRORequisitionOrderHeaderList
    Dim Vessel As clsVessel
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' The order of calls matters. Departments and years are loaded before procRegistryLoad so that
    ''' the saved department text and the saved years can match loaded items. The radio group is set
    ''' to index 0 first, so a saved SelectedYears mode changes the index and fires
    ''' rbtgroupYears_SelectedIndexChanged before the saved years are checked.
    ''' </summary>
    Public Sub New(relVessel As clsVessel)
        flagLoadingData = True
        InitializeComponent()
        ' modCom.GetFormSize is called here and again at the end of Load, after the fonts have
        ' been rescaled.
        Call modCom.GetFormSize(Me, False)
        flagCanClose = True
        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - requisition orders manager"
        Call procRefreshCmbGeneralDepartments("Ship")
        Call procRefreshCmbYears()
        rbtgroupYears.SelectedIndex = 0
        Call procRegistryLoad()
        ' Passing False lets the reload store the stamp of whatever row the grid focuses.
        ' procSetUpButtons on the next line then sees a selection whenever a row is focused.
        Call GetDataRequisitionOrders(False)
        Call procSetUpButtons()
    End Sub

    Private Sub frmRequisitionOrdersManager_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        ' The main frmZALVINIA window is refreshed each time this form loses activation.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmRequisitionOrdersManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Filters are written back only when chkSaveAsDefault is checked. Otherwise the next
        ' opening restores the values saved earlier, or the defaults seeded by procRegistryLoad.
        If chkSaveAsDefault.Checked Then
            Call procRegistrySave()
        End If

        Call modCom.SaveFormSize(Me, Nothing)
        ' Closes the frame slot keyed by "ROMAN" plus the vessel stamp, which is the same frame
        ' whose selected key this form updates while it is open.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "ROMAN" & Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmRequisitionOrdersManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is refused while any owned form is open. The dialogs and the popRO popup are all
        ' shown with Show(Me), so an open popup on its own also keeps this form open.
        If OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmRequisitionOrdersManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim gr As Graphics = Me.CreateGraphics

        ' At 96 DPI this whole block is skipped. At any other DPI each font is resized by
        ' 100/DpiX; for example, at 120 DPI a 10 pt font becomes 10*100/120, about 8.33 pt.
        If gr.DpiX <> 96 Then
            Font = New Font(Font.FontFamily, Font.Size * 100 / gr.DpiX)
            ' The popup menu alone is scaled by 96/DpiX, so at 120 DPI its 10 pt font becomes
            ' exactly 8 pt.
            popmnuRequisitionOrders.Font = New Font(popmnuRequisitionOrders.Font.FontFamily, popmnuRequisitionOrders.Font.Size * 96 / gr.DpiX)
            gboxButtons.AppearanceCaption.Font = New Font(gboxButtons.AppearanceCaption.Font.FontFamily, gboxButtons.AppearanceCaption.Font.Size * 100 / gr.DpiX)
            gboxFilter.AppearanceCaption.Font = New Font(gboxFilter.AppearanceCaption.Font.FontFamily, gboxFilter.AppearanceCaption.Font.Size * 100 / gr.DpiX)
            gboxRequisitionOrders.AppearanceCaption.Font = New Font(gboxRequisitionOrders.AppearanceCaption.Font.FontFamily, gboxRequisitionOrders.AppearanceCaption.Font.Size * 100 / gr.DpiX)
            cbtView.Font = New Font(cbtView.Font.FontFamily, cbtView.Font.Size * 100 / gr.DpiX)
            cbtNew.Font = New Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / gr.DpiX)
            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / gr.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / gr.DpiX)
            cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / gr.DpiX)
            cbtSearchAllCriteria.Font = New Font(cbtSearchAllCriteria.Font.FontFamily, cbtSearchAllCriteria.Font.Size * 100 / gr.DpiX)
            cmbGeneralDepartment.Font = New Font(cmbGeneralDepartment.Font.FontFamily, cmbGeneralDepartment.Font.Size * 100 / gr.DpiX)
            cmbPriority.Font = New Font(cmbPriority.Font.FontFamily, cmbPriority.Font.Size * 100 / gr.DpiX)
            cmbchkSelectedYears.Font = New Font(cmbchkSelectedYears.Font.FontFamily, cmbchkSelectedYears.Font.Size * 100 / gr.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / gr.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / gr.DpiX)
            gridRequisitionOrders.Font = New Font(gridRequisitionOrders.Font.FontFamily, gridRequisitionOrders.Font.Size * 100 / gr.DpiX)
            colRequisitionOrderNumberRO.AppearanceHeader.Font = New Font(colRequisitionOrderNumberRO.AppearanceHeader.Font.FontFamily, colRequisitionOrderNumberRO.AppearanceHeader.Font.Size * 100 / gr.DpiX)
            colRequisitionOrderNumberRO.AppearanceCell.Font = New Font(colRequisitionOrderNumberRO.AppearanceCell.Font.FontFamily, colRequisitionOrderNumberRO.AppearanceCell.Font.Size * 100 / gr.DpiX)
            colRequisitionOrderTitleRO.AppearanceHeader.Font = New Font(colRequisitionOrderTitleRO.AppearanceHeader.Font.FontFamily, colRequisitionOrderTitleRO.AppearanceHeader.Font.Size * 100 / gr.DpiX)
            colRequisitionOrderTitleRO.AppearanceCell.Font = New Font(colRequisitionOrderTitleRO.AppearanceCell.Font.FontFamily, colRequisitionOrderTitleRO.AppearanceCell.Font.Size * 100 / gr.DpiX)
            colDateIssueRO.AppearanceHeader.Font = New Font(colDateIssueRO.AppearanceHeader.Font.FontFamily, colDateIssueRO.AppearanceHeader.Font.Size * 100 / gr.DpiX)
            colDateIssueRO.AppearanceCell.Font = New Font(colDateIssueRO.AppearanceCell.Font.FontFamily, colDateIssueRO.AppearanceCell.Font.Size * 100 / gr.DpiX)
            colDateOrderRO.AppearanceHeader.Font = New Font(colDateOrderRO.AppearanceHeader.Font.FontFamily, colDateOrderRO.AppearanceHeader.Font.Size * 100 / gr.DpiX)
            colDateOrderRO.AppearanceCell.Font = New Font(colDateOrderRO.AppearanceCell.Font.FontFamily, colDateOrderRO.AppearanceCell.Font.Size * 100 / gr.DpiX)
            mycolDateSendingRO.AppearanceHeader.Font = New Font(mycolDateSendingRO.AppearanceHeader.Font.FontFamily, mycolDateSendingRO.AppearanceHeader.Font.Size * 100 / gr.DpiX)
            mycolDateSendingRO.AppearanceCell.Font = New Font(mycolDateSendingRO.AppearanceCell.Font.FontFamily, mycolDateSendingRO.AppearanceCell.Font.Size * 100 / gr.DpiX)
            colCreatedBySingatureRO.AppearanceHeader.Font = New Font(colCreatedBySingatureRO.AppearanceHeader.Font.FontFamily, colCreatedBySingatureRO.AppearanceHeader.Font.Size * 100 / gr.DpiX)
            colCreatedBySingatureRO.AppearanceCell.Font = New Font(colCreatedBySingatureRO.AppearanceCell.Font.FontFamily, colCreatedBySingatureRO.AppearanceCell.Font.Size * 100 / gr.DpiX)
            mycolTechnicalManager.AppearanceHeader.Font = New Font(mycolTechnicalManager.AppearanceHeader.Font.FontFamily, mycolTechnicalManager.AppearanceHeader.Font.Size * 100 / gr.DpiX)
            mycolTechnicalManager.AppearanceCell.Font = New Font(mycolTechnicalManager.AppearanceCell.Font.FontFamily, mycolTechnicalManager.AppearanceCell.Font.Size * 100 / gr.DpiX)
            colComponentNumberRO.AppearanceHeader.Font = New Font(colComponentNumberRO.AppearanceHeader.Font.FontFamily, colComponentNumberRO.AppearanceHeader.Font.Size * 100 / gr.DpiX)
            colComponentNumberRO.AppearanceCell.Font = New Font(colComponentNumberRO.AppearanceCell.Font.FontFamily, colComponentNumberRO.AppearanceCell.Font.Size * 100 / gr.DpiX)
            colGeneralDepartmentRO.AppearanceHeader.Font = New Font(colGeneralDepartmentRO.AppearanceHeader.Font.FontFamily, colGeneralDepartmentRO.AppearanceHeader.Font.Size * 100 / gr.DpiX)
            colGeneralDepartmentRO.AppearanceCell.Font = New Font(colGeneralDepartmentRO.AppearanceCell.Font.FontFamily, colGeneralDepartmentRO.AppearanceCell.Font.Size * 100 / gr.DpiX)
        End If

        gr.Dispose()

        ' Ship databases hide the technical manager column and Office databases hide the creator
        ' signature column. Any other DBSystem value leaves both columns visible.
        Select Case Vessel.DBSystem
            Case "Ship"
                mycolTechnicalManager.Visible = False

            Case "Office"
                colCreatedBySingatureRO.Visible = False

        End Select
        Call modCom.GetFormSize(Me, False)
        Call procGetData()
        flagLoadingData = False
        Call procSetUpButtons()
    End Sub

    Private Sub procGetData()
    End Sub

    ''' <summary>
    ''' Builds a new filtered list from the current filter controls and rebinds the grid to it. With
    ''' RemainSelection False, the row the grid now focuses becomes the selection and is written to
    ''' the frame key. With True, neither is touched, which leaves the previous stamp for
    ''' RefreshData or RemoteSelectRequisitionOrder to restore.
    ''' </summary>
    Public Sub GetDataRequisitionOrders(ByVal RemainSelection As Boolean)
        Dim NotSent As Boolean = False
        Dim Sent As Boolean = False
        Dim Filed As Boolean = False
        Dim Canceled As Boolean = False
        Dim DepartmentGeneral As String = ""
        Dim Priority As String = ""
        Dim selectedyears As New ArrayList

        ' Each status checkbox maps straight to one Boolean passed to the list constructor below.
        If chkNotSent.Checked = True Then
            NotSent = True
        Else
            NotSent = False
        End If

        If chkSent.Checked = True Then
            Sent = True
        Else
            Sent = False
        End If

        If chkFiled.Checked = True Then
            Filed = True
        Else
            Filed = False
        End If

        If chkCanceled.Checked = True Then
            Canceled = True
        Else
            Canceled = False
        End If

        ' The "All departments" and "All priority" entries are passed to the list as an empty
        ' string instead of their text.
        If cmbGeneralDepartment.Text = "All departments" Then
            DepartmentGeneral = ""
        Else
            DepartmentGeneral = cmbGeneralDepartment.Text
        End If

        If cmbPriority.Text = "All priority" Then
            Priority = ""
        Else
            Priority = cmbPriority.Text
        End If

        ' Index 0 means all years and sends an empty list. Index 1 sends the text of every checked
        ' year item in item order; for example, checked 2023 and 2021 give ["2023", "2021"].
        If rbtgroupYears.SelectedIndex = 0 Then
            selectedyears.Clear()
        Else
            selectedyears.Clear()
            For i = 0 To cmbchkSelectedYears.Properties.Items.Count - 1
                If cmbchkSelectedYears.Properties.Items(i).CheckState = CheckState.Checked Then
                    selectedyears.Add(cmbchkSelectedYears.Properties.Items(i).ToString)
                End If
            Next
        End If
        RequisitionOrdersList = New clsRORequisitionOrderHeaderList(NotSent, Sent, Filed, Canceled, DepartmentGeneral, Priority, selectedyears, True, Vessel)
        gridRequisitionOrders.DataSource = RequisitionOrdersList
        gridRequisitionOrders.MainView.RefreshData()

        If RemainSelection = False Then
            ' Int32.MinValue is the handle the grid reports when no row is focused, for example
            ' when the filters match no orders. In that case the previous stamp is kept.
            If gviewMainView.FocusedRowHandle <> Int32.MinValue Then
                ' A failure while reading the row or the frame key is caught and ignored, leaving
                ' the stamp and the key as they were.
                Try
                    SelectedRequisitionOrderItemStamp = RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                    frmZALVINIA.ZALVINIA.Frames("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = SelectedRequisitionOrderItemStamp
                Catch ex As Exception

                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Called after an order is created, edited, cancelled, viewed or deleted, to reload the grid
    ''' and refocus a row. For New and Edit, the given stamp becomes the selection and is focused.
    ''' For Delete, the reload has already stored the stamp of whichever row the grid focused, and
    ''' that stamp, not the deleted one passed in, is written and focused. Any other mode skips the
    ''' reload but still stores and refocuses the given stamp.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedRequisitionOrder As String, ByVal RefreshMode As String)
        Select Case RefreshMode
            Case "New"
                Call GetDataRequisitionOrders(False)

            Case "Edit"
                Call GetDataRequisitionOrders(True)

            Case "Delete"
                Call GetDataRequisitionOrders(False)

        End Select

        If RefreshMode <> "Delete" Then
            SelectedRequisitionOrderItemStamp = SelectedRequisitionOrder
        End If
        ' The frame key is written after the Select Case, so for every mode it matches the stamp
        ' that is focused next.
        frmZALVINIA.ZALVINIA.Frames("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = SelectedRequisitionOrderItemStamp
        Call RemoteSelectRequisitionOrder(SelectedRequisitionOrderItemStamp)
    End Sub

    ''' <summary>
    ''' Searches the ItemStamp column by display text, starting at row 0, and focuses the row it
    ''' finds. When nothing matches, the handle is Int32.MinValue and the focus is left where the
    ''' reload put it.
    ''' </summary>
    Public Sub RemoteSelectRequisitionOrder(ByVal SelectedRequisitionOrder As String)
        Dim temprowhandle As Integer = 0
        Dim TempGridColumn As DevExpress.XtraGrid.Columns.GridColumn
        TempGridColumn = gviewMainView.Columns("ItemStamp")

        Try
            SelectedRequisitionOrderItemStamp = SelectedRequisitionOrder
            temprowhandle = gviewMainView.LocateByDisplayText(0, TempGridColumn, SelectedRequisitionOrderItemStamp)
        Catch ex As Exception

            ' If the lookup throws, temprowhandle keeps its initial 0. The stamp is then taken
            ' from the focused data row, and row 0 is focused below.
            If gviewMainView.FocusedRowHandle <> Int32.MinValue Then
                Try
                    SelectedRequisitionOrderItemStamp = gviewMainView.GetFocusedDataRow.Item("ItemStamp").ToString
                    frmZALVINIA.ZALVINIA.Frames("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = SelectedRequisitionOrderItemStamp
                Catch f As Exception

                End Try
            End If
        End Try

        If temprowhandle <> Int32.MinValue Then
            gviewMainView.FocusedRowHandle = temprowhandle
        End If
    End Sub

    ''' <summary>
    ''' Sets every action's state from the year mode, the database system, the current selection and
    ''' the access rights, in that order. Access checks can only narrow what the selection allowed,
    ''' because GetAccessGranted is consulted only for controls that are still enabled or visible.
    ''' </summary>
    Private Sub procSetUpButtons()
        If rbtgroupYears.SelectedIndex = 0 Then
            cmbchkSelectedYears.Enabled = False
        Else
            cmbchkSelectedYears.Enabled = True
        End If

        ' On Office systems the Not sent box is cleared and disabled each time this runs.
        ' chkAll_CheckedChanged also leaves it unchecked there.
        If frmZALVINIA.ZALVINIA.DBSystem = "Office" Then
            chkNotSent.CheckState = False
            chkNotSent.Enabled = False
        End If

        ' With no selection, only New stays enabled. Delete is hidden rather than disabled, and
        ' the popup menu items mirror the buttons.
        If SelectedRequisitionOrderItemStamp = "" Then
            cbtView.Enabled = False
            cbtNew.Enabled = True
            cbtEdit.Enabled = False
            cbtCancel.Enabled = False
            cbtDelete.Visible = False

            'popup menu
            popmnuRequisitionOrders.Items("ViewRequisitionOrder").Enabled = False
            popmnuRequisitionOrders.Items("NewRequisitionOrder").Enabled = True
            popmnuRequisitionOrders.Items("EditRequisitionOrder").Enabled = False
            popmnuRequisitionOrders.Items("CancelRequisitionOrder").Enabled = False
            popmnuRequisitionOrders.Items("DeleteRequisitionOrder").Visible = False
        Else
            cbtView.Enabled = True
            cbtNew.Enabled = True
            cbtEdit.Enabled = True

            ' With a selection, View, New, Edit and Delete are all offered. Cancel depends on the
            ' focused order's sending status, checked below.
            cbtDelete.Visible = True

            'popup menu
            popmnuRequisitionOrders.Items("ViewRequisitionOrder").Enabled = True
            popmnuRequisitionOrders.Items("NewRequisitionOrder").Enabled = True
            popmnuRequisitionOrders.Items("EditRequisitionOrder").Enabled = True

            popmnuRequisitionOrders.Items("DeleteRequisitionOrder").Visible = True

            ' Cancel is offered only when SendingStatus is exactly "Not sent"; "Sent" and "Sent
            ' fixed" orders disable it. The row is read by the focused data source index, so the
            ' list must already match the grid.
            If RequisitionOrdersList(gviewMainView.GetFocusedDataSourceRowIndex).SendingStatus = "Not sent" Then
                cbtCancel.Enabled = True
                'popup menu
                popmnuRequisitionOrders.Items("CancelRequisitionOrder").Enabled = True
            Else
                cbtCancel.Enabled = False
                'popup menu
                popmnuRequisitionOrders.Items("CancelRequisitionOrder").Enabled = False
            End If
        End If


        ' Each check passes an action name under "RequisitionOrdersManager", the user's access
        ' level and the vessels connection string. A control that is already off is never turned
        ' on here.
        If cbtNew.Enabled = True Then
            cbtNew.Enabled = GetAccessGranted("RequisitionOrdersManager", "NewRequisitionOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtEdit.Enabled = True Then
            cbtEdit.Enabled = GetAccessGranted("RequisitionOrdersManager", "EditRequisitionOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtCancel.Enabled = True Then
            cbtCancel.Enabled = GetAccessGranted("RequisitionOrdersManager", "CancelRequisitionOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtDelete.Visible = True Then
            cbtDelete.Visible = GetAccessGranted("RequisitionOrdersManager", "DeleteRequisitionOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        ' The popup menu items repeat the same four access checks as the buttons above.
        If popmnuRequisitionOrders.Items("NewRequisitionOrder").Enabled = True Then
            popmnuRequisitionOrders.Items("NewRequisitionOrder").Enabled = GetAccessGranted("RequisitionOrdersManager", "NewRequisitionOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuRequisitionOrders.Items("EditRequisitionOrder").Enabled = True Then
            popmnuRequisitionOrders.Items("EditRequisitionOrder").Enabled = GetAccessGranted("RequisitionOrdersManager", "EditRequisitionOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuRequisitionOrders.Items("CancelRequisitionOrder").Enabled = True Then
            popmnuRequisitionOrders.Items("CancelRequisitionOrder").Enabled = GetAccessGranted("RequisitionOrdersManager", "CancelRequisitionOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuRequisitionOrders.Items("DeleteRequisitionOrder").Available = True Then
            popmnuRequisitionOrders.Items("DeleteRequisitionOrder").Visible = GetAccessGranted("RequisitionOrdersManager", "DeleteRequisitionOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

    ''' <summary>
    ''' "All departments" only empties the combo. Any other value loads that company department's
    ''' general departments, with "All departments" placed first so that index 0 means no department
    ''' filter.
    ''' </summary>
    Private Sub procRefreshCmbGeneralDepartments(ByVal CompanyDepartment As String)
        Select Case CompanyDepartment
            Case "All departments"
                cmbGeneralDepartment.Properties.Items.Clear()

            Case Else
                cmbGeneralDepartment.Properties.Items.Clear()
                Dim GeneralDepartmentsList As New clsMAGeneralDepartmentList(CompanyDepartment, Vessel.VesselsConnectionString)
                cmbGeneralDepartment.Properties.Items.Add("All departments")
                For i = 0 To GeneralDepartmentsList.Count - 1
                    cmbGeneralDepartment.Properties.Items.Add(GeneralDepartmentsList(i).GeneralDepartmentTitle)
                Next
        End Select
    End Sub

    Private Sub procRefreshCmbYears()
        ' With an empty database connection string, nothing runs and the year items stay as they
        ' were.
        If Vessel.DatabaseConnectionString <> "" Then
            cmbchkSelectedYears.Properties.Items.Clear()
            Dim conn As New SqlConnection(Vessel.DatabaseConnectionString)
            ' Only non-deleted headers count, and years are listed newest first. For example,
            ' orders issued in 2021, 2023 and 2023 give the items "2023" and "2021".
            Dim sql As String = "SELECT DISTINCT DATEPART(yyyy, ROH_DateIssue) as ROYear FROM ROHeaders WHERE ROH_IsDeleted='False' ORDER BY ROYear DESC"
            Dim cmd As New SqlCommand(sql, conn)
            Dim rd As SqlDataReader

            Try
                conn.Open()
                rd = cmd.ExecuteReader
                While rd.Read
                    ' Headers without an issue date yield a null year, and those rows add no item.
                    If rd("ROYear") IsNot DBNull.Value Then
                        cmbchkSelectedYears.Properties.Items.Add(rd("ROYear").ToString)
                    End If
                End While
                ' The reader and the connection are closed only on the success path; the Catch
                ' below handles the failure path.
                rd.Close()
                conn.Close()

            Catch ex As Exception
                ' On any error the connection is closed, and years added before the error remain
                ' in the list.
                conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Restores the filters from a key under HKCU whose name ends in the user's signature. If the
    ''' key is missing, it is created and seeded with defaults: Not sent and Sent on, Filed,
    ''' Canceled and All off, all departments, all priority and all years. Both branches then read
    ''' the values the same way.
    ''' </summary>
    Private Sub procRegistryLoad()
        RegistryCheck()
        Dim rKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\RequisitionOrders" & frmZALVINIA.ZALVINIA.User.UserSignature)
        If IsNothing(rKey) = True Then
            rKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\RequisitionOrders" & frmZALVINIA.ZALVINIA.User.UserSignature)
            ' Seeded flags are stored as the integers 1 and 0, while procRegistrySave stores the
            ' strings "True" and "False". Both convert to Boolean when they are assigned to
            ' Checked.
            If rKey.GetValue("Not sent") Is Nothing Then
                rKey.SetValue("Not sent", 1)
            End If
            If rKey.GetValue("Sent") Is Nothing Then
                rKey.SetValue("Sent", 1)
            End If
            If rKey.GetValue("Filed") Is Nothing Then
                rKey.SetValue("Filed", 0)
            End If
            If rKey.GetValue("Canceled") Is Nothing Then
                rKey.SetValue("Canceled", 0)
            End If
            If rKey.GetValue("All") Is Nothing Then
                rKey.SetValue("All", 0)
            End If
            If rKey.GetValue("GeneralDepartment") Is Nothing Then
                rKey.SetValue("GeneralDepartment", "All departments")
            End If
            If rKey.GetValue("Priority") Is Nothing Then
                rKey.SetValue("Priority", "All priority")
            End If
            If rKey.GetValue("TypeYears") Is Nothing Then
                rKey.SetValue("TypeYears", "AllYears")
            End If
            If rKey.GetValue("ValueYears") Is Nothing Then
                rKey.SetValue("ValueYears", "")
            End If

            ' The default True applies only when a value is absent; after the seeding above, every
            ' value is present.
            chkNotSent.Checked = rKey.GetValue("Not sent", True)
            chkSent.Checked = rKey.GetValue("Sent", True)
            chkFiled.Checked = rKey.GetValue("Filed", True)
            chkCanceled.Checked = rKey.GetValue("Canceled", True)
            chkAll.Checked = rKey.GetValue("All", True)
            cmbGeneralDepartment.Text = rKey.GetValue("GeneralDepartment", True)
            cmbPriority.Text = rKey.GetValue("Priority", True)
            ' A TypeYears value other than the two handled here leaves the radio group at the
            ' index 0 set by the constructor.
            Select Case rKey.GetValue("TypeYears", "AllYears")
                Case "AllYears"
                    rbtgroupYears.SelectedIndex = 0
                    cmbchkSelectedYears.Enabled = False
                    cmbchkSelectedYears.Text = ""
                Case "SelectedYears"
                    ' Setting index 1 fires rbtgroupYears_SelectedIndexChanged, which unchecks
                    ' every year. That is why the saved years are checked only after this line.
                    rbtgroupYears.SelectedIndex = 1
                    cmbchkSelectedYears.Enabled = True
                    Dim auxValueYears As New ArrayList
                    ' ValueYears holds the '#'-joined text written by procRegistrySave, such as
                    ' "2023#2021#", and is passed to ParseStringToArray with "#" as the separator.
                    auxValueYears = ParseStringToArray(rKey.GetValue("ValueYears", ""), "#")
                    For x = 0 To auxValueYears.Count - 1
                        ' A saved year no longer among the items loaded by
                        ' procRefreshCmbYears is skipped.
                        Dim yearItem = cmbchkSelectedYears.Properties.Items.Item(auxValueYears(x).ToString)
                        If yearItem IsNot Nothing Then yearItem.CheckState = CheckState.Checked
                    Next
            End Select

        Else
            ' For an existing key, the values are read exactly as in the branch above.
            chkNotSent.Checked = rKey.GetValue("Not sent", True)
            chkSent.Checked = rKey.GetValue("Sent", True)
            chkFiled.Checked = rKey.GetValue("Filed", True)
            chkCanceled.Checked = rKey.GetValue("Canceled", True)
            chkAll.Checked = rKey.GetValue("All", True)
            cmbGeneralDepartment.Text = rKey.GetValue("GeneralDepartment", True)
            cmbPriority.Text = rKey.GetValue("Priority", True)
            Select Case rKey.GetValue("TypeYears", "AllYears")
                Case "AllYears"
                    rbtgroupYears.SelectedIndex = 0
                    cmbchkSelectedYears.Enabled = False
                    cmbchkSelectedYears.Text = ""
                Case "SelectedYears"
                    rbtgroupYears.SelectedIndex = 1
                    cmbchkSelectedYears.Enabled = True
                    Dim auxValueYears As New ArrayList
                    auxValueYears = ParseStringToArray(rKey.GetValue("ValueYears", ""), "#")
                    For x = 0 To auxValueYears.Count - 1
                        Dim yearItem = cmbchkSelectedYears.Properties.Items.Item(auxValueYears(x).ToString)
                        If yearItem IsNot Nothing Then yearItem.CheckState = CheckState.Checked
                    Next
            End Select

        End If
        ' The key is closed in both branches, whether it was opened or newly created.
        rKey.Close()
    End Sub

    ''' <summary>
    ''' Creates or opens the same per-user key and overwrites each filter value. ValueYears is
    ''' written only in SelectedYears mode, so switching to all years keeps the last saved year list
    ''' for a later restore.
    ''' </summary>
    Private Sub procRegistrySave()
        Dim rKey As RegistryKey
        rKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\RequisitionOrders" & frmZALVINIA.ZALVINIA.User.UserSignature)
        rKey.SetValue("Not sent", chkNotSent.Checked)
        rKey.SetValue("Sent", chkSent.Checked)
        rKey.SetValue("Filed", chkFiled.Checked)
        rKey.SetValue("Canceled", chkCanceled.Checked)
        rKey.SetValue("All", chkAll.Checked)
        rKey.SetValue("GeneralDepartment", cmbGeneralDepartment.Text)
        rKey.SetValue("Priority", cmbPriority.Text)
        If rbtgroupYears.SelectedIndex = 0 Then
            rKey.SetValue("TypeYears", "AllYears")
        Else
            rKey.SetValue("TypeYears", "SelectedYears")
            Dim valueyears As String = ""
            For j As Integer = 0 To cmbchkSelectedYears.Properties.Items.Count - 1
                If cmbchkSelectedYears.Properties.Items(j).CheckState = CheckState.Checked Then
                    ' Every checked year is followed by "#", so checked 2023 and 2021 are saved as
                    ' "2023#2021#". When no year is checked, an empty string is saved.
                    valueyears = valueyears & cmbchkSelectedYears.Properties.Items(j).ToString & "#"
                End If
            Next
            rKey.SetValue("ValueYears", valueyears)
        End If
        rKey.Close()
    End Sub

    ''' <summary>
    ''' Choosing all years clears the year text, and choosing selected years unchecks every year so
    ''' the choice starts from none. procSetUpButtons then enables the year combo only at index 1.
    ''' </summary>
    Private Sub rbtgroupYears_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupYears.SelectedIndexChanged
        Select Case rbtgroupYears.SelectedIndex
            Case 0
                cmbchkSelectedYears.Text = ""

            Case 1
                For i = 0 To cmbchkSelectedYears.Properties.Items.Count - 1
                    cmbchkSelectedYears.Properties.Items(i).CheckState = CheckState.Unchecked
                Next

        End Select

        Call procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Checking All turns on every status box, except Not sent on Office systems. Unchecking All
    ''' changes nothing, and unchecking any single box below unchecks All.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        If chkAll.Checked = True Then
            If frmZALVINIA.ZALVINIA.DBSystem <> "Office" Then
                chkNotSent.Checked = True
            End If
            chkSent.Checked = True
            chkFiled.Checked = True
            chkCanceled.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The handlers for Sent, Filed and Canceled follow the same rule: clearing the box clears All,
    ''' while checking it leaves All unchanged.
    ''' </summary>
    Private Sub chkNotSent_CheckedChanged(sender As Object, e As EventArgs) Handles chkNotSent.CheckedChanged
        If chkNotSent.Checked = False Then
            chkAll.Checked = False
        End If
    End Sub

    Private Sub chkSent_CheckedChanged(sender As Object, e As EventArgs) Handles chkSent.CheckedChanged
        If chkSent.Checked = False Then
            chkAll.Checked = False
        End If
    End Sub

    Private Sub chkFiled_CheckedChanged(sender As Object, e As EventArgs) Handles chkFiled.CheckedChanged
        If chkFiled.Checked = False Then
            chkAll.Checked = False
        End If
    End Sub

    Private Sub chkCanceled_CheckedChanged(sender As Object, e As EventArgs) Handles chkCanceled.CheckedChanged
        If chkCanceled.Checked = False Then
            chkAll.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The filters take effect only when this button is clicked, not when a box or combo changes.
    ''' The wait form is shown only for the duration of the reload.
    ''' </summary>
    Private Sub cbtSearchAllCriteria_Click(sender As Object, e As EventArgs) Handles cbtSearchAllCriteria.Click
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        Call GetDataRequisitionOrders(False)
        SplashScreenManager.CloseForm()
    End Sub

    ''' <summary>
    ''' Fills the unbound grid columns from the list item at the row's list source index. Each field
    ''' is set only on get-data calls. A status combination that none of the cases below matches
    ''' leaves e.Value unset, so the cell stays empty.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        Dim Row As clsRORequisitionOrderHeader = RequisitionOrdersList.Item(e.ListSourceRowIndex)

        ' Icons are taken from imlIML by index. Index 3 is used for the false case in both flag
        ' columns.
        If (e.Column.FieldName = "mycolIsMonit") And (e.IsGetData = True) Then
            If Row.IsMonit = True Then
                e.Value = imlIML.Images(22)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If

        If (e.Column.FieldName = "mycolIsUrgent") And (e.IsGetData = True) Then
            If Row.IsUrgent = True Then
                e.Value = imlIML.Images(7)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If

        If (e.Column.FieldName = "mycolStatusGeneral") And (e.IsGetData = True) Then
            ' Active orders take their icon from SendingStatus. Canceled and Filed orders get
            ' their own icon regardless of their sending status.
            Select Case Row.OrderStatus
                Case "Active"
                    Select Case Row.SendingStatus
                        Case "Not sent"
                            e.Value = imlIML.Images(11)
                        Case "Sent"
                            e.Value = imlIML.Images(12)
                        Case "Sent fixed"
                            e.Value = imlIML.Images(15)
                    End Select

                Case "Canceled"
                    e.Value = imlIML.Images(13)

                Case "Filed"
                    e.Value = imlIML.Images(14)

            End Select
        End If

        If (e.Column.FieldName = "mycolStatusCopleted") And (e.IsGetData = True) Then
            ' Any ReceivingStatus other than these three leaves the cell empty.
            Select Case Row.ReceivingStatus
                Case "Not received"
                    e.Value = imlIML.Images(5)
                Case "Partly received"
                    e.Value = imlIML.Images(21)
                Case "Completed"
                    e.Value = imlIML.Images(6)
            End Select
        End If

        If (e.Column.FieldName = "mycolDateSending") And (e.IsGetData = True) Then
            ' The sending date is shown only once an order is "Sent" or "Sent fixed"; for example,
            ' a "Not sent" order shows "-".
            If (Row.SendingStatus = "Sent") Or (Row.SendingStatus = "Sent fixed") Then
                e.Value = Row.DateSending.ToShortDateString
            Else
                e.Value = "-"
            End If
        End If

        If (e.Column.FieldName = "mycolTechnicalManager") And (e.IsGetData = True) Then
            ' Shows the technical manager's contact person. This column is hidden on Ship systems
            ' in Load.
            e.Value = Row.TechnicalManager.ContactPerson
        End If

    End Sub

    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick
        ' Edit is preferred when it is allowed. If Edit is disabled by the selection or by access
        ' rights, a double click falls back to View, and it does nothing when both are off.
        If cbtEdit.Enabled = True Then
            Call procEditRequisitionOrder()
        ElseIf cbtView.Enabled = True Then
            Call procViewRequisitionOrder()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the stamp and the frame key in step with the focused row, clearing both when no row is
    ''' focused, and then resets the buttons.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If gviewMainView.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            SelectedRequisitionOrderItemStamp = RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedRequisitionOrderItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = SelectedRequisitionOrderItemStamp

        Call procSetUpButtons()
    End Sub

    Private Sub gboxRequisitionOrders_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxRequisitionOrders.CustomButtonClick
        ' Header buttons are told apart by visible index: 0 opens help and 1 prints the grid.
        Select Case e.Button.Properties.VisibleIndex

            Case 0
                ' "Help viewer" opens frmHelp only when ManageFrame grants a "Help" frame, while
                ' "Web browser" starts the help file through the shell. Only English and Polish
                ' choose a file; any other language leaves it unset.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            Dim dlg As New frmHelp
                            dlg.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            dlg.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' An on-line setting falls back to the local server when
                                    ' TestInternetConnection returns False.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        dlg.HelpFilesLocation = "Local server"
                                    Else
                                        dlg.HelpFilesLocation = "On-line"
                                    End If
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            dlg.HelpFile = "10000_RequisitionOrders.html"
                                        Case "Polish"
                                            dlg.HelpFile = "10000_RequisitionOrdersPOL.html"
                                    End Select

                                Case "Local server"
                                    dlg.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            dlg.HelpFile = "10000_RequisitionOrders.html"
                                        Case "Polish"
                                            dlg.HelpFile = "10000_RequisitionOrdersPOL.html"
                                    End Select
                            End Select

                            dlg.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The on-line directory is placed between a web prefix and
                                        ' the file name to form the address.
                                        Call Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "10000_RequisitionOrders.html")
                                    Case "Polish"
                                        Call Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "10000_RequisitionOrdersPOL.html")
                                End Select

                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Call Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "10000_RequisitionOrders.html")
                                    Case "Polish"
                                        Call Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "10000_RequisitionOrdersPOL.html")
                                End Select
                        End Select
                End Select

            Case 1
                ' The current cursor is saved and then restored around building the document and
                ' opening the preview.
                Dim myCursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor

                PrintableComponentLinkRequisitionOrder.CreateDocument()
                ' AutoFitToPagesWidth = 1 scales the printed grid so it fits one page wide.
                PrintableComponentLinkRequisitionOrder.PrintingSystem.Document.AutoFitToPagesWidth = 1
                PrintableComponentLinkRequisitionOrder.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

                Cursor.Current = myCursor

        End Select
    End Sub

    ''' <summary>
    ''' Stores the focused stamp in the frame key and asks for this vessel's "RODLG" frame. If the
    ''' frame is granted, it loads that order and marks it read for this system and for the
    ''' technical manager by the user's name. It then reloads the grid with the order still focused
    ''' and shows the dialog in View mode, owned by this form.
    ''' </summary>
    Private Sub procViewRequisitionOrder()
        If gviewMainView.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            SelectedRequisitionOrderItemStamp = RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedRequisitionOrderItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = SelectedRequisitionOrderItemStamp

        Dim response As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "RODLG" & Vessel.ItemStamp, 1, "View")
        ' On the frame's first instance, if it has no keys yet, an empty "gridROItems" key is
        ' added. This happens whether or not the frame was granted.
        If frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).OpenedInstances = 1 Then
            If (frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0) Then
                frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridROItems", New clsItemSelectedKey("gridROItems", "", False))
            End If
        End If

        If response = True Then
            Dim ROHeader As clsRORequisitionOrderHeader
            ROHeader = New clsRORequisitionOrderHeader(Vessel, SelectedRequisitionOrderItemStamp, True, False)

            ROHeader.SetAsReaded(Vessel.DBSystem)
            ROHeader.SetAsReadedTechnicalManager(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName)
            ' RefreshData in Edit mode reloads the grid after the read marks are written and
            ' refocuses the order by its stamp.
            Call RefreshData(frmZALVINIA.ZALVINIA.Frames("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey, "Edit")

            Dim dlg As New dlgRequisitionOrderNewEdit(ROHeader, Vessel, "View", "RequisitionOrdersManager")
            dlg.Show(Me)
        Else
            ' Shown when ManageFrame returns False. The same message appears in the New and Edit
            ' paths.
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub procNewRequisitionOrder()
        Dim response As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "RODLG" & Vessel.ItemStamp, 1, "New")
        If frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).OpenedInstances = 1 Then
            If (frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0) Then
                frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridROItems", New clsItemSelectedKey("gridROItems", "", False))
            End If
        End If
        If response = True Then
            ' The new header is built from the vessel, "Consumables" and the vessel's database
            ' language, and is handed to the dialog in New mode.
            Dim ROHeader As clsRORequisitionOrderHeader = New clsRORequisitionOrderHeader(Vessel, "Consumables", Vessel.VesselStatus.DBLanguage, False)

            Dim dlg As New dlgRequisitionOrderNewEdit(ROHeader, Vessel, "New", "RequisitionOrdersManager", True)
            dlg.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as procViewRequisitionOrder, including the read marks and the
    ''' Edit-mode refresh. The difference is that the frame is requested with "Edit" and the dialog
    ''' opens in Edit mode.
    ''' </summary>
    Private Sub procEditRequisitionOrder()
        If gviewMainView.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            SelectedRequisitionOrderItemStamp = RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedRequisitionOrderItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = SelectedRequisitionOrderItemStamp

        Dim response As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "RODLG" & Vessel.ItemStamp, 1, "Edit")
        If frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).OpenedInstances = 1 Then
            If (frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0) Then
                frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridROItems", New clsItemSelectedKey("gridROItems", "", False))
            End If
        End If

        If response = True Then
            Dim ROHeader As clsRORequisitionOrderHeader
            ROHeader = New clsRORequisitionOrderHeader(Vessel, SelectedRequisitionOrderItemStamp, True, False)

            ROHeader.SetAsReaded(Vessel.DBSystem)
            ROHeader.SetAsReadedTechnicalManager(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName)

            Call RefreshData(frmZALVINIA.ZALVINIA.Frames("ROMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey, "Edit")
            Dim dlg As New dlgRequisitionOrderNewEdit(ROHeader, Vessel, "Edit", "RequisitionOrdersManager")
            dlg.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The focused order is deleted only after confirmation, and only when UpdateDelete returns 1.
    ''' Any other result, or a No answer, shows the same "not deleted" message. After a delete,
    ''' RefreshData in Delete mode selects whichever row the grid focuses in the reloaded list.
    ''' </summary>
    Private Sub procDeleteRequisitionOrder()
        If gviewMainView.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            SelectedRequisitionOrderItemStamp = RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedRequisitionOrderItemStamp = ""
        End If

        If XtraMessageBox.Show("Delete selected requisition order?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            If RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).UpdateDelete(False, "") = 1 Then
                Call RefreshData(SelectedRequisitionOrderItemStamp, "Delete")
                Call procSetUpButtons()
            Else
                XtraMessageBox.Show("Requisition order not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Requisition order not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The focused order is reloaded by its number before CanBeCanceled is read, so the check uses
    ''' current data rather than the state loaded with the list. RefreshData in Edit mode then keeps
    ''' the same order focused with its new status.
    ''' </summary>
    Private Sub procCancelRequisitionOrder()
        If gviewMainView.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            SelectedRequisitionOrderItemStamp = RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedRequisitionOrderItemStamp = ""
        End If
        If XtraMessageBox.Show("Cancel selected requisition order?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).LoadByNumber(RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).RequisitionOrderNumber, True)
            If RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).CanBeCanceled = True Then
                RequisitionOrdersList.Item(gviewMainView.GetFocusedDataSourceRowIndex).CancelRequisitionOrder()
                Call RefreshData(SelectedRequisitionOrderItemStamp, "Edit")
                Call procSetUpButtons()
            Else
                XtraMessageBox.Show("Requisition order not canceled. Only not project requisition order can be canceled", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Requisition order not canceled.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Each action has one procedure shared by its button and its popup menu item, so both paths
    ''' follow the same steps.
    ''' </summary>
    Private Sub ViewRequisitionOrder_Click(sender As Object, e As EventArgs) Handles ViewRequisitionOrder.Click
        Call procViewRequisitionOrder()
    End Sub

    Private Sub cbtView_Click(sender As Object, e As EventArgs) Handles cbtView.Click
        Call procViewRequisitionOrder()
    End Sub

    Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click
        Call procNewRequisitionOrder()
    End Sub

    Private Sub NewRequisitionOrder_Click(sender As Object, e As EventArgs) Handles NewRequisitionOrder.Click
        Call procNewRequisitionOrder()
    End Sub

    Private Sub EditRequisitionOrder_Click(sender As Object, e As EventArgs) Handles EditRequisitionOrder.Click
        Call procEditRequisitionOrder()
    End Sub

    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
        Call procEditRequisitionOrder()
    End Sub

    Private Sub DeleteRequisitionOrder_Click(sender As Object, e As EventArgs) Handles DeleteRequisitionOrder.Click
        Call procDeleteRequisitionOrder()
    End Sub

    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click
        Call procDeleteRequisitionOrder()
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Call procCancelRequisitionOrder()
    End Sub

    Private Sub CancelRequisitionOrder_Click(sender As Object, e As EventArgs) Handles CancelRequisitionOrder.Click
        Call procCancelRequisitionOrder()
    End Sub

    ''' <summary>
    ''' Clicking a RequisitionOrderNumber cell closes every owned form tagged "POPUP" and opens a
    ''' new popRO for the stamp held in SelectedRequisitionOrderItemStamp. The popup is placed 240
    ''' pixels to the right of the click. A click in any other column only closes the popups, so
    ''' this handler never leaves more than one open.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        If e.Column.FieldName = "RequisitionOrderNumber" Then
            For Each CurrentForm As Form In OwnedForms
                If CurrentForm.Tag Is "POPUP" Then
                    ' A popup that fails to close is skipped, and the loop goes on to the next
                    ' owned form.
                    Try
                        CType(CurrentForm, popRO).Close()
                    Catch ex As Exception

                    End Try
                End If
            Next

            Dim ROHeader As clsRORequisitionOrderHeader
            ROHeader = New clsRORequisitionOrderHeader(Vessel, SelectedRequisitionOrderItemStamp, True, False)

            Dim dlg As New popRO(ROHeader, Vessel, "View", "RequisitionOrdersManager", e.X + 240, e.Y) With {.Tag = "POPUP"}
            dlg.Show(Me)

        Else
            For Each CurrentForm As Form In OwnedForms
                If CurrentForm.Tag Is "POPUP" Then
                    Try
                        CType(CurrentForm, popRO).Close()
                    Catch ex As Exception

                    End Try
                End If
            Next

        End If
    End Sub
End Class
