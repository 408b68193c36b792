' Lists the automation codes from a vessels database in a DevExpress grid and opens owned dialogs
' to view, create, edit or delete them. The constructor builds the list behind a wait form, and
' Load scales fonts, rebuilds the list, binds the grid and sets up the buttons. The focused item's
' stamp, SelectedAutomationCodeItemStamp, is the shared state. The grid focus keeps it current, it
' is copied into frmZALVINIA's frame registry, and procSetUpButtons reads it to enable commands,
' with access checks narrowing them further. RefreshData is the public way back in after a change:
' it reloads or patches the list and then puts the focus back on a given stamp.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraSplashScreen

Public Class frmAutomationCodesManager
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Set True at the start of the constructor and cleared only at the end of Load, so it spans
    ''' the whole first load of data.
    ''' </summary>
    Public flagLoadingData As Boolean = False

    ''' <summary>
    ''' Stamp of the focused automation code. An empty string means nothing is selected, which
    ''' procSetUpButtons treats as the no-selection state. The View, Edit and Delete paths and the
    ''' cell popup use it to load their record.
    ''' </summary>
    Public SelectedAutomationCodeItemStamp As String = ""

    Dim VesselsConnectionString As String = ""
    ''' <summary>
    ''' Bound as the grid's data source. It is replaced wholesale on Load and on a "New" refresh,
    ''' and patched in place on "Edit" and "Delete" refreshes.
    ''' </summary>
    Dim AutomationCodesList As clsMAAutomationCodeList

    Private tempWaitFormManager As SplashScreenManager = New SplashScreenManager

    Public Sub New(ByVal relVesselsConnectionString As String)

        ' Raised before anything else so that it covers the whole construction and stays set until
        ' Load clears it.
        flagLoadingData = True

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Call modCom.GetFormSize(Me, False)

        flagCanClose = True

        VesselsConnectionString = relVesselsConnectionString

        Me.Text = "Automation codes manager"

        ' The wait form stays up only while the list constructor runs with the given connection
        ' string and is closed straight after.
        tempWaitFormManager.ShowForm(Me, GetType(WaitF))

        AutomationCodesList = New clsMAAutomationCodeList(VesselsConnectionString)

        tempWaitFormManager.CloseForm()
    End Sub

    Private Sub frmAutomationCodesManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Asks the main window to repaint whenever this form loses activation.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmAutomationCodesManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saves the window size and then tells the main window's frame manager that the
        ' "AutomationCodesManager" frame has closed.
        Call modCom.SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "AutomationCodesManager", 1, "View")
    End Sub

    Private Sub frmAutomationCodesManager_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while any owned form is open. That includes the view/edit dialogs and
        ' the cell popups, which are all shown with Show(Me), so the close button does nothing
        ' until they are gone.
        If Me.OwnedForms.Count <> 0 Then e.Cancel = True
    End Sub

    Private Sub frmAutomationCodesManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sngDPIScalingFactor As Single

        ' Horizontal DPI is read from a temporary Graphics of this form, which is disposed as soon
        ' as the value is taken.
        Dim canvas As Graphics = Me.CreateGraphics

        sngDPIScalingFactor = canvas.DpiX
        canvas.Dispose()

        ' Fonts are shrunk only off 96 DPI. At 120 DPI, for example, the form and popup menu scale
        ' by 96/120, so 9pt becomes 7.2pt. The DevExpress group box, buttons, grid and column
        ' appearances scale by 100/120, so 9pt becomes 7.5pt.
        If sngDPIScalingFactor <> 96.0F Then

            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96.0F / sngDPIScalingFactor)
            popmnuAutomationCodes.Font = New Font(popmnuAutomationCodes.Font.FontFamily, popmnuAutomationCodes.Font.Size * 96.0F / sngDPIScalingFactor)

            gboxAutomationCodes.AppearanceCaption.Font = New Font(gboxAutomationCodes.AppearanceCaption.Font.FontFamily, gboxAutomationCodes.AppearanceCaption.Font.Size * 100.0F / sngDPIScalingFactor)
            cbtNew.Font = New Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100.0F / sngDPIScalingFactor)
            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100.0F / sngDPIScalingFactor)
            cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100.0F / sngDPIScalingFactor)
            cbtView.Font = New Font(cbtView.Font.FontFamily, cbtView.Font.Size * 100.0F / sngDPIScalingFactor)
            cbtClose.Font = New Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100.0F / sngDPIScalingFactor)
            gridAutomationCodes.Font = New Font(gridAutomationCodes.Font.FontFamily, gridAutomationCodes.Font.Size * 100.0F / sngDPIScalingFactor)
            colAutomationCode.AppearanceHeader.Font = New Font(colAutomationCode.AppearanceHeader.Font.FontFamily, colAutomationCode.AppearanceHeader.Font.Size * 100.0F / sngDPIScalingFactor)
            colAutomationCode.AppearanceCell.Font = New Font(colAutomationCode.AppearanceCell.Font.FontFamily, colAutomationCode.AppearanceCell.Font.Size * 100.0F / sngDPIScalingFactor)
            colAutomationCodeDescription.AppearanceHeader.Font = New Font(colAutomationCodeDescription.AppearanceHeader.Font.FontFamily, colAutomationCodeDescription.AppearanceHeader.Font.Size * 100.0F / sngDPIScalingFactor)
            colAutomationCodeDescription.AppearanceCell.Font = New Font(colAutomationCodeDescription.AppearanceCell.Font.FontFamily, colAutomationCodeDescription.AppearanceCell.Font.Size * 100.0F / sngDPIScalingFactor)
        End If

        ' Size is restored again after the fonts change, and the data is loaded before
        ' procSetUpButtons. The button state depends on the stamp that
        ' procRefreshDataAutomationCodes sets.
        Call modCom.GetFormSize(Me, False)
        Call procGetData()

        Call procSetUpButtons()

        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the database connection string, so the list made in the constructor
    ''' is replaced here on Load, then binds it to the grid.
    ''' </summary>
    Private Sub procGetData()

        AutomationCodesList = New clsMAAutomationCodeList(VesselsConnectionString)

        Call procRefreshDataAutomationCodes(False)
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the current list and copies the focused row's stamp into the field and
    ''' the frame registry. The RemainSelection argument does not change what the body does.
    ''' </summary>
    Private Sub procRefreshDataAutomationCodes(ByVal RemainSelection As Boolean)

        gridAutomationCodes.DataSource = AutomationCodesList
        gridAutomationCodes.MainView.RefreshData()

        ' Integer.MinValue is DevExpress's invalid row handle, meaning no row is focused, as with
        ' an empty list. In that case the stored stamp is left unchanged.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                ' GetFocusedDataSourceRowIndex maps the visible row back to its position in the
                ' list, so sorting or filtering in the grid still picks the right item. Any
                ' exception here or in the registry write is ignored.
                SelectedAutomationCodeItemStamp = AutomationCodesList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("AutomationCodesManager").ItemSelectedKeys("gridAutomationCodes").ItemKey = SelectedAutomationCodeItemStamp
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Public refresh for a given mode. "New" reloads the whole list, "Edit" reloads only the
    ''' matching item from the database, and "Delete" removes the matching item locally without
    ''' reloading. Any other mode leaves the list alone and only rebinds and refocuses.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedAutomationCode As String, ByVal RefreshMode As String)

        Select Case RefreshMode
            Case "New"
                AutomationCodesList = New clsMAAutomationCodeList(VesselsConnectionString)
            Case "Edit"
                ' Linear search by stamp that stops at the first match. When no item matches, the
                ' list stays as it was.
                For i = 0 To AutomationCodesList.Count - 1
                    If AutomationCodesList(i).ItemStamp = SelectedAutomationCode Then
                        AutomationCodesList(i).LoadByItemStamp(AutomationCodesList(i).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                For i = 0 To AutomationCodesList.Count - 1
                    If AutomationCodesList(i).ItemStamp = SelectedAutomationCode Then
                        ' Exit For right after RemoveAt matters. The loop bound was fixed before
                        ' the removal, so carrying on could index one past the shortened list.
                        AutomationCodesList.RemoveAt(i)
                        SelectedAutomationCode = ""
                        Exit For
                    End If
                Next
        End Select

        gridAutomationCodes.DataSource = AutomationCodesList
        gridAutomationCodes.MainView.RefreshData()

        ' On "Delete" the stored stamp is taken from the row focused after the removal; the
        ' argument is not used, since it was cleared above.
        If RefreshMode <> "Delete" Then
            SelectedAutomationCodeItemStamp = SelectedAutomationCode
        ElseIf gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedAutomationCodeItemStamp = AutomationCodesList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedAutomationCodeItemStamp = ""
        End If
        ' The frame registry entry is keyed by frame name and grid name and must match the keys
        ' used in procRefreshDataAutomationCodes and FocusedRowChanged.
        frmZALVINIA.ZALVINIA.Frames("AutomationCodesManager").ItemSelectedKeys("gridAutomationCodes").ItemKey = SelectedAutomationCodeItemStamp

        ' Moves the grid focus to the stamp just chosen. procSetUpButtons then runs against it.
        RemoteSelectAutomationCode(SelectedAutomationCodeItemStamp)
        Call procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Focuses the row whose ItemStamp column display text equals the given stamp, searching from
    ''' row handle 0. The grid view needs a column named "ItemStamp" for the match to work, even if
    ''' that column is hidden.
    ''' </summary>
    Public Sub RemoteSelectAutomationCode(ByVal SelectedAutomationCode As String)
        Dim itmIndex As Integer = 0
        Dim GridColumn As DevExpress.XtraGrid.Columns.GridColumn

        GridColumn = gviewMainView.Columns("ItemStamp")

        Try
            SelectedAutomationCodeItemStamp = SelectedAutomationCode
            ' If the lookup throws, itmIndex keeps its initial 0, so the first row ends up
            ' focused. A stamp that is not found returns the invalid handle, and the current focus
            ' is kept.
            itmIndex = gviewMainView.LocateByDisplayText(0, GridColumn, SelectedAutomationCodeItemStamp)
        Catch ex As Exception
        End Try

        ' Changing FocusedRowHandle raises FocusedRowChanged, which re-reads the stamp, updates
        ' the registry and reruns procSetUpButtons.
        If itmIndex <> Integer.MinValue Then gviewMainView.FocusedRowHandle = itmIndex
    End Sub

    ''' <summary>
    ''' Works in two passes. First, every button and menu item gets a base state from whether a
    ''' stamp is selected: with none, only New is on. Then New, Edit and Delete, if on, are narrowed
    ''' by GetAccessGranted for the current user's access level. View is left as the first pass set
    ''' it.
    ''' </summary>
    Private Sub procSetUpButtons()
        If SelectedAutomationCodeItemStamp = "" Then
            cbtNew.Enabled = True
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False

            ' Popup menu items are found by name, so these strings must match the item names set
            ' in the designer.
            popmnuAutomationCodes.Items("NewAutomationCode").Enabled = True
            popmnuAutomationCodes.Items("EditAutomationCode").Enabled = False
            popmnuAutomationCodes.Items("DeleteAutomationCode").Enabled = False
            popmnuAutomationCodes.Items("ViewAutomationCode").Enabled = False

            If cbtNew.Enabled = True Then cbtNew.Enabled = modCom.GetAccessGranted("AutomationCodesManager", "NewAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtEdit.Enabled = True Then cbtEdit.Enabled = modCom.GetAccessGranted("AutomationCodesManager", "EditAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled = True Then cbtDelete.Enabled = modCom.GetAccessGranted("AutomationCodesManager", "DeleteAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuAutomationCodes.Items("NewAutomationCode").Enabled Then popmnuAutomationCodes.Items("NewAutomationCode").Enabled = modCom.GetAccessGranted("AutomationCodesManager", "NewAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuAutomationCodes.Items("EditAutomationCode").Enabled Then popmnuAutomationCodes.Items("EditAutomationCode").Enabled = modCom.GetAccessGranted("AutomationCodesManager", "EditAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuAutomationCodes.Items("DeleteAutomationCode").Enabled Then popmnuAutomationCodes.Items("DeleteAutomationCode").Enabled = modCom.GetAccessGranted("AutomationCodesManager", "DeleteAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        Else
            cbtNew.Enabled = True
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtView.Enabled = True

            popmnuAutomationCodes.Items("NewAutomationCode").Enabled = True
            popmnuAutomationCodes.Items("EditAutomationCode").Enabled = True
            popmnuAutomationCodes.Items("DeleteAutomationCode").Enabled = True
            popmnuAutomationCodes.Items("ViewAutomationCode").Enabled = True

            If cbtNew.Enabled = True Then cbtNew.Enabled = modCom.GetAccessGranted("AutomationCodesManager", "NewAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtEdit.Enabled = True Then cbtEdit.Enabled = modCom.GetAccessGranted("AutomationCodesManager", "EditAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled = True Then cbtDelete.Enabled = modCom.GetAccessGranted("AutomationCodesManager", "DeleteAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuAutomationCodes.Items("NewAutomationCode").Enabled Then popmnuAutomationCodes.Items("NewAutomationCode").Enabled = modCom.GetAccessGranted("AutomationCodesManager", "NewAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuAutomationCodes.Items("EditAutomationCode").Enabled Then popmnuAutomationCodes.Items("EditAutomationCode").Enabled = modCom.GetAccessGranted("AutomationCodesManager", "EditAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuAutomationCodes.Items("DeleteAutomationCode").Enabled Then popmnuAutomationCodes.Items("DeleteAutomationCode").Enabled = modCom.GetAccessGranted("AutomationCodesManager", "DeleteAutomationCode", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

    End Sub

    ''' <summary>
    ''' Takes the stamp from the grid focus and opens a view-mode dialog only if the frame manager
    ''' accepts another "AUTODLG" frame. The dialog gets its own freshly loaded copy of the record,
    ''' not the grid's list item.
    ''' </summary>
    Private Sub procViewAutomationCode()
        Dim AutomationCode As clsMAAutomationCode

        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedAutomationCodeItemStamp = AutomationCodesList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedAutomationCodeItemStamp = ""
        End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "AUTODLG", 2, "View") = True Then
            AutomationCode = New clsMAAutomationCode(VesselsConnectionString)
            AutomationCode.LoadByItemStamp(SelectedAutomationCodeItemStamp)
            Dim objdlg As New dlgAutomationCodeNewEdit(AutomationCode, VesselsConnectionString, "View", "AutomationCodesManager")
            objdlg.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Opens the same dialog in "New" mode with an unloaded record object. No selection is needed,
    ''' which is why New is the only command enabled without one.
    ''' </summary>
    Private Sub procNewAutomationCode()
        Dim AutomationCode As clsMAAutomationCode

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "AUTODLG", 2, "New") = True Then
            AutomationCode = New clsMAAutomationCode(VesselsConnectionString)
            Dim objdlg As New dlgAutomationCodeNewEdit(AutomationCode, VesselsConnectionString, "New", "AutomationCodesManager")
            objdlg.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as procViewAutomationCode in "Edit" mode. The list item is only updated later,
    ''' when RefreshData is called with "Edit" and the stamp.
    ''' </summary>
    Private Sub procEditAutomationCode()
        Dim AutomationCode As clsMAAutomationCode

        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedAutomationCodeItemStamp = AutomationCodesList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedAutomationCodeItemStamp = ""
        End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "AUTODLG", 2, "Edit") = True Then
            AutomationCode = New clsMAAutomationCode(VesselsConnectionString)
            AutomationCode.LoadByItemStamp(SelectedAutomationCodeItemStamp)
            Dim objdlg As New dlgAutomationCodeNewEdit(AutomationCode, VesselsConnectionString, "Edit", "AutomationCodesManager")
            objdlg.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation and then loads the focused record by stamp. UpdateDelete returning 1
    ''' counts as success, and only then is the row removed locally through RefreshData("Delete").
    ''' Any other return, or answering No, shows the same "not deleted" message.
    ''' </summary>
    Private Sub procDeleteAutomationCode()
        Dim AutomationCode As clsMAAutomationCode
        Dim Answer As DialogResult

        Answer = XtraMessageBox.Show("Delete selected automation code?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Answer = Windows.Forms.DialogResult.Yes Then

            If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                SelectedAutomationCodeItemStamp = AutomationCodesList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                SelectedAutomationCodeItemStamp = ""
            End If

            AutomationCode = New clsMAAutomationCode(VesselsConnectionString)
            AutomationCode.LoadByItemStamp(SelectedAutomationCodeItemStamp)
            If AutomationCode.UpdateDelete(False, "") = 1 Then
                RefreshData(SelectedAutomationCodeItemStamp, "Delete")
                Call procSetUpButtons()
            Else
                XtraMessageBox.Show("Automation code not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Automation code not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' A double click prefers Edit when the user may edit and falls back to View. With both
    ''' disabled, it does nothing.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gviewMainView.DoubleClick
        If cbtEdit.Enabled = True Then
            procEditAutomationCode()
        ElseIf cbtView.Enabled = True Then
            procViewAutomationCode()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the stored stamp, the frame registry entry and the button states in step with the grid
    ''' focus. When the grid becomes empty, the stamp becomes "" and only New can stay enabled.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedAutomationCodeItemStamp = AutomationCodesList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedAutomationCodeItemStamp = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("AutomationCodesManager").ItemSelectedKeys("gridAutomationCodes").ItemKey = SelectedAutomationCodeItemStamp

        Call procSetUpButtons()
    End Sub

    Private Sub gboxAutomationCodes_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxAutomationCodes.CustomButtonClick
        ' The custom group box buttons are told apart by VisibleIndex: 0 is help and 1 is print
        ' preview. Reordering the buttons in the designer changes which action each one runs.
        Select Case e.Button.Properties.VisibleIndex
            Case 0  'Context help
                ' "Help viewer" opens the in-app help form as a managed frame, and "Web browser"
                ' hands the page to the shell. In both cases, a language other than English or
                ' Polish picks no page.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            Dim objHelp As New frmHelp
                            objHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            objHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' The in-app viewer switches to the local server when
                                    ' TestInternetConnection fails. The web browser branch below
                                    ' has no such check.
                                    If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                        objHelp.HelpFilesLocation = "Local server"
                                    Else
                                        objHelp.HelpFilesLocation = "On-line"
                                    End If
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            objHelp.HelpFile = "8600_AutomationCodes.html"
                                        Case "Polish"
                                            objHelp.HelpFile = "8600_AutomationCodesPOL.html"
                                    End Select
                                Case "Local server"
                                    objHelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            objHelp.HelpFile = "8600_AutomationCodes.html"
                                        Case "Polish"
                                            objHelp.HelpFile = "8600_AutomationCodesPOL.html"
                                    End Select
                            End Select
                            objHelp.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' Process.Start on a URL or file path opens it with the
                                        ' system's default handler.
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8600_AutomationCodes.html")
                                    Case "Polish"
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8600_AutomationCodesPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8600_AutomationCodes.html")
                                    Case "Polish"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8600_AutomationCodesPOL.html")
                                End Select
                        End Select
                End Select
            Case 1  'Preview list
                ' The current cursor is saved and put back after the preview window is shown.
                Dim tmpCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                ' Create a link that will print a control.
                ' Execute the PrintableComponentLink.CreateDocument() method  
                ' to generate the report's document before it is printed, 
                ' exported to a file, or previewed.
                PrintableComponentLinkAutomationCodes.CreateDocument()
                ' AutoFitToPagesWidth = 1 scales the printed grid so it fits one page wide.
                PrintableComponentLinkAutomationCodes.PrintingSystem.Document.AutoFitToPagesWidth = 1

                ' Show the report's preview.
                PrintableComponentLinkAutomationCodes.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

                System.Windows.Forms.Cursor.Current = tmpCursor
        End Select

    End Sub

    Private Sub cbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtClose.Click
        ' Goes through FormClosing, so the close is cancelled while any owned dialog or popup is
        ' still open.
        Me.Close()
    End Sub

    Private Sub cbtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtView.Click
        procViewAutomationCode()
    End Sub
    ''' <summary>
    ''' Each popup menu item calls the same procedure as its matching button, so both always act the
    ''' same way.
    ''' </summary>
    Private Sub ViewAutomationCode_Click(sender As Object, e As EventArgs) Handles ViewAutomationCode.Click
        procViewAutomationCode()
    End Sub

    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        procNewAutomationCode()
    End Sub
    Private Sub NewAutomationCode_Click(sender As Object, e As EventArgs) Handles NewAutomationCode.Click
        procNewAutomationCode()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditAutomationCode()
    End Sub
    Private Sub EditAutomationCode_Click(sender As Object, e As EventArgs) Handles EditAutomationCode.Click
        procEditAutomationCode()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteAutomationCode()
    End Sub
    Private Sub DeleteAutomationCode_Click(sender As Object, e As EventArgs) Handles DeleteAutomationCode.Click
        procDeleteAutomationCode()
    End Sub

    ''' <summary>
    ''' Clicking a cell in the AutomationCode column opens a small popup at the click coordinates
    ''' for the stored stamp. Clicking any other column just closes open popups. Existing popups are
    ''' closed first in both cases.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        Dim objOwnedForm As Form

        If e.Column.FieldName = "AutomationCode" Then

            ' OwnedForms returns an array, so closing forms inside the loop does not disturb the
            ' iteration.
            For Each objOwnedForm In Me.OwnedForms
                If objOwnedForm.Tag Is "POPUP" Then
                    Try
                        ' Only forms tagged "POPUP" are cast and closed. Any exception from the
                        ' cast or the close is ignored so the remaining forms are still handled.
                        CType(objOwnedForm, popAutomationCode).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next

            Dim AutomationCode As clsMAAutomationCode
            AutomationCode = New clsMAAutomationCode(VesselsConnectionString)
            ' Loads the record for SelectedAutomationCodeItemStamp rather than reading the clicked
            ' row directly, so it relies on the stored stamp matching the clicked row.
            AutomationCode.LoadByItemStamp(SelectedAutomationCodeItemStamp)
            Dim objdlg As New popAutomationCode(AutomationCode, VesselsConnectionString, "View", "AutomationCodesManager", e.X, e.Y)
            objdlg.Tag = "POPUP"
            objdlg.Show(Me)
        Else
            For Each objOwnedForm In Me.OwnedForms
                If objOwnedForm.Tag Is "POPUP" Then
                    Try
                        CType(objOwnedForm, popAutomationCode).Close()
                    Catch ex As Exception

                    End Try
                End If
            Next
        End If
    End Sub

End Class
