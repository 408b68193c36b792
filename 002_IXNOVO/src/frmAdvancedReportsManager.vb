' Shows one vessel's advanced reports in a grid and lets the user create, edit, view and delete
' them through dlgAdvancedReportNewEdit windows owned by this form. The constructor loads
' clsMAAdvancedReportList from the vessel's database connection, and Load binds it to the grid and
' sets the commands. The public RefreshData patches that list after a change and refocuses the
' affected row through RemoteSelectAdvancedReport. SelectedAdvancedReportItemStamp is the shared
' state: focus changes, commands and refreshes write it, procSetUpButtons reads it, and it is
' mirrored into the frmZALVINIA frame entry "ADVREP" plus the vessel stamp under key "gridAR". The
' form will not close while an owned window is open, and on close it saves its size and releases
' that frame.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.XtraSplashScreen

Public Class frmAdvancedReportsManager

    'local variables

    Public flagCanClose As Boolean = False

    ''' <summary>
    ''' True from the start of construction until Load has bound the data and set up the buttons.
    ''' </summary>
    Public flagLoadingData As Boolean = False

    ''' <summary>
    ''' ItemStamp of the report currently in focus; an empty string means nothing is selected, and
    ''' procSetUpButtons then disables Edit, Delete and View.
    ''' </summary>
    Public SelectedAdvancedReportItemStamp As String = ""

    'identity variables

    Private Vessel As clsVessel

    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' Bound directly as the grid data source, so a grid data source row index is also an index
    ''' into this list.
    ''' </summary>
    Private AdvancedReportsList As clsMAAdvancedReportList

    Public Sub New(ByVal relVessel As clsVessel)

        flagLoadingData = True

        InitializeComponent()

        Call modCom.GetFormSize(Me, False)

        flagCanClose = True

        Vessel = relVessel

        Me.Text = Vessel.VesselName & " - advanced reports manager"

        ' The wait form stays up only while the report list is read from the database.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        AdvancedReportsList = New clsMAAdvancedReportList(Vessel.DatabaseConnectionString)

        SplashScreenManager.CloseForm()

    End Sub

    Private Sub frmAdvancedReportsManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        Call frmZALVINIA.Refresh()

    End Sub

    ''' <summary>
    ''' Releases the frame under the same "ADVREP" key whose "gridAR" selection key this form keeps
    ''' updating.
    ''' </summary>
    Private Sub frmAdvancedReportsManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Call SaveFormSize(Me, Nothing)

        Call frmZALVINIA.ZALVINIA.ManageFrame("Close", "ADVREP" & Vessel.ItemStamp, 1, "View")

    End Sub

    ''' <summary>
    ''' Owned forms are the dialogs opened with Show(Me), so the manager stays open until every one
    ''' of them is closed.
    ''' </summary>
    Private Sub frmAdvancedReportsManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If Me.OwnedForms.Count <> 0 Then

            e.Cancel = True

        End If

    End Sub

    Private Sub frmAdvancedReportsManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'change font size to 96 DPI from default 120 DPI

        Dim screen As Graphics = Me.CreateGraphics

        ' At 120 DPI the form and menu fonts scale by 96/120 = 0.8, so 10 pt becomes 8 pt.
        If screen.DpiX <> 96 Then

            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96 / screen.DpiX)

            popmnuAdvancedReports.Font = New Font(popmnuAdvancedReports.Font.FontFamily, popmnuAdvancedReports.Font.Size * 96 / screen.DpiX)

            ' The controls from here down scale by 100/DpiX instead, so at 120 DPI a 10 pt font
            ' becomes about 8.33 pt.
            gboxAdvancedReports.AppearanceCaption.Font = New Font(gboxAdvancedReports.AppearanceCaption.Font.FontFamily, gboxAdvancedReports.AppearanceCaption.Font.Size * 100 / screen.DpiX)

            cbtNew.Font = New Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / screen.DpiX)

            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / screen.DpiX)

            cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / screen.DpiX)

            cbtView.Font = New Font(cbtView.Font.FontFamily, cbtView.Font.Size * 100 / screen.DpiX)

            cbtClose.Font = New Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / screen.DpiX)

            gridAdvancedReports.Font = New Font(gridAdvancedReports.Font.FontFamily, gridAdvancedReports.Font.Size * 100 / screen.DpiX)

            colAdvancedReportTitle.AppearanceHeader.Font = New Font(colAdvancedReportTitle.AppearanceHeader.Font.FontFamily, colAdvancedReportTitle.AppearanceHeader.Font.Size * 100 / screen.DpiX)
            colAdvancedReportTitle.AppearanceCell.Font = New Font(colAdvancedReportTitle.AppearanceCell.Font.FontFamily, colAdvancedReportTitle.AppearanceCell.Font.Size * 100 / screen.DpiX)

            colAdvancedReportFile.AppearanceHeader.Font = New Font(colAdvancedReportFile.AppearanceHeader.Font.FontFamily, colAdvancedReportFile.AppearanceHeader.Font.Size * 100 / screen.DpiX)
            colAdvancedReportFile.AppearanceCell.Font = New Font(colAdvancedReportFile.AppearanceCell.Font.FontFamily, colAdvancedReportFile.AppearanceCell.Font.Size * 100 / screen.DpiX)

            colAdvancedReportDescription.AppearanceHeader.Font = New Font(colAdvancedReportDescription.AppearanceHeader.Font.FontFamily, colAdvancedReportDescription.AppearanceHeader.Font.Size * 100 / screen.DpiX)
            colAdvancedReportDescription.AppearanceCell.Font = New Font(colAdvancedReportDescription.AppearanceCell.Font.FontFamily, colAdvancedReportDescription.AppearanceCell.Font.Size * 100 / screen.DpiX)

        End If

        screen.Dispose()

        ' Called again after the font changes, before the grid is filled.
        Call modCom.GetFormSize(Me, False)

        Call procGetData()

        ' Must follow procGetData, because the button state depends on the selection that
        ' procGetData stores.
        Call procSetUpButtons()

        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Binds the list to the grid and, if the grid has a focused row, records that row's stamp as
    ''' the selection. Any error while storing it in the frame entry is ignored, which leaves the
    ''' stamp already assigned.
    ''' </summary>
    Private Sub procGetData()

        gridAdvancedReports.DataSource = AdvancedReportsList

        gridAdvancedReports.MainView.RefreshData()

        ' Integer.MinValue is the grid's invalid row handle, which is what the grid reports when
        ' no row can take focus, for example on an empty list.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then

            Try

                SelectedAdvancedReportItemStamp = AdvancedReportsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp

                frmZALVINIA.ZALVINIA.Frames("ADVREP" & Vessel.ItemStamp).ItemSelectedKeys("gridAR").ItemKey = SelectedAdvancedReportItemStamp

            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Updates the in-memory list for a change made elsewhere instead of always reloading it. "New"
    ''' reloads the whole list, "Edit" reloads only the matching report in place, and "Delete"
    ''' removes it. Any other mode leaves the list as it is but still rebinds the grid and refocuses
    ''' the row. For "Edit" or "Delete" with a stamp that is not in the list, nothing changes.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedAdvancedReport As String, ByVal RefreshMode As String)

        Select Case RefreshMode

            Case "New"

                ' A whole reload is needed because the new record's position and stamp are not in
                ' the current list.
                AdvancedReportsList = New clsMAAdvancedReportList(Vessel.DatabaseConnectionString)

            Case "Edit"

                For i As Integer = 0 To AdvancedReportsList.Count - 1

                    If AdvancedReportsList(i).ItemStamp = SelectedAdvancedReport Then

                        AdvancedReportsList(i).LoadByItemStamp(AdvancedReportsList(i).ItemStamp)

                        Exit For

                    End If

                Next

            Case "Delete"

                For i As Integer = 0 To AdvancedReportsList.Count - 1

                    If AdvancedReportsList(i).ItemStamp = SelectedAdvancedReport Then

                        ' After the removal the loop exits at once, so the shifted indices are
                        ' never read.
                        AdvancedReportsList.RemoveAt(i)

                        SelectedAdvancedReport = ""

                        Exit For

                    End If

                Next

        End Select

        ' Rebinding and RefreshData make the grid show the changed list object or the changed
        ' items.
        gridAdvancedReports.DataSource = AdvancedReportsList

        gridAdvancedReports.MainView.RefreshData()

        ' For "Delete" the field keeps the value it already holds, and the cleared parameter is
        ' not used.
        If RefreshMode <> "Delete" Then SelectedAdvancedReportItemStamp = SelectedAdvancedReport

        frmZALVINIA.ZALVINIA.Frames("ADVREP" & Vessel.ItemStamp).ItemSelectedKeys("gridAR").ItemKey = SelectedAdvancedReportItemStamp

        ' Moves grid focus to the stored stamp, so a new or edited report ends up highlighted.
        Call RemoteSelectAdvancedReport(SelectedAdvancedReportItemStamp)

        Call procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Finds the grid row whose ItemStamp column shows the given text and focuses it. If the search
    ''' throws, rowHandle stays 0 and the first row gets focus. If no row matches, Integer.MinValue
    ''' comes back and focus is left unchanged.
    ''' </summary>
    Public Sub RemoteSelectAdvancedReport(ByVal SelectedAdvancedReport As String)

        Dim rowHandle As Integer = 0

        Dim focusedColumn As GridColumn = gviewMainView.Columns.Item("ItemStamp")

        Try

            SelectedAdvancedReportItemStamp = SelectedAdvancedReport

            ' The search starts at row handle 0 and compares display text, so the stamp must match
            ' the shown text exactly.
            rowHandle = gviewMainView.LocateByDisplayText(0, focusedColumn, SelectedAdvancedReportItemStamp)

        Catch ex As Exception

        End Try

        If rowHandle <> Integer.MinValue Then gviewMainView.FocusedRowHandle = rowHandle

    End Sub

    ''' <summary>
    ''' Enables buttons and popup menu items by selection first, then narrows New, Edit and Delete
    ''' by the user's access level. A control that is already disabled skips its access query. View
    ''' is never access-checked, so any selection enables it.
    ''' </summary>
    Private Sub procSetUpButtons()

        If SelectedAdvancedReportItemStamp = "" Then

            cbtNew.Enabled = True

            cbtEdit.Enabled = False

            cbtDelete.Enabled = False

            cbtView.Enabled = False

            popmnuAdvancedReports.Items("NewAdvancedReport").Enabled = True

            popmnuAdvancedReports.Items("EditAdvancedReport").Enabled = False

            popmnuAdvancedReports.Items("DeleteAdvancedReport").Enabled = False

            popmnuAdvancedReports.Items("ViewAdvancedReport").Enabled = False

            ' In this branch Edit and Delete are already off, so only the New checks reach
            ' GetAccessGranted.
            If cbtNew.Enabled = True Then cbtNew.Enabled = GetAccessGranted("AdvancedReportsManager", "NewAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If cbtEdit.Enabled = True Then cbtEdit.Enabled = GetAccessGranted("AdvancedReportsManager", "EditAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If cbtDelete.Enabled = True Then cbtDelete.Enabled = GetAccessGranted("AdvancedReportsManager", "DeleteAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuAdvancedReports.Items("NewAdvancedReport").Enabled = True Then popmnuAdvancedReports.Items("NewAdvancedReport").Enabled = GetAccessGranted("AdvancedReportsManager", "NewAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuAdvancedReports.Items("EditAdvancedReport").Enabled = True Then popmnuAdvancedReports.Items("EditAdvancedReport").Enabled = GetAccessGranted("AdvancedReportsManager", "EditAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuAdvancedReports.Items("DeleteAdvancedReport").Enabled = True Then popmnuAdvancedReports.Items("DeleteAdvancedReport").Enabled = GetAccessGranted("AdvancedReportsManager", "DeleteAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        Else

            ' With a report selected, all four commands start enabled, and the access checks below
            ' can turn New, Edit and Delete off again.
            cbtNew.Enabled = True

            cbtEdit.Enabled = True

            cbtDelete.Enabled = True

            cbtView.Enabled = True

            popmnuAdvancedReports.Items("NewAdvancedReport").Enabled = True

            popmnuAdvancedReports.Items("EditAdvancedReport").Enabled = True

            popmnuAdvancedReports.Items("DeleteAdvancedReport").Enabled = True

            popmnuAdvancedReports.Items("ViewAdvancedReport").Enabled = True

            If cbtNew.Enabled = True Then cbtNew.Enabled = GetAccessGranted("AdvancedReportsManager", "NewAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If cbtEdit.Enabled = True Then cbtEdit.Enabled = GetAccessGranted("AdvancedReportsManager", "EditAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If cbtDelete.Enabled = True Then cbtDelete.Enabled = GetAccessGranted("AdvancedReportsManager", "DeleteAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuAdvancedReports.Items("NewAdvancedReport").Enabled = True Then popmnuAdvancedReports.Items("NewAdvancedReport").Enabled = GetAccessGranted("AdvancedReportsManager", "NewAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuAdvancedReports.Items("EditAdvancedReport").Enabled = True Then popmnuAdvancedReports.Items("EditAdvancedReport").Enabled = GetAccessGranted("AdvancedReportsManager", "EditAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuAdvancedReports.Items("DeleteAdvancedReport").Enabled = True Then popmnuAdvancedReports.Items("DeleteAdvancedReport").Enabled = GetAccessGranted("AdvancedReportsManager", "DeleteAdvancedReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If

    End Sub

    ''' <summary>
    ''' Opens the focused report read-only in a non-modal dialog owned by this form. The frame is
    ''' registered under "ADVRDLG" plus the vessel stamp with mode "View", and nothing opens if
    ''' ManageFrame refuses.
    ''' </summary>
    Private Sub procViewAdvancedReport()

        ' Reads the focused row again so the dialog shows what the grid shows right now, even if
        ' the field is stale.
        If Not gviewMainView.GetFocusedDataSourceRowIndex = Integer.MinValue Then

            SelectedAdvancedReportItemStamp = AdvancedReportsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp

        Else

            SelectedAdvancedReportItemStamp = ""

        End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADVRDLG" & Vessel.ItemStamp, 2, "View") = True Then

            Dim relAdvancedReport As New clsMAAdvancedReport(Vessel.DatabaseConnectionString)

            ' With an empty stamp, because no row is focused, the dialog receives whatever
            ' LoadByItemStamp leaves for an empty key.
            relAdvancedReport.LoadByItemStamp(SelectedAdvancedReportItemStamp)

            Dim advancedreportEd As New dlgAdvancedReportNewEdit(relAdvancedReport, Vessel, "View", "AdvancedReportsManager")

            advancedreportEd.Show(Me)

        Else

            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' A new clsMAAdvancedReport is passed without loading, so the dialog starts from an empty
    ''' record in "New" mode.
    ''' </summary>
    Private Sub procNewAdvancedReport()

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADVRDLG" & Vessel.ItemStamp, 2, "New") = True Then

            Dim relAdvancedReport As New clsMAAdvancedReport(Vessel.DatabaseConnectionString)

            Dim advancedreportEd As New dlgAdvancedReportNewEdit(relAdvancedReport, Vessel, "New", "AdvancedReportsManager")

            advancedreportEd.Show(Me)

        Else

            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Same flow as procViewAdvancedReport, but the dialog opens in "Edit" mode under the same
    ''' "ADVRDLG" frame key.
    ''' </summary>
    Private Sub procEditAdvancedReport()

        If Not gviewMainView.GetFocusedDataSourceRowIndex = Integer.MinValue Then

            SelectedAdvancedReportItemStamp = AdvancedReportsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp

        Else

            SelectedAdvancedReportItemStamp = ""

        End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADVRDLG" & Vessel.ItemStamp, 2, "Edit") = True Then

            Dim relAdvancedReport As New clsMAAdvancedReport(Vessel.DatabaseConnectionString)

            relAdvancedReport.LoadByItemStamp(SelectedAdvancedReportItemStamp)

            Dim advancedreportEd As New dlgAdvancedReportNewEdit(relAdvancedReport, Vessel, "Edit", "AdvancedReportsManager")

            advancedreportEd.Show(Me)

        Else

            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Deletes the focused report after confirmation, then removes it from the list through
    ''' RefreshData rather than reloading everything.
    ''' </summary>
    Private Sub procDeleteAdvancedReport()

        If XtraMessageBox.Show("Delete selected advanced report?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            If Not gviewMainView.GetFocusedDataSourceRowIndex = Integer.MinValue Then

                SelectedAdvancedReportItemStamp = AdvancedReportsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp

            Else

                SelectedAdvancedReportItemStamp = ""

            End If

            Dim relAdvancedReport As New clsMAAdvancedReport(Vessel.DatabaseConnectionString)

            relAdvancedReport.LoadByItemStamp(SelectedAdvancedReportItemStamp)

            ' Only a return of exactly 1 from UpdateDelete counts as success; any other value
            ' leaves the list untouched and tells the user the report was not deleted.
            If relAdvancedReport.UpdateDelete(False, "") = 1 Then

                Call RefreshData(SelectedAdvancedReportItemStamp, "Delete")

                Call procSetUpButtons()

            Else

                XtraMessageBox.Show("Advanced report not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Else

            ' Declining the confirmation shows the same "not deleted" message as a failed delete.
            XtraMessageBox.Show("Advanced report not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Fills the unbound "mycolHaveTrends" column with an icon: image 4 when the report has trends,
    ''' image 5 when it does not.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData

        If e.Column.FieldName = "mycolHaveTrends" And e.IsGetData Then

            ' ListSourceRowIndex indexes AdvancedReportsList directly, which holds only while that
            ' list is the grid's data source.
            If AdvancedReportsList(e.ListSourceRowIndex).HaveTrends = True Then

                e.Value = imlIML.Images(4)

            Else

                e.Value = imlIML.Images(5)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Edit takes precedence, and View serves users without edit access. If neither button is
    ''' enabled, a double-click does nothing.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick

        If cbtEdit.Enabled = True Then

            Call procEditAdvancedReport()

        ElseIf cbtView.Enabled = True Then

            Call procViewAdvancedReport()

        End If

    End Sub

    ''' <summary>
    ''' Keeps the stored stamp, the "gridAR" frame key and the button state in step with every focus
    ''' change, including a move to no row, which clears the stamp and disables Edit, Delete and
    ''' View.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged

        If Not gviewMainView.GetFocusedDataSourceRowIndex = Integer.MinValue Then

            SelectedAdvancedReportItemStamp = AdvancedReportsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp

        Else

            SelectedAdvancedReportItemStamp = ""

        End If

        frmZALVINIA.ZALVINIA.Frames("ADVREP" & Vessel.ItemStamp).ItemSelectedKeys("gridAR").ItemKey = SelectedAdvancedReportItemStamp

        Call procSetUpButtons()

    End Sub

    ''' <summary>
    ''' The group box header buttons are told apart by VisibleIndex, so reordering them in the
    ''' designer changes which action runs.
    ''' </summary>
    Private Sub gboxAdvancedReports_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxAdvancedReports.CustomButtonClick

        Select Case e.Button.Properties.VisibleIndex

            ' The help file is picked by viewer type, location and language. Only "English" and
            ' "Polish" set a file, so any other language leaves it unset in the viewer or opens
            ' nothing in the browser.
            Case 0  ' help

                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

                    Case "Help viewer"

                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                            Dim frmHelp As New frmHelp

                            frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"

                            frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                                Case "On-line"

                                    ' In the built-in viewer, an on-line setting falls back to the
                                    ' local server when the internet test fails.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then

                                        frmHelp.HelpFilesLocation = "Local server"

                                    Else

                                        frmHelp.HelpFilesLocation = "On-line"

                                    End If

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                        Case "English"

                                            frmHelp.HelpFile = "9090_AdvancedReports.html"

                                        Case "Polish"

                                            frmHelp.HelpFile = "9090_AdvancedReportsPOL.html"

                                    End Select

                                Case "Local server"

                                    frmHelp.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                        Case "English"

                                            frmHelp.HelpFile = "9090_AdvancedReports.html"

                                        Case "Polish"

                                            frmHelp.HelpFile = "9090_AdvancedReportsPOL.html"

                                    End Select

                            End Select

                            frmHelp.Show()

                        Else

                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    ' Here the page is handed to the system shell, so the configured default
                    ' browser opens it.
                    Case "Web browser"

                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                            Case "On-line"

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                    Case "English"

                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9090_AdvancedReports.html")

                                    Case "Polish"

                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9090_AdvancedReportsPOL.html")

                                End Select

                            Case "Local server"

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                    Case "English"

                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9090_AdvancedReports.html")

                                    Case "Polish"

                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9090_AdvancedReportsPOL.html")

                                End Select

                        End Select

                End Select

            ' The cursor is saved, switched to the wait cursor while the grid is rendered for
            ' printing, and put back after the preview window opens.
            Case 1  ' create preview

                Dim Cursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                PrintableComponentLinkAdvancedReports.CreateDocument()

                ' A value of 1 scales the printed grid so its full width fits on a single page.
                PrintableComponentLinkAdvancedReports.PrintingSystem.Document.AutoFitToPagesWidth = 1

                PrintableComponentLinkAdvancedReports.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

                System.Windows.Forms.Cursor.Current = Cursor

        End Select

    End Sub

    ''' <summary>
    ''' Each command has a button and a popup menu item, and both run the same proc, so
    ''' procSetUpButtons must keep their Enabled states in step.
    ''' </summary>
    Private Sub cbtView_Click(sender As Object, e As EventArgs) Handles cbtView.Click

        Call procViewAdvancedReport()

    End Sub

    Private Sub ViewAdvancedReport_Click(sender As Object, e As EventArgs) Handles ViewAdvancedReport.Click

        Call procViewAdvancedReport()

    End Sub

    Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click

        Call procNewAdvancedReport()

    End Sub

    Private Sub NewAdvancedReport_Click(sender As Object, e As EventArgs) Handles NewAdvancedReport.Click

        Call procNewAdvancedReport()

    End Sub

    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click

        Call procEditAdvancedReport()

    End Sub

    Private Sub EditAdvancedReport_Click(sender As Object, e As EventArgs) Handles EditAdvancedReport.Click

        Call procEditAdvancedReport()

    End Sub

    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click

        Call procDeleteAdvancedReport()

    End Sub

    Private Sub DeleteAdvancedReport_Click(sender As Object, e As EventArgs) Handles DeleteAdvancedReport.Click

        Call procDeleteAdvancedReport()

    End Sub

    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Clicking a title cell shows a small read-only view dialog at the click point. Clicking any
    ''' other cell only closes such popups. The windows are marked with Tag "POPUP", so only one
    ''' popup is open at a time, and the dialogs opened through the frame manager are left alone.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles gviewMainView.RowCellClick

        If e.Column.FieldName = "AdvancedReportTitle" Then

            For Each relWindow As Form In Me.OwnedForms

                If relWindow.Tag Is "POPUP" Then

                    Try

                        ' The cast fails for an owned form of another type that carries the same
                        ' tag, and the empty Catch lets the loop go on.
                        DirectCast(relWindow, dlgAdvancedReportNewEdit).Close()

                    Catch ex As Exception

                    End Try

                End If

            Next

            Dim relAdvancedReport As New clsMAAdvancedReport(Vessel.DatabaseConnectionString)

            ' Uses the stamp held in the field, which FocusedRowChanged keeps in step with the
            ' focused row, and does not re-read the clicked row.
            relAdvancedReport.LoadByItemStamp(SelectedAdvancedReportItemStamp)

            ' This popup bypasses ManageFrame, so it counts against no window limit, but as an
            ' owned form it still blocks closing the manager.
            Dim advancedreportEd As New dlgAdvancedReportNewEdit(relAdvancedReport, Vessel, "View", "AdvancedReportsManager", e.X, e.Y) With {.Tag = "POPUP"}

            advancedreportEd.Show(Me)

        Else

            For Each relWindow As Form In Me.OwnedForms

                If relWindow.Tag Is "POPUP" Then

                    Try

                        DirectCast(relWindow, dlgAdvancedReportNewEdit).Close()

                    Catch ex As Exception

                    End Try

                End If

            Next

        End If

    End Sub

End Class
