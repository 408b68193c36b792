' Lists the general departments read through the vessels connection string in a grid, and lets the
' user view, add, edit and delete them through owned dialogs, plus help and print buttons on the
' group box. The list is loaded into clsMAGeneralDepartmentList and bound as the grid's data
' source. The focused row's ItemStamp is kept in SelectedGeneralDepartmentItemStamp, which drives
' which buttons and menu items are enabled and is mirrored into the main form's frame record for
' this manager. Add, edit and view open a non-modal dialog owned by this form. RefreshData is the
' public entry for pushing changes back into the in-memory list and grid by stamp and mode.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Public Class frmGeneralDepartmentsManager
    ''' <summary>
    ''' Set to True in the constructor; not read or changed anywhere else in this class.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the start of construction until the end of Load, so it spans the initial data load
    ''' and button setup.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' Passed to every list and department object this form creates, and to each dialog it opens,
    ''' so they all work against the same database.
    ''' </summary>
    Private VesselsConnectionString As String = ""
    ''' <summary>
    ''' ItemStamp of the focused department, or an empty string for no selection; procSetUpButtons
    ''' treats the empty string as "nothing selected" and disables Edit, Delete and View.
    ''' </summary>
    Public SelectedGeneralDepartmentItemStamp As String = ""
    Dim GeneralDepartmentsList As clsMAGeneralDepartmentList
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' The wait form is shown here and only closed at the end of Load, so it stays up across the
    ''' department list being loaded.
    ''' </summary>
    Public Sub New(ByVal relVesselsConnectionString As String)
        Me.flagLoadingData = True

        ' To wywołanie jest wymagane przez projektanta.
        InitializeComponent()

        ' Dodaj jakikolwiek kod inicjujący po wywołaniu procedury InitializeComponent().

        GetFormSize(Me, False)
        ' Set before any data work, so the flag is already True once Load runs.
        Me.flagCanClose = True
        Me.VesselsConnectionString = relVesselsConnectionString

        Me.Text = "General departments manager"

        ' Paired with CloseForm in Load; if Load is never reached the wait form stays open.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' Gives the field a list before Load runs; procGetData replaces it with a fresh one during
        ' Load.
        GeneralDepartmentsList = New clsMAGeneralDepartmentList(Me.VesselsConnectionString)
    End Sub

    Private Sub frmGeneralDepartmentsManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub
    ''' <summary>
    ''' Saves the window size and reports the close of the GeneralDepartmentsManager frame to the
    ''' main form's frame manager.
    ''' </summary>
    Private Sub frmGeneralDepartmentsManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "GeneralDepartmentsManager", 1, "View")
    End Sub

    ''' <summary>
    ''' Every dialog and popup here is shown with this form as owner, so the manager cannot close
    ''' while any of them is still open; the user must close those first.
    ''' </summary>
    Private Sub frmGeneralDepartmentsManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Order matters: fonts are rescaled before GetFormSize restores the saved size, the data is
    ''' bound before the wait form closes, and buttons are set up only after a row can be focused.
    ''' </summary>
    Private Sub frmGeneralDepartmentsManager_Load(sender As Object, e As EventArgs) Handles Me.Load


        Dim g As System.Drawing.Graphics = Me.CreateGraphics()
        ' Rescales fonts when the screen is not at 96 DPI. At 120 DPI a 9 pt form font becomes 9 *
        ' 96 / 120 = 7.2 pt, while the controls scaled by 100 become 9 * 100 / 120 = 7.5 pt.
        If g.DpiX <> 96 Then
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, (Me.Font.Size * 96 / g.DpiX))
            Me.popmnuGeneralDepartments.Font = New System.Drawing.Font(Me.popmnuGeneralDepartments.Font.FontFamily, (Me.popmnuGeneralDepartments.Font.Size * 96 / g.DpiX))

            Me.gboxGeneralDepartments.AppearanceCaption.Font = New System.Drawing.Font(Me.gboxGeneralDepartments.AppearanceCaption.Font.FontFamily, (Me.gboxGeneralDepartments.AppearanceCaption.Font.Size * 100 / g.DpiX))

            Me.cbtNew.Font = New System.Drawing.Font(Me.cbtNew.Font.FontFamily, (Me.cbtNew.Font.Size * 100 / g.DpiX))
            Me.cbtEdit.Font = New System.Drawing.Font(Me.cbtEdit.Font.FontFamily, (Me.cbtEdit.Font.Size * 100 / g.DpiX))
            Me.cbtDelete.Font = New System.Drawing.Font(Me.cbtDelete.Font.FontFamily, (Me.cbtDelete.Font.Size * 100 / g.DpiX))
            Me.cbtView.Font = New System.Drawing.Font(Me.cbtView.Font.FontFamily, (Me.cbtView.Font.Size * 100 / g.DpiX))
            Me.cbtClose.Font = New System.Drawing.Font(Me.cbtClose.Font.FontFamily, (Me.cbtClose.Font.Size * 100 / g.DpiX))

            Me.gridGD.Font = New System.Drawing.Font(Me.gridGD.Font.FontFamily, (Me.gridGD.Font.Size * 100 / g.DpiX))

            Me.colGeneralDepartmentTitle.AppearanceHeader.Font = New System.Drawing.Font(Me.colGeneralDepartmentTitle.AppearanceHeader.Font.FontFamily, (Me.colGeneralDepartmentTitle.AppearanceHeader.Font.Size * 100 / g.DpiX))
            Me.colGeneralDepartmentTitle.AppearanceCell.Font = New System.Drawing.Font(Me.colGeneralDepartmentTitle.AppearanceCell.Font.FontFamily, (Me.colGeneralDepartmentTitle.AppearanceCell.Font.Size * 100 / g.DpiX))

            Me.colGeneralDepartmentLeter.AppearanceHeader.Font = New System.Drawing.Font(Me.colGeneralDepartmentLeter.AppearanceHeader.Font.FontFamily, (Me.colGeneralDepartmentLeter.AppearanceHeader.Font.Size * 100 / g.DpiX))
            Me.colGeneralDepartmentLeter.AppearanceCell.Font = New System.Drawing.Font(Me.colGeneralDepartmentLeter.AppearanceCell.Font.FontFamily, (Me.colGeneralDepartmentLeter.AppearanceCell.Font.Size * 100 / g.DpiX))

            Me.colCompanyDepartment.AppearanceHeader.Font = New System.Drawing.Font(Me.colCompanyDepartment.AppearanceHeader.Font.FontFamily, (Me.colCompanyDepartment.AppearanceHeader.Font.Size * 100 / g.DpiX))
            Me.colCompanyDepartment.AppearanceCell.Font = New System.Drawing.Font(Me.colCompanyDepartment.AppearanceCell.Font.FontFamily, (Me.colCompanyDepartment.AppearanceCell.Font.Size * 100 / g.DpiX))

            Me.colGeneralDepartmentDescription.AppearanceHeader.Font = New System.Drawing.Font(Me.colGeneralDepartmentDescription.AppearanceHeader.Font.FontFamily, (Me.colGeneralDepartmentDescription.AppearanceHeader.Font.Size * 100 / g.DpiX))
            Me.colGeneralDepartmentDescription.AppearanceCell.Font = New System.Drawing.Font(Me.colGeneralDepartmentDescription.AppearanceCell.Font.FontFamily, (Me.colGeneralDepartmentDescription.AppearanceCell.Font.Size * 100 / g.DpiX))
        End If
        ' The Graphics object was only needed to read DpiX, so it is released straight away.
        g.Dispose()

        GetFormSize(Me, False)

        Me.procGetData()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        Me.procSetUpButtons()

        Me.flagLoadingData = False
    End Sub
    ''' <summary>
    ''' Builds a fresh list from the database and rebinds the grid; used on first load.
    ''' </summary>
    Private Sub procGetData()
        Me.GeneralDepartmentsList = New clsMAGeneralDepartmentList(Me.VesselsConnectionString)
        Me.procRefreshDataGD(False)
    End Sub
    ''' <summary>
    ''' Rebinds and refreshes the grid, then copies the focused row's stamp into the selection field
    ''' and into the frame record keyed "gridGD". Any exception is swallowed, so a failed lookup
    ''' leaves whatever was assigned before the failure. The RemainSelection argument does not
    ''' change what this method does.
    ''' </summary>
    Private Sub procRefreshDataGD(ByVal RemainSelection As Boolean)
        Me.gridGD.DataSource = Me.GeneralDepartmentsList
        Me.gridGD.MainView.RefreshData()
        If Me.gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                ' The focused row is mapped to its data source index, so the stamp comes from the
                ' list item behind the row.
                Me.SelectedGeneralDepartmentItemStamp = Me.GeneralDepartmentsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("GeneralDepartmentsManager").ItemSelectedKeys("gridGD").ItemKey = Me.SelectedGeneralDepartmentItemStamp
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Applies a change to the in-memory list without reloading it all, except for New. "New"
    ''' reloads the whole list so the added record appears. "Edit" reloads only the matching item in
    ''' place. "Delete" removes the matching item. Any other mode string changes no data but still
    ''' rebinds, reselects and updates the buttons.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedGeneralDepartment As String, ByVal RefreshMode As String)
        Select Case RefreshMode
            Case "New"
                Me.GeneralDepartmentsList = New clsMAGeneralDepartmentList(Me.VesselsConnectionString)
            Case "Edit"
                ' Linear search by ItemStamp; only the first match is reloaded, and no match
                ' leaves the list unchanged.
                For i As Integer = 0 To Me.GeneralDepartmentsList.Count - 1
                    If Me.GeneralDepartmentsList(i).ItemStamp = SelectedGeneralDepartment Then
                        Me.GeneralDepartmentsList(i).LoadByItemStamp(Me.GeneralDepartmentsList(i).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                ' Removing shifts later items down, which is why the loop exits right after
                ' RemoveAt.
                For i As Integer = 0 To Me.GeneralDepartmentsList.Count - 1
                    If Me.GeneralDepartmentsList(i).ItemStamp = SelectedGeneralDepartment Then
                        Me.GeneralDepartmentsList.RemoveAt(i)
                        ' Clears the argument so a deleted stamp is never carried forward as the
                        ' selection.
                        SelectedGeneralDepartment = ""
                        Exit For
                    End If
                Next
        End Select
        ' Rebinding is needed after New because the list object itself was replaced.
        Me.gridGD.DataSource = Me.GeneralDepartmentsList
        Me.gridGD.MainView.RefreshData()
        ' For Delete the stamp of the row that now has focus is taken instead of the removed one.
        If RefreshMode <> "Delete" Then
            Me.SelectedGeneralDepartmentItemStamp = SelectedGeneralDepartment
        ElseIf Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedGeneralDepartmentItemStamp = Me.GeneralDepartmentsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedGeneralDepartmentItemStamp = ""
        End If
        ' Keeps the main form's record of the selected key for this grid in step with the stamp
        ' chosen above.
        frmZALVINIA.ZALVINIA.Frames("GeneralDepartmentsManager").ItemSelectedKeys("gridGD").ItemKey = Me.SelectedGeneralDepartmentItemStamp
        ' Moves grid focus to the chosen stamp, so after New or Edit the cursor lands on the added
        ' or edited department.
        Me.RemoteSelectGeneralDepartment(Me.SelectedGeneralDepartmentItemStamp)
        Me.procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Focuses the grid row whose ItemStamp column shows the given text, starting the search at row
    ''' handle 0.
    ''' </summary>
    Public Sub RemoteSelectGeneralDepartment(ByVal SelectedGeneralDepartment As String)
        ' Starts at 0, so if the lookup below throws, the first row is focused.
        Dim ActualTargetRowHandle As Integer = 0
        Dim colItemStamp As GridColumn = Me.gviewMainView.Columns("ItemStamp")

        Try
            Me.SelectedGeneralDepartmentItemStamp = SelectedGeneralDepartment
            ' LocateByDisplayText matches on displayed text, so the ItemStamp column must exist in
            ' the view (it may be hidden) for the search to work.
            ActualTargetRowHandle = Me.gviewMainView.LocateByDisplayText(0, colItemStamp, Me.SelectedGeneralDepartmentItemStamp)
        Catch ex As Exception
        End Try

        ' Integer.MinValue is the invalid row handle the grid returns when nothing matches; focus
        ' is left unchanged in that case.
        If ActualTargetRowHandle <> Integer.MinValue Then
            Me.gviewMainView.FocusedRowHandle = ActualTargetRowHandle
        End If
    End Sub
    ''' <summary>
    ''' Two phases: controls are first enabled or disabled by whether a row is selected, then each
    ''' Enabled control is checked against the user's access level. An access check can only turn a
    ''' control off, never back on.
    ''' </summary>
    Private Sub procSetUpButtons()
        ' With no selection, only New can stay enabled; because Edit and Delete were just
        ' disabled, their access checks below are skipped.
        If Me.SelectedGeneralDepartmentItemStamp = "" Then
            Me.cbtNew.Enabled = True
            Me.cbtEdit.Enabled = False
            Me.cbtDelete.Enabled = False
            Me.cbtView.Enabled = False
            Me.popmnuGeneralDepartments.Items("NewDepartment").Enabled = True
            Me.popmnuGeneralDepartments.Items("EditDepartment").Enabled = False
            Me.popmnuGeneralDepartments.Items("DeleteDepartment").Enabled = False
            Me.popmnuGeneralDepartments.Items("ViewDepartment").Enabled = False
            ' GetAccessGranted is called with this manager's name and the action name, the current
            ' user's access level and the main connection string.
            If Me.cbtNew.Enabled = True Then
                Me.cbtNew.Enabled = GetAccessGranted("GeneralDepartmentsManager", "NewDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            End If
            If Me.cbtEdit.Enabled = True Then
                Me.cbtEdit.Enabled = GetAccessGranted("GeneralDepartmentsManager", "EditDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            End If
            If Me.cbtDelete.Enabled = True Then
                Me.cbtDelete.Enabled = GetAccessGranted("GeneralDepartmentsManager", "DeleteDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            End If
            If Me.popmnuGeneralDepartments.Items("NewDepartment").Enabled = True Then
                Me.popmnuGeneralDepartments.Items("NewDepartment").Enabled = GetAccessGranted("GeneralDepartmentsManager", "NewDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If Me.popmnuGeneralDepartments.Items("EditDepartment").Enabled = True Then
                Me.popmnuGeneralDepartments.Items("EditDepartment").Enabled = GetAccessGranted("GeneralDepartmentsManager", "EditDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If Me.popmnuGeneralDepartments.Items("DeleteDepartment").Enabled = True Then
                Me.popmnuGeneralDepartments.Items("DeleteDepartment").Enabled = GetAccessGranted("GeneralDepartmentsManager", "DeleteDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
        Else
            Me.cbtNew.Enabled = True
            Me.cbtEdit.Enabled = True
            Me.cbtDelete.Enabled = True
            Me.cbtView.Enabled = True
            Me.popmnuGeneralDepartments.Items("NewDepartment").Enabled = True
            Me.popmnuGeneralDepartments.Items("EditDepartment").Enabled = True
            Me.popmnuGeneralDepartments.Items("DeleteDepartment").Enabled = True
            Me.popmnuGeneralDepartments.Items("ViewDepartment").Enabled = True
            If Me.cbtNew.Enabled = True Then
                Me.cbtNew.Enabled = GetAccessGranted("GeneralDepartmentsManager", "NewDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If Me.cbtEdit.Enabled = True Then
                Me.cbtEdit.Enabled = GetAccessGranted("GeneralDepartmentsManager", "EditDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If Me.cbtDelete.Enabled = True Then
                Me.cbtDelete.Enabled = GetAccessGranted("GeneralDepartmentsManager", "DeleteDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If Me.popmnuGeneralDepartments.Items("NewDepartment").Enabled = True Then
                Me.popmnuGeneralDepartments.Items("NewDepartment").Enabled = GetAccessGranted("GeneralDepartmentsManager", "NewDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If Me.popmnuGeneralDepartments.Items("EditDepartment").Enabled = True Then
                Me.popmnuGeneralDepartments.Items("EditDepartment").Enabled = GetAccessGranted("GeneralDepartmentsManager", "EditDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If Me.popmnuGeneralDepartments.Items("DeleteDepartment").Enabled = True Then
                Me.popmnuGeneralDepartments.Items("DeleteDepartment").Enabled = GetAccessGranted("GeneralDepartmentsManager", "DeleteDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes the focused row's stamp, loads that department and opens it read-only in the dialog,
    ''' owned by this form.
    ''' </summary>
    Private Sub procViewGeneralDepartment()
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedGeneralDepartmentItemStamp = Me.GeneralDepartmentsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedGeneralDepartmentItemStamp = ""
        End If
        ' The main form's frame manager decides whether another GENDDLG window may open; a False
        ' result blocks it and shows the info message.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "GENDDLG", 2, "View") = True Then
            Dim GeneralDepartmentToEdit As New clsMAGeneralDepartment(Me.VesselsConnectionString)
            GeneralDepartmentToEdit.LoadByItemStamp(Me.SelectedGeneralDepartmentItemStamp)
            Dim managerForm As New dlgGeneralDepartmentNewEdit(GeneralDepartmentToEdit, Me.VesselsConnectionString, "View", "GeneralDepartmentsManager")
            managerForm.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' The focused row's stamp is still recorded, but the dialog receives an empty, unloaded
    ''' department object to fill in.
    ''' </summary>
    Private Sub procNewGeneralDepartment()
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedGeneralDepartmentItemStamp = Me.GeneralDepartmentsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedGeneralDepartmentItemStamp = ""
        End If
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "GENDDLG", 2, "New") = True Then
            Dim GeneralDepartmentToEdit As New clsMAGeneralDepartment(Me.VesselsConnectionString)
            Dim managerForm As New dlgGeneralDepartmentNewEdit(GeneralDepartmentToEdit, Me.VesselsConnectionString, "New", "GeneralDepartmentsManager")
            managerForm.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as View, but the dialog opens in "Edit" mode.
    ''' </summary>
    Private Sub procEditGeneralDepartment()
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedGeneralDepartmentItemStamp = Me.GeneralDepartmentsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedGeneralDepartmentItemStamp = ""
        End If
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "GENDDLG", 2, "Edit") = True Then
            Dim GeneralDepartmentToEdit As New clsMAGeneralDepartment(Me.VesselsConnectionString)
            GeneralDepartmentToEdit.LoadByItemStamp(Me.SelectedGeneralDepartmentItemStamp)
            Dim managerForm As New dlgGeneralDepartmentNewEdit(GeneralDepartmentToEdit, Me.VesselsConnectionString, "Edit", "GeneralDepartmentsManager")
            managerForm.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, loads the focused department and deletes it. Only a return value of 1
    ''' from UpdateDelete counts as success, and then the row is removed from the in-memory list
    ''' through RefreshData. Declining the prompt and a failed delete both show the same "not
    ''' deleted" message.
    ''' </summary>
    Private Sub procDeleteGeneralDepartment()
        If XtraMessageBox.Show("Delete selected general department?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                Me.SelectedGeneralDepartmentItemStamp = Me.GeneralDepartmentsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                Me.SelectedGeneralDepartmentItemStamp = ""
            End If
            Dim GeneralDepartmentToEdit As New clsMAGeneralDepartment(Me.VesselsConnectionString)
            GeneralDepartmentToEdit.LoadByItemStamp(Me.SelectedGeneralDepartmentItemStamp)
            ' The arguments False and "" are passed unchanged to UpdateDelete; its result alone
            ' decides which branch runs.
            If GeneralDepartmentToEdit.UpdateDelete(False, "") = 1 Then
                Me.RefreshData(Me.SelectedGeneralDepartmentItemStamp, "Delete")
                Me.procSetUpButtons()
            Else
                XtraMessageBox.Show("General department not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("General department not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Edit wins over View. Because Edit may be disabled by access rights, a user without edit
    ''' rights gets the read-only dialog, and with no selection nothing opens.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick
        If Me.cbtEdit.Enabled = True Then
            Me.procEditGeneralDepartment()
        ElseIf Me.cbtView.Enabled = True Then
            Me.procViewGeneralDepartment()
        End If
    End Sub
    ''' <summary>
    ''' Single place where user navigation updates the selection stamp, the frame record and the
    ''' enabled state of the buttons.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedGeneralDepartmentItemStamp = Me.GeneralDepartmentsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedGeneralDepartmentItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("GeneralDepartmentsManager").ItemSelectedKeys("gridGD").ItemKey = Me.SelectedGeneralDepartmentItemStamp
        Me.procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Group box buttons are told apart by visible position: 0 opens help, 1 prints. Reordering or
    ''' hiding buttons changes which action runs.
    ''' </summary>
    Private Sub gboxGeneralDepartments_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxGeneralDepartments.CustomButtonClick
        Dim buttonIndex As Integer = e.Button.Properties.VisibleIndex
        Select Case buttonIndex
            Case 0
                'Help
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            Dim frmhelp As New frmHelp
                            ' The online address is built from the configured help directory, and
                            ' the local directory is passed through unchanged.
                            frmhelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                            frmhelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' Falls back to the local help copy when the online help is
                                    ' configured but the internet test fails.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        frmhelp.HelpFilesLocation = "Local server"
                                    Else
                                        frmhelp.HelpFilesLocation = "On-line"
                                    End If
                                    ' Only English and Polish set a help file; any other language
                                    ' leaves HelpFile unset on the help form.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmhelp.HelpFile = "8000_GeneralDepartments.html"
                                        Case "Polish"
                                            frmhelp.HelpFile = "8000_GeneralDepartmentsPOL.html"
                                    End Select
                                Case "Local server"
                                    frmhelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmhelp.HelpFile = "8000_GeneralDepartments.html"
                                        Case "Polish"
                                            frmhelp.HelpFile = "8000_GeneralDepartmentsPOL.html"
                                    End Select
                            End Select
                            frmhelp.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    ' Browser mode runs no internet test, so the online page is opened even when
                    ' offline.
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/8000_GeneralDepartments.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/8000_GeneralDepartmentsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The local directory is concatenated directly with the
                                        ' file name, so it must already end with a path separator.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "8000_GeneralDepartments.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "8000_GeneralDepartmentsPOL.html")
                                End Select
                        End Select
                End Select
            Case 1
                'Printer
                Dim currentCursor1 As Cursor = Cursor.Current
                ' The current cursor is saved first and restored after the preview is shown.
                Cursor.Current = Cursors.WaitCursor

                Me.PrintableComponentLinkGeneralDepartments.CreateDocument()
                ' Scales the printout so the grid fits one page wide.
                Me.PrintableComponentLinkGeneralDepartments.PrintingSystem.Document.AutoFitToPagesWidth = 1
                Me.PrintableComponentLinkGeneralDepartments.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

                Cursor.Current = currentCursor1
        End Select
    End Sub
    Private Sub cbtView_Click(sender As Object, e As EventArgs) Handles cbtView.Click
        Me.procViewGeneralDepartment()
    End Sub
    Private Sub ViewDepartment_Click(sender As Object, e As EventArgs) Handles ViewDepartment.Click
        Me.procViewGeneralDepartment()
    End Sub
    Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click
        Me.procNewGeneralDepartment()
    End Sub
    Private Sub NewDepartment_Click(sender As Object, e As EventArgs) Handles NewDepartment.Click
        Me.procNewGeneralDepartment()
    End Sub
    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
        Me.procEditGeneralDepartment()
    End Sub
    Private Sub EditDepartment_Click(sender As Object, e As EventArgs) Handles EditDepartment.Click
        Me.procEditGeneralDepartment()
    End Sub
    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click
        Me.procDeleteGeneralDepartment()
    End Sub
    Private Sub DeleteDepartment_Click(sender As Object, e As EventArgs) Handles DeleteDepartment.Click
        Me.procDeleteGeneralDepartment()
    End Sub

    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking a title cell replaces any open popup with a new one for the current department,
    ''' placed at the click coordinates. Clicking any other cell only closes open popups.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        If e.Column.FieldName = "GeneralDepartmentTitle" Then
            For Each Frm As Form In Me.OwnedForms
                ' Only owned forms tagged "POPUP" are closed, so open New/Edit/View dialogs are
                ' left alone; a failed close is ignored.
                If Frm.Tag Is "POPUP" Then
                    Try
                        CType(Frm, popGeneralDepartment).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next

            Dim GeneralDepartment As New clsMAGeneralDepartment(Me.VesselsConnectionString)
            ' Loads by the stamp held in SelectedGeneralDepartmentItemStamp, which
            ' FocusedRowChanged keeps in step with the focused row.
            GeneralDepartment.LoadByItemStamp(Me.SelectedGeneralDepartmentItemStamp)
            Dim PopUp As New popGeneralDepartment(GeneralDepartment, Me.VesselsConnectionString, "View", "GeneralDepartmentsManager", e.X, e.Y)
            ' The tag is what lets the loops above find and close this popup on the next click.
            PopUp.Tag = "POPUP"
            PopUp.Show(Me)
        Else
            For Each Frm As Form In Me.OwnedForms
                If Frm.Tag Is "POPUP" Then
                    Try
                        CType(Frm, popGeneralDepartment).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next
        End If
    End Sub
End Class
