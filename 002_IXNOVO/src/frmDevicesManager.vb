' Lists devices in a DevExpress grid bound to a clsMADeviceList loaded through the vessels
' connection string, and opens dialogs to create, edit, view or delete them.
' SelectedDeviceItemStamp is the shared state: focus changes, RefreshData and the action
' procedures write it, procSetUpButtons reads it to enable buttons and menu items, and it is
' copied into the main window's DevicesManager frame record under the gridDevice key. The public
' RefreshData and RemoteSelectDevice let other code reload or patch the list after a change and
' refocus a row by its ItemStamp. The form refuses to close while it owns any open form, and on
' close it saves its size and tells the frame manager that the DevicesManager frame has closed.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid

Public Class frmDevicesManager
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the start of the constructor until Load has bound the data and set up the buttons;
    ''' it is public so outside code can tell whether initial loading is still running.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' ItemStamp of the focused device, or empty when no row is focused; an empty value disables
    ''' Edit, Delete and View.
    ''' </summary>
    Public SelectedDeviceItemStamp As String = ""

    ''' <summary>
    ''' Passed to every clsMADeviceList and clsMADevice this form creates and to the dialogs it
    ''' opens.
    ''' </summary>
    Private VesselsConnectionString As String = ""
    ''' <summary>
    ''' The grid's data source; the index from GetFocusedDataSourceRowIndex is used directly as an
    ''' index into this list, so the grid must be rebound whenever this field gets a new instance.
    ''' </summary>
    Dim DevicesList As clsMADeviceList

    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager
    ''' <summary>
    ''' InitializeComponent must run first because GetFormSize and the later steps work on the
    ''' created controls; the list is built here and rebuilt again by procGetData during Load.
    ''' </summary>
    Public Sub New(ByVal relVesselsConnectionString As String)

        flagLoadingData = True

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        GetFormSize(Me, False)
        flagCanClose = True

        ' Add any initialization after the InitializeComponent() call.
        VesselsConnectionString = relVesselsConnectionString

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = "Devices manager"
        ' The wait form shown here stays up across construction and is closed in Load only after
        ' procGetData, so it covers the database reads.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        DevicesList = New clsMADeviceList(VesselsConnectionString)
    End Sub

    Private Sub frmDevicesManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Redraws the main window when this form loses focus.
        My.Forms.frmZALVINIA.Refresh()
    End Sub

    Private Sub frmDevicesManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Size is saved before the frame manager is told that the DevicesManager frame is closed.
        SaveFormSize(Me, Nothing)
        My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Close", "DevicesManager", 1, "View")
    End Sub

    Private Sub frmDevicesManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any dialog or popup opened with Show(Me) is an owned form, so the user must close those
        ' first and none is left without its owner.
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Scales fonts when the screen is not at 96 DPI, loads and binds the data, closes the wait
    ''' form, then sets the buttons once the selection is known.
    ''' </summary>
    Private Sub frmDevicesManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' --- For DPI Screen compatibility
        Dim g As Graphics = Me.CreateGraphics()
        Const RESOLUTIONBASE As Single = 96
        If (g.DpiX <> RESOLUTIONBASE) Then
            ' Worked example at 120 DPI: a 9 pt form font becomes 9 * 96 / 120 = 7.2 pt; the group
            ' box, buttons, grid and columns below use 100 instead of 96, so a 9 pt font there
            ' becomes 7.5 pt.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * RESOLUTIONBASE / g.DpiX)

            popmnuDevices.Font = New System.Drawing.Font(popmnuDevices.Font.FontFamily, popmnuDevices.Font.Size * RESOLUTIONBASE / g.DpiX)

            gboxX.AppearanceCaption.Font = New System.Drawing.Font(gboxX.AppearanceCaption.Font.FontFamily, gboxX.AppearanceCaption.Font.Size * 100 / g.DpiX)
            cbtNew.Font = New System.Drawing.Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / g.DpiX)
            cbtEdit.Font = New System.Drawing.Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / g.DpiX)
            cbtDelete.Font = New System.Drawing.Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / g.DpiX)
            cbtView.Font = New System.Drawing.Font(cbtView.Font.FontFamily, cbtView.Font.Size * 100 / g.DpiX)
            cbtClose.Font = New System.Drawing.Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / g.DpiX)

            gridDevices.Font = New System.Drawing.Font(gridDevices.Font.FontFamily, gridDevices.Font.Size * 100 / g.DpiX)
            colDeviceTitle.AppearanceHeader.Font = New System.Drawing.Font(colDeviceTitle.AppearanceHeader.Font.FontFamily, colDeviceTitle.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colDeviceTitle.AppearanceCell.Font = New System.Drawing.Font(colDeviceTitle.AppearanceCell.Font.FontFamily, colDeviceTitle.AppearanceCell.Font.Size * 100 / g.DpiX)
            colDeviceDescription.AppearanceHeader.Font = New System.Drawing.Font(colDeviceDescription.AppearanceHeader.Font.FontFamily, colDeviceDescription.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colDeviceDescription.AppearanceCell.Font = New System.Drawing.Font(colDeviceDescription.AppearanceCell.Font.FontFamily, colDeviceDescription.AppearanceCell.Font.Size * 100 / g.DpiX)
        End If
        ' Releases the Graphics created by CreateGraphics once the DPI has been read.
        g.Dispose()

        GetFormSize(Me, False)

        ' Must run before procSetUpButtons, because procRefreshDataDevices is what records the
        ' focused row's ItemStamp that the buttons depend on.
        procGetData()
        SplashScreenManager.CloseForm()

        procSetUpButtons()

        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Rebuilds the list from the database and rebinds the grid.
    ''' </summary>
    Private Sub procGetData()
        DevicesList = New clsMADeviceList(VesselsConnectionString)
        procRefreshDataDevices(False)
    End Sub
    ''' <summary>
    ''' Binds the list, redraws the grid and, if a row is focused, records that row's ItemStamp both
    ''' in the field and in the frame record.
    ''' </summary>
    Private Sub procRefreshDataDevices(ByVal RemainSelection As Boolean)

        ' Device
        gridDevices.DataSource = DevicesList
        gridDevices.MainView.RefreshData()

        ' Integer.MinValue is the grid's invalid row handle, returned when no row is focused, for
        ' example with an empty list.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            ' Any failure in the index lookup or the frame key lookup is swallowed, leaving the
            ' field with whatever value it held when the failure occurred.
            Try
                SelectedDeviceItemStamp = DevicesList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
                My.Forms.frmZALVINIA.ZALVINIA.Frames("DevicesManager").ItemSelectedKeys("gridDevice").ItemKey = SelectedDeviceItemStamp
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' New reloads the whole list from the database so the added record appears; Edit reloads only
    ''' the matching item in place; Delete removes the matching item locally without a query; any
    ''' other mode just rebinds. Example: RefreshData("A1", "Delete") with A1 at index 2 removes
    ''' that item, clears both SelectedDevice and the field, and pushes an empty key to the frame
    ''' record.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedDevice As String, ByVal RefreshMode As String)

        Select Case RefreshMode
            Case "New"
                DevicesList = New clsMADeviceList(VesselsConnectionString)
            Case "Edit"
                ' Only the first item whose ItemStamp matches is reloaded; if none matches,
                ' nothing changes.
                For nCont = 0 To DevicesList.Count - 1
                    If DevicesList(nCont).ItemStamp = SelectedDevice Then
                        DevicesList(nCont).LoadByItemStamp(DevicesList(nCont).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                For nCont = 0 To DevicesList.Count - 1
                    If DevicesList(nCont).ItemStamp = SelectedDevice Then
                        ' Removing inside the For loop is only sound because the loop exits
                        ' straight afterwards; going on would skip the next item and run past the
                        ' new end of the list.
                        DevicesList.RemoveAt(nCont)
                        SelectedDevice = ""
                        SelectedDeviceItemStamp = ""
                        Exit For
                    End If
                Next
        End Select

        ' Rebinding and refreshing makes the grid show the new instance after New and the changed
        ' items after Edit or Delete.
        gridDevices.DataSource = DevicesList
        gridDevices.MainView.RefreshData()

        ' On Delete the field was already cleared when the item was removed, so it keeps its
        ' current value.
        If RefreshMode <> "Delete" Then
            ' After New or Edit the given stamp becomes the selection; if Delete found no match,
            ' the field keeps its earlier value.
            SelectedDeviceItemStamp = SelectedDevice
        End If

        My.Forms.frmZALVINIA.ZALVINIA.Frames("DevicesManager").ItemSelectedKeys("gridDevice").ItemKey = SelectedDeviceItemStamp
        ' Moving focus here raises FocusedRowChanged, which re-reads the stamp from the row that
        ' actually got focus and sets the buttons again.
        RemoteSelectDevice(SelectedDeviceItemStamp)

        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Searches the ItemStamp column's display text from row 0 and focuses the first match. When
    ''' LocateByDisplayText finds nothing it returns the invalid handle and focus stays where it
    ''' was, but the field already holds the requested stamp. If an exception is thrown, iRowHandle
    ''' stays 0 and the first row gets focus.
    ''' </summary>
    Public Sub RemoteSelectDevice(ByVal SelectedDevice As String)

        Dim iRowHandle As Integer = 0
        Dim columnBase As GridColumn = gviewMainView.Columns("ItemStamp")
        Try
            SelectedDeviceItemStamp = SelectedDevice
            iRowHandle = gviewMainView.LocateByDisplayText(0, columnBase, SelectedDeviceItemStamp)
        Catch ex As Exception
        End Try

        If iRowHandle <> Integer.MinValue Then
            gviewMainView.FocusedRowHandle = iRowHandle

        End If
    End Sub

    ''' <summary>
    ''' Works in two stages: first enables items by whether a device is selected, then narrows each
    ''' enabled item with GetAccessGranted for the current user's access level. The View button and
    ''' menu item are never access-checked. Example: with a selection and a user denied EditDevice,
    ''' the Edit button and menu item end up disabled, while New and Delete depend on their own
    ''' checks.
    ''' </summary>
    Private Sub procSetUpButtons()

        If SelectedDeviceItemStamp = "" Then

            cbtNew.Enabled = True
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False

            popmnuDevices.Items("NewDevice").Enabled = True
            popmnuDevices.Items("EditDevice").Enabled = False
            popmnuDevices.Items("DeleteDevice").Enabled = False
            popmnuDevices.Items("ViewDevice").Enabled = False

            ' Checks only run on items still enabled, so an item disabled for lack of a selection
            ' stays disabled whatever the rights; in this branch only NewDevice is queried.
            If cbtNew.Enabled = True Then cbtNew.Enabled = GetAccessGranted("DevicesManager", "NewDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtEdit.Enabled = True Then cbtEdit.Enabled = GetAccessGranted("DevicesManager", "EditDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled = True Then cbtDelete.Enabled = GetAccessGranted("DevicesManager", "DeleteDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuDevices.Items("NewDevice").Enabled = True Then popmnuDevices.Items("NewDevice").Enabled = GetAccessGranted("DevicesManager", "NewDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuDevices.Items("EditDevice").Enabled = True Then popmnuDevices.Items("EditDevice").Enabled = GetAccessGranted("DevicesManager", "EditDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuDevices.Items("DeleteDevice").Enabled = True Then popmnuDevices.Items("DeleteDevice").Enabled = GetAccessGranted("DevicesManager", "DeleteDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)

        Else
            ' With a selection, all four actions start enabled before the access checks.
            cbtNew.Enabled = True
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtView.Enabled = True

            popmnuDevices.Items("NewDevice").Enabled = True
            popmnuDevices.Items("EditDevice").Enabled = True
            popmnuDevices.Items("DeleteDevice").Enabled = True
            popmnuDevices.Items("ViewDevice").Enabled = True

            If cbtNew.Enabled = True Then cbtNew.Enabled = GetAccessGranted("DevicesManager", "NewDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtEdit.Enabled = True Then cbtEdit.Enabled = GetAccessGranted("DevicesManager", "EditDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled = True Then cbtDelete.Enabled = GetAccessGranted("DevicesManager", "DeleteDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuDevices.Items("NewDevice").Enabled = True Then popmnuDevices.Items("NewDevice").Enabled = GetAccessGranted("DevicesManager", "NewDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuDevices.Items("EditDevice").Enabled = True Then popmnuDevices.Items("EditDevice").Enabled = GetAccessGranted("DevicesManager", "EditDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuDevices.Items("DeleteDevice").Enabled = True Then popmnuDevices.Items("DeleteDevice").Enabled = GetAccessGranted("DevicesManager", "DeleteDevice", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If

    End Sub


    ''' <summary>
    ''' Takes the focused row's stamp, asks the frame manager to open a DEVIDLG slot and, only if it
    ''' agrees, loads a new clsMADevice by that stamp and shows it in View mode as an owned form.
    ''' </summary>
    Private Sub procViewDevice()

        Dim nSelectedIndex As Integer

        ' With no focused row the stamp becomes empty and the dialog is given a device loaded by
        ' an empty stamp.
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            nSelectedIndex = gviewMainView.GetFocusedDataSourceRowIndex()
            SelectedDeviceItemStamp = DevicesList(nSelectedIndex).ItemStamp
        Else : SelectedDeviceItemStamp = ""
        End If

        If My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Open", "DEVIDLG", 2, "View") = True Then

            ' A separate object is loaded from the database instead of passing the list's own item
            ' to the dialog.
            Dim relDeviceBufor As New clsMADevice(VesselsConnectionString)
            relDeviceBufor.LoadByItemStamp(SelectedDeviceItemStamp)

            Dim relForm As New dlgDeviceNewEdit(relDeviceBufor, VesselsConnectionString, "View", "DevicesManager")
            relForm.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Needs no selection; the dialog receives a new clsMADevice that has not been loaded.
    ''' </summary>
    Private Sub procNewDevice()
        If My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Open", "DEVIDLG", 2, "New") = True Then
            Dim relDevice As New clsMADevice(VesselsConnectionString)
            Dim relForm As New dlgDeviceNewEdit(relDevice, VesselsConnectionString, "New", "DevicesManager")
            relForm.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as procViewDevice but opens the dialog in Edit mode; the list is not changed here,
    ''' only later through RefreshData.
    ''' </summary>
    Private Sub procEditDevice()

        Dim nSelectedIndex As Integer

        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            nSelectedIndex = gviewMainView.GetFocusedDataSourceRowIndex()
            SelectedDeviceItemStamp = DevicesList(nSelectedIndex).ItemStamp
        Else : SelectedDeviceItemStamp = ""
        End If

        If My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Open", "DEVIDLG", 2, "Edit") = True Then

            Dim relDeviceBufor As New clsMADevice(VesselsConnectionString)

            relDeviceBufor.LoadByItemStamp(SelectedDeviceItemStamp)

            Dim relForm As New dlgDeviceNewEdit(relDeviceBufor, VesselsConnectionString, "Edit", "DevicesManager")
            relForm.Show(Me)

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, resolves the focused device, loads it and calls UpdateDelete(False,
    ''' ""); only a return of 1 counts as success and removes the row locally through RefreshData.
    ''' Any other return, or answering No, shows the same not-deleted message and leaves the list
    ''' unchanged.
    ''' </summary>
    Private Sub procDeleteDevice()

        Dim nSelectedIndex As Integer

        If XtraMessageBox.Show("Delete selected device?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
                nSelectedIndex = gviewMainView.GetFocusedDataSourceRowIndex()
                SelectedDeviceItemStamp = DevicesList(nSelectedIndex).ItemStamp
            Else : SelectedDeviceItemStamp = ""
            End If

            Dim relDeviceBufor As New clsMADevice(VesselsConnectionString)
            relDeviceBufor.LoadByItemStamp(SelectedDeviceItemStamp)
            If relDeviceBufor.UpdateDelete(False, "") = 1 Then
                RefreshData(SelectedDeviceItemStamp, "Delete")
                procSetUpButtons()
            Else
                XtraMessageBox.Show("Device not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Device not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick
        ' Prefers Edit when the user may edit and falls back to View otherwise, so double-click
        ' follows the same access rules as the buttons.
        If cbtEdit.Enabled = True Then
            procEditDevice()
        ElseIf cbtView.Enabled = True Then
            procViewDevice()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the field and the frame record in step with focus and re-evaluates the buttons; it
    ''' also fires when RemoteSelectDevice moves focus.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        Dim nSelectedIndex As Integer

        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            nSelectedIndex = gviewMainView.GetFocusedDataSourceRowIndex()
            SelectedDeviceItemStamp = DevicesList(nSelectedIndex).ItemStamp
        Else : SelectedDeviceItemStamp = ""
        End If
        My.Forms.frmZALVINIA.ZALVINIA.Frames("DevicesManager").ItemSelectedKeys("gridDevice").ItemKey = SelectedDeviceItemStamp
        procSetUpButtons()
    End Sub
    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        ' Buttons are identified by VisibleIndex, so reordering or hiding group-box buttons
        ' changes which action runs: 0 opens help, 1 prints the list.
        Dim nButtonId As Integer = e.Button.Properties.VisibleIndex

        Select Case nButtonId
            Case 0
                ' HelpFilesViewer chooses between the built-in help form and the system browser;
                ' any other value does nothing.
                Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesViewer

                    Case "Help viewer"
                        If My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            Dim HelpForm As New frmHelp
                            ' The on-line address is built from a fixed prefix, the configured
                            ' directory and a trailing slash.
                            HelpForm.HelpDirectoryOnLine = "http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            HelpForm.HelpDirectoryLocal = My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesLocation

                                Case "On-line"
                                    ' Only the built-in viewer falls back to the local server when
                                    ' the connection test fails; the browser branch below does no
                                    ' test.
                                    If My.Forms.frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                        HelpForm.HelpFilesLocation = "Local server"
                                    Else
                                        HelpForm.HelpFilesLocation = "On-line"
                                    End If

                                    ' Only English and Polish set a help file; any other language
                                    ' shows the form with HelpFile unset.
                                    Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "8400_Devices.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "8400_DevicesPOL.html"
                                    End Select

                                Case "Local server"
                                    HelpForm.HelpFilesLocation = "Local server"
                                    Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "8400_Devices.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "8400_DevicesPOL.html"
                                    End Select

                            End Select
                            HelpForm.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    Case "Web browser"
                        Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesLocation

                            Case "On-line"
                                Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' Process.Start opens the address with the system's
                                        ' default handler.
                                        System.Diagnostics.Process.Start("http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8400_Devices.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8400_DevicesPOL.html")
                                End Select

                            Case "Local server"
                                Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8400_Devices.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8400_DevicesPOL.html")
                                End Select

                        End Select
                End Select


            Case 1 ' "Print this list"
                ' The wait cursor covers document creation and is restored once the preview has
                ' been shown.
                Dim csrOriginal As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                PrintableComponentLinkDevices.CreateDocument()
                ' Scales the printout so the grid fits one page wide.
                PrintableComponentLinkDevices.PrintingSystem.Document.AutoFitToPagesWidth = 1
                PrintableComponentLinkDevices.ShowRibbonPreview(My.Forms.frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                Cursor.Current = csrOriginal

        End Select
    End Sub
    ''' <summary>
    ''' Each button and its matching context-menu item call the same procedure, so the two paths
    ''' behave identically.
    ''' </summary>
    Private Sub cbtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtView.Click
        procViewDevice()
    End Sub

    Private Sub ViewDevice_Click(sender As Object, e As EventArgs) Handles ViewDevice.Click
        procViewDevice()
    End Sub

    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        procNewDevice()
    End Sub

    Private Sub NewDevice_Click(sender As Object, e As EventArgs) Handles NewDevice.Click
        procNewDevice()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditDevice()
    End Sub

    Private Sub EditDevice_Click(sender As Object, e As EventArgs) Handles EditDevice.Click
        procEditDevice()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteDevice()
    End Sub

    Private Sub DeleteDevice_Click(sender As Object, e As EventArgs) Handles DeleteDevice.Click
        procDeleteDevice()
    End Sub

    Private Sub cbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking a DeviceTitle cell closes any open popup and opens a new popDevice at the click
    ''' position; clicking any other column only closes popups. The device is loaded from
    ''' SelectedDeviceItemStamp, so the popup shows the device last recorded by focus handling.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles gviewMainView.RowCellClick

        If (e.Column.FieldName = "DeviceTitle") Then

            ' Open popups are found among the owned forms by their POPUP tag, so at most one stays
            ' open after a click.
            For Each frm As Form In Me.OwnedForms
                If frm.Tag Is "POPUP" Then
                    Try
                        ' A failure to cast or close a form is ignored so the remaining forms are
                        ' still checked.
                        CType(frm, popDevice).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next

            Dim epBuforLocal As New clsMADevice(VesselsConnectionString)
            epBuforLocal.LoadByItemStamp(SelectedDeviceItemStamp)
            Dim relForm As popDevice = New popDevice(epBuforLocal, VesselsConnectionString, "View", "DevicesManager", e.X, e.Y)
            ' The tag lets the next cell click find and close this popup; while it is open,
            ' FormClosing blocks closing this form.
            relForm.Tag = "POPUP"
            relForm.Show(Me)

        Else
            For Each frm As Form In Me.OwnedForms
                If frm.Tag Is "POPUP" Then
                    Try
                        CType(frm, popDevice).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next
        End If

    End Sub

End Class
