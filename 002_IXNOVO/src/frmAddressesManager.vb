' Shows one vessel's addresses in a grid, loaded through the vessel's database connection, and
' lets the user create, view, edit and delete them from buttons, a popup menu, double-click and a
' cell-click popup. The focused row's ItemStamp is kept in SelectedAddressItemStamp. Every change
' to it is copied into the "gridA" selected key of the frame registered as "ADDRESS" plus the
' vessel's ItemStamp, and it decides which buttons are enabled. Load scales fonts, fills the list
' behind a wait form and then sets up the buttons. The public RefreshData and RemoteSelectAddress
' bring the grid and selection back in line after an address is added, changed or removed. Dialogs
' and popups are shown as owned forms, and the form refuses to close while any of them is open.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen

Public Class frmAddressesManager
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Set to True before InitializeComponent and cleared only at the end of Load, so it stays True
    ''' through designer initialization and the first data load.
    ''' </summary>
    Public flagLoadingData As Boolean = False

    ''' <summary>
    ''' ItemStamp of the focused address, or empty when no row is focused; an empty value disables
    ''' Edit, Delete and View in procSetUpButtons.
    ''' </summary>
    Public SelectedAddressItemStamp As String = ""

    Private Vessel As clsVessel

    ''' <summary>
    ''' The object bound to gridAddresses; row indexes from GetFocusedDataSourceRowIndex and
    ''' ListSourceRowIndex are used directly as indexes into this list, so it must stay the grid's
    ''' data source.
    ''' </summary>
    Private AddressesList As clsMAAddressList

    Dim tempWaitFormManager As New SplashScreenManager

    ''' <summary>
    ''' Takes the vessel whose connection string, name and ItemStamp are used by every data load and
    ''' frame key on this form.
    ''' </summary>
    Public Sub New(relVessel As clsVessel)

        ' This call is required by the designer.
        flagLoadingData = True

        InitializeComponent()

        ' Called here and again in Load after the fonts are rescaled; it pairs with SaveFormSize
        ' in FormClosed.
        Call GetFormSize(Me, False)
        flagCanClose = True

        Vessel = relVessel

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = Vessel.VesselName + " - addresses manager"
    End Sub

    Private Sub frmAddressesManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Refreshes frmZALVINIA each time this form loses activation.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmAddressesManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call SaveFormSize(Me, Nothing)

        ' The frame key must match the "ADDRESS" plus ItemStamp key used by the Frames lookups
        ' elsewhere in this form.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "ADDRESS" + Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmAddressesManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled while any owned form is open, such as an address dialog or popup
        ' shown with Show(Me), so the user must close those first.
        If Me.OwnedForms.Count = 0 Then Else e.Cancel = True
    End Sub

    Private Sub frmAddressesManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Check DPI
        Dim g As Graphics
        ' Fonts are left alone at 96 DPI; at any other DPI they are scaled down by the ratio to
        ' the reference value.
        g = Me.CreateGraphics
        If g.DpiX = 96 Then
            ' Normal font size
        Else
            ' Large font size
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, (Me.Font.Size * 96) / g.DpiX)
            ' For example, at 120 DPI a 9-point form font becomes 9*96/120 = 7.2 points, while the
            ' controls below that use 100 as the reference turn 9 points into 9*100/120 = 7.5.
            popmnuAddresses.Font = New System.Drawing.Font(popmnuAddresses.Font.FontFamily, (popmnuAddresses.Font.Size * 96) / g.DpiX)
            gboxAddresses.AppearanceCaption.Font = New System.Drawing.Font(gboxAddresses.AppearanceCaption.Font.FontFamily, (gboxAddresses.AppearanceCaption.Font.Size * 100) / g.DpiX)
            cbtNew.Font = New System.Drawing.Font(cbtNew.Font.FontFamily, (cbtNew.Font.Size * 100) / g.DpiX)
            cbtEdit.Font = New System.Drawing.Font(cbtEdit.Font.FontFamily, (cbtEdit.Font.Size * 100) / g.DpiX)
            cbtDelete.Font = New System.Drawing.Font(cbtDelete.Font.FontFamily, (cbtDelete.Font.Size * 100) / g.DpiX)
            cbtView.Font = New System.Drawing.Font(cbtView.Font.FontFamily, (cbtView.Font.Size * 100) / g.DpiX)
            cbtClose.Font = New System.Drawing.Font(cbtClose.Font.FontFamily, (cbtClose.Font.Size * 100) / g.DpiX)
            gridAddresses.Font = New System.Drawing.Font(gridAddresses.Font.FontFamily, (gridAddresses.Font.Size * 100) / g.DpiX)
            colVOYAddressNumber.AppearanceHeader.Font = New System.Drawing.Font(colVOYAddressNumber.AppearanceHeader.Font.FontFamily, (colVOYAddressNumber.AppearanceHeader.Font.Size * 100) / g.DpiX)
            colVOYAddressNumber.AppearanceCell.Font = New System.Drawing.Font(colVOYAddressNumber.AppearanceCell.Font.FontFamily, (colVOYAddressNumber.AppearanceCell.Font.Size * 100) / g.DpiX)
            colCRMAddressNumber.AppearanceHeader.Font = New System.Drawing.Font(colCRMAddressNumber.AppearanceHeader.Font.FontFamily, (colCRMAddressNumber.AppearanceHeader.Font.Size * 100) / g.DpiX)
            colCRMAddressNumber.AppearanceCell.Font = New System.Drawing.Font(colCRMAddressNumber.AppearanceCell.Font.FontFamily, (colCRMAddressNumber.AppearanceCell.Font.Size * 100) / g.DpiX)
            colAddressTitle.AppearanceHeader.Font = New System.Drawing.Font(colAddressTitle.AppearanceHeader.Font.FontFamily, (colAddressTitle.AppearanceHeader.Font.Size * 100) / g.DpiX)
            colAddressTitle.AppearanceCell.Font = New System.Drawing.Font(colAddressTitle.AppearanceCell.Font.FontFamily, (colAddressTitle.AppearanceCell.Font.Size * 100) / g.DpiX)
            colContactPerson.AppearanceHeader.Font = New System.Drawing.Font(colContactPerson.AppearanceHeader.Font.FontFamily, (colContactPerson.AppearanceHeader.Font.Size * 100) / g.DpiX)
            colContactPerson.AppearanceCell.Font = New System.Drawing.Font(colContactPerson.AppearanceCell.Font.FontFamily, (colContactPerson.AppearanceCell.Font.Size * 100) / g.DpiX)

        End If
        ' The Graphics object is only needed to read DpiX and is released once the fonts are set.
        g.Dispose()

        Call GetFormSize(Me, False)

        ' The wait form is shown over this form only while procGetData reads the database.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' Get data
        Call procGetData()

        SplashScreenManager.CloseForm()

        ' Initialize buttons
        Call procSetUpButtons()

        ' Cleared only after the data is bound and the buttons reflect the selection.
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Builds a fresh address list from the vessel's database and binds it to the grid.
    ''' </summary>
    Private Sub procGetData()
        ' Addresses
        AddressesList = New clsMAAddressList(False, True, Vessel.DatabaseConnectionString)

        Call procRefreshDataAddresses(False)
    End Sub

    ''' <summary>
    ''' Rebinds the list and, when the grid has a focused row, records that row's stamp and copies
    ''' it into the frame's selected key.
    ''' </summary>
    Private Sub procRefreshDataAddresses(RemainSelection As Boolean)
        ' Set the data source
        gridAddresses.DataSource = AddressesList
        gridAddresses.MainView.RefreshData()

        ' Integer.MinValue is the grid's invalid row handle, which means no row is focused, such
        ' as on an empty list.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            ' Any exception from the index or frame lookup is swallowed, so
            ' SelectedAddressItemStamp may already be updated even when the frame key is not.
            Try
                SelectedAddressItemStamp = AddressesList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("ADDRESS" + Vessel.ItemStamp).ItemSelectedKeys("gridA").ItemKey = SelectedAddressItemStamp
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' "New" reloads the whole list from the database. "Edit" reloads only the item whose stamp
    ''' matches, in place. "Delete" removes the matching item from the local list without a database
    ''' reload. Any other mode only rebinds and reselects. For example, with stamps A, B, C and
    ''' Delete of B, index 1 is removed, leaving A and C.
    ''' </summary>
    Public Sub RefreshData(SelectedAddress As String, RefreshMode As String)
        Select Case RefreshMode
            Case "New"
                ' A new list object replaces the old one, which is why the grid is rebound below.
                AddressesList = New clsMAAddressList(False, True, Vessel.DatabaseConnectionString)
            Case "Edit"
                For Index = 0 To AddressesList.Count - 1 Step 1
                    If AddressesList(Index).ItemStamp = SelectedAddress Then
                        ' The item reloads its own fields from the database by its stamp, so the
                        ' grid shows the saved values without a full reload.
                        AddressesList(Index).LoadByItemStamp(AddressesList(Index).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                For Index = 0 To AddressesList.Count - 1 Step 1
                    If AddressesList(Index).ItemStamp = SelectedAddress Then
                        AddressesList.RemoveAt(Index)
                        ' The deleted stamp is cleared so it is not reselected; the stamp is then
                        ' taken from whichever row the grid focuses after removal.
                        SelectedAddress = ""
                        Exit For
                    End If
                Next
        End Select

        ' Rebinding is needed after "New" because the grid would otherwise keep showing the old
        ' list object.
        gridAddresses.DataSource = AddressesList
        gridAddresses.MainView.RefreshData()

        ' In "Delete" mode the stamp of the row that now has focus is taken instead of the removed
        ' one.
        If RefreshMode <> "Delete" Then
            ' For "New" and "Edit" the caller's stamp is kept even if no row matches it;
            ' RemoteSelectAddress then tries to focus that row.
            SelectedAddressItemStamp = SelectedAddress
        ElseIf gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedAddressItemStamp = AddressesList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedAddressItemStamp = ""
        End If

        ' The frame's selected key is updated before the focus move below, which may change it
        ' again through FocusedRowChanged.
        frmZALVINIA.ZALVINIA.Frames("ADDRESS" + Vessel.ItemStamp).ItemSelectedKeys("gridA").ItemKey = SelectedAddressItemStamp

        ' Moving focus raises FocusedRowChanged, which reads the stamp back from the row that
        ' actually has focus.
        Call RemoteSelectAddress(SelectedAddressItemStamp)

        Call procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Sets the stamp, then searches the "ItemStamp" column's display text from row handle 0 for a
    ''' match. A miss returns the invalid row handle and leaves focus unchanged. If the search
    ''' throws, RowIndex stays 0 and the first row is focused.
    ''' </summary>
    Sub RemoteSelectAddress(SelectedAddress As String)
        Dim RowIndex As Integer = 0
        Dim Col As GridColumn = gviewMainView.Columns("ItemStamp")

        Try
            SelectedAddressItemStamp = SelectedAddress

            RowIndex = gviewMainView.LocateByDisplayText(
                0, ' Search from the very first row to the last.
                Col,
                SelectedAddressItemStamp)
        Catch ex As Exception
        End Try

        If RowIndex <> Integer.MinValue Then
            gviewMainView.FocusedRowHandle = RowIndex
        End If
    End Sub

    ''' <summary>
    ''' Two passes. First, New is always enabled, while Edit, Delete and View are enabled only when
    ''' a stamp is selected. Then each enabled New, Edit or Delete button and menu item is narrowed
    ''' by GetAccessGranted for the user's access level. View has no access check. For example, with
    ''' a selection and rights for New and Edit only, New, Edit and View end enabled and Delete
    ''' disabled.
    ''' </summary>
    Private Sub procSetUpButtons()
        If SelectedAddressItemStamp = "" Then
            cbtNew.Enabled = True
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False

            popmnuAddresses.Items("NewAddress").Enabled = True
            popmnuAddresses.Items("EditAddress").Enabled = False
            popmnuAddresses.Items("DeleteAddress").Enabled = False
            popmnuAddresses.Items("ViewAddress").Enabled = False

            If cbtNew.Enabled = True Then cbtNew.Enabled = GetAccessGranted("AddressesManager", "NewAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtEdit.Enabled = True Then cbtEdit.Enabled = GetAccessGranted("AddressesManager", "EditAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled = True Then cbtDelete.Enabled = GetAccessGranted("AddressesManager", "DeleteAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuAddresses.Items("NewAddress").Enabled = True Then popmnuAddresses.Items("NewAddress").Enabled = GetAccessGranted("AddressesManager", "NewAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuAddresses.Items("EditAddress").Enabled = True Then popmnuAddresses.Items("EditAddress").Enabled = GetAccessGranted("AddressesManager", "EditAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuAddresses.Items("DeleteAddress").Enabled = True Then popmnuAddresses.Items("DeleteAddress").Enabled = GetAccessGranted("AddressesManager", "DeleteAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        Else
            ' Buttons and popup items are set separately but with the same rules and access keys,
            ' so they end up in the same state.
            cbtNew.Enabled = True
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtView.Enabled = True

            popmnuAddresses.Items("NewAddress").Enabled = True
            popmnuAddresses.Items("EditAddress").Enabled = True
            popmnuAddresses.Items("DeleteAddress").Enabled = True
            popmnuAddresses.Items("ViewAddress").Enabled = True

            If cbtNew.Enabled = True Then cbtNew.Enabled = GetAccessGranted("AddressesManager", "NewAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtEdit.Enabled = True Then cbtEdit.Enabled = GetAccessGranted("AddressesManager", "EditAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled = True Then cbtDelete.Enabled = GetAccessGranted("AddressesManager", "DeleteAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuAddresses.Items("NewAddress").Enabled = True Then popmnuAddresses.Items("NewAddress").Enabled = GetAccessGranted("AddressesManager", "NewAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuAddresses.Items("EditAddress").Enabled = True Then popmnuAddresses.Items("EditAddress").Enabled = GetAccessGranted("AddressesManager", "EditAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuAddresses.Items("DeleteAddress").Enabled = True Then popmnuAddresses.Items("DeleteAddress").Enabled = GetAccessGranted("AddressesManager", "DeleteAddress", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

    ''' <summary>
    ''' Takes the stamp from the focused row, then opens a view dialog only if ManageFrame accepts
    ''' the "ADDRDLG" frame; the same key is used for the New and Edit dialogs.
    ''' </summary>
    Private Sub procViewAddress()
        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedAddressItemStamp = AddressesList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedAddressItemStamp = ""
        End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADDRDLG" + Vessel.ItemStamp, 2, "View") = True Then
            ' The dialog gets a fresh object loaded from the database, separate from the grid's
            ' list item.
            Dim NewAddress = New clsMAAddress(Vessel.DatabaseConnectionString, True)
            NewAddress.LoadByItemStamp(SelectedAddressItemStamp)
            Dim DlgAddr = New dlgAddressNewEdit(NewAddress, Vessel, "View", "AddressesManager")
            ' Showing the dialog with Show(Me) makes it an owned form, which blocks FormClosing
            ' until it closes.
            DlgAddr.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Like procViewAddress but with an unloaded address object and "New" mode, so no focused row
    ''' is needed.
    ''' </summary>
    Private Sub procNewAddress()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADDRDLG" + Vessel.ItemStamp, 2, "New") = True Then
            Dim NewAddress = New clsMAAddress(Vessel.DatabaseConnectionString, True)
            Dim DlgAddr = New dlgAddressNewEdit(NewAddress, Vessel, "New", "AddressesManager")
            DlgAddr.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Like procViewAddress in "Edit" mode; the dialog edits its own loaded copy, so the grid
    ''' changes only after RefreshData reloads the matching item.
    ''' </summary>
    Private Sub procEditAddress()
        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedAddressItemStamp = AddressesList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedAddressItemStamp = ""
        End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADDRDLG" + Vessel.ItemStamp, 2, "Edit") = True Then
            Dim NewAddress = New clsMAAddress(Vessel.DatabaseConnectionString, True)
            NewAddress.LoadByItemStamp(SelectedAddressItemStamp)
            Dim DlgAddr = New dlgAddressNewEdit(NewAddress, Vessel, "Edit", "AddressesManager")
            DlgAddr.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, loads the focused address by stamp, stamps DateModified, and counts the
    ''' delete as done only when UpdateDelete returns 1. Only then is the row removed locally
    ''' through RefreshData in "Delete" mode.
    ''' </summary>
    Private Sub procDeleteAddress()
        ' Take a position
        If XtraMessageBox.Show("Delete selected address?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' Get the ItemStamp for current location
            If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                SelectedAddressItemStamp = AddressesList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                SelectedAddressItemStamp = ""
            End If

            ' Create temporary address to keep values
            Dim NewAddress As New clsMAAddress(Vessel.DatabaseConnectionString, True)
            NewAddress.LoadByItemStamp(SelectedAddressItemStamp)
            NewAddress.DateModified = Date.Now

            ' Check for update success
            If NewAddress.UpdateDelete(True, False, "") = 1 Then
                Call RefreshData(SelectedAddressItemStamp, "Delete")
                Call procSetUpButtons()
            Else
                XtraMessageBox.Show("Address not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' The same message is shown when the user answers No.
            XtraMessageBox.Show("Address not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Fills six image columns from the boolean flags of the list item at ListSourceRowIndex: image
    ''' 4 of imlIML for True and image 3 for False. Only get requests are handled, so edits to these
    ''' cells are ignored.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        If e.Column.FieldName = "mycolIsAgent" And e.IsGetData Then
            If AddressesList(e.ListSourceRowIndex).IsAgent = True Then
                e.Value = imlIML.Images.Item(4)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
        If e.Column.FieldName = "mycolIsVendor" And e.IsGetData Then
            If AddressesList(e.ListSourceRowIndex).IsVendor = True Then
                e.Value = imlIML.Images.Item(4)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
        If e.Column.FieldName = "mycolIsManufacturer" And e.IsGetData Then
            If AddressesList(e.ListSourceRowIndex).IsManufacturer = True Then
                e.Value = imlIML.Images.Item(4)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
        If e.Column.FieldName = "mycolIsTechnicalManager" And e.IsGetData Then
            If AddressesList(e.ListSourceRowIndex).IsTechnicalManager = True Then
                e.Value = imlIML.Images.Item(4)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
        If e.Column.FieldName = "mycolIsInvoicingAddress" And e.IsGetData Then
            If AddressesList(e.ListSourceRowIndex).IsInvoicingAddress = True Then
                e.Value = imlIML.Images.Item(4)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
        If e.Column.FieldName = "mycolIsDeliveryAddress" And e.IsGetData Then
            If AddressesList(e.ListSourceRowIndex).IsDeliveryAddress = True Then
                e.Value = imlIML.Images.Item(4)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Double-click prefers Edit when it is enabled, meaning a row is selected and access is
    ''' granted, falls back to View, and does nothing when neither is enabled.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick
        If cbtEdit.Enabled = True Then
            Call procEditAddress()
        Else
            If cbtView.Enabled = True Then Call procViewAddress()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every focus move, including those from RemoteSelectAddress, keeping the stamp, frame
    ''' key and buttons in line with the focused row.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedAddressItemStamp = AddressesList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedAddressItemStamp = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("ADDRESS" + Vessel.ItemStamp).ItemSelectedKeys("gridA").ItemKey = SelectedAddressItemStamp

        Call procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Group box buttons are told apart by VisibleIndex: 0 opens help and 1 prints. Help goes
    ''' either to the in-app viewer or to the system browser, depending on HelpFilesViewer; any
    ''' other setting does nothing.
    ''' </summary>
    Private Sub gboxAddresses_CustomButtonClick(ByVal sender As Object, ByVal e As BaseButtonEventArgs) Handles gboxAddresses.CustomButtonClick
        Select Case e.Button.Properties.VisibleIndex
            Case 0
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            Dim NewHelp As New frmHelp

                            ' The on-line directory is built by adding a scheme and host prefix
                            ' before HelpDirectoryOnLine and a trailing slash after it.
                            NewHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                            NewHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' In the in-app viewer, an "On-line" setting falls back to
                                    ' "Local server" when TestInternetConnection returns False.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        NewHelp.HelpFilesLocation = "Local server"
                                    Else
                                        NewHelp.HelpFilesLocation = "On-line"
                                    End If

                                    ' Only English and Polish select a file; any other language
                                    ' leaves HelpFile unset.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            NewHelp.HelpFile = "9130_Addresses.html"
                                        Case "Polish"
                                            NewHelp.HelpFile = "9130_AddressesPOL.html"
                                    End Select
                                Case "Local server"
                                    NewHelp.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            NewHelp.HelpFile = "9130_Addresses.html"
                                        Case "Polish"
                                            NewHelp.HelpFile = "9130_AddressesPOL.html"
                                    End Select
                            End Select

                            NewHelp.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    Case "Web browser"
                        ' The browser path makes no connection test and opens the page through the
                        ' shell with Process.Start.
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/9130_Addresses.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/9130_AddressesPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The file name is appended directly, so
                                        ' HelpDirectoryLocal must already end with a path
                                        ' separator.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "9130_Addresses.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "9130_AddressesPOL.html")
                                End Select
                        End Select
                End Select

            Case 1
                ' Print button
                Dim c As Cursor = Cursor.Current
                ' The previous cursor is saved and restored around document creation, which can
                ' take a while for a large grid.
                Cursor.Current = Cursors.WaitCursor
                Me.PrintableComponentLinkAddresses.CreateDocument()
                ' Scales the printout so the grid fits one page wide.
                Me.PrintableComponentLinkAddresses.PrintingSystem.Document.AutoFitToPagesWidth = 1
                Me.PrintableComponentLinkAddresses.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                Cursor.Current = c
        End Select
    End Sub

    ''' <summary>
    ''' Each toolbar button and its popup menu item call the same procedure, so both stay in step
    ''' with procSetUpButtons.
    ''' </summary>
    Private Sub cbtView_Click(sender As Object, e As EventArgs) Handles cbtView.Click
        Call procViewAddress()
    End Sub

    Private Sub ViewAddress_Click(sender As Object, e As EventArgs) Handles ViewAddress.Click
        Call procViewAddress()
    End Sub

    Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click
        Call procNewAddress()
    End Sub

    Private Sub NewAddress_Click(sender As Object, e As EventArgs) Handles NewAddress.Click
        Call procNewAddress()
    End Sub

    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
        Call procEditAddress()
    End Sub

    Private Sub EditAddress_Click(sender As Object, e As EventArgs) Handles EditAddress.Click
        Call procEditAddress()
    End Sub

    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click
        Call procDeleteAddress()
    End Sub

    Private Sub DeleteAddress_Click(sender As Object, e As EventArgs) Handles DeleteAddress.Click
        Call procDeleteAddress()
    End Sub

    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click
        ' Subject to FormClosing, which cancels the close while owned dialogs or popups are open.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any cell click first closes open popups tagged "POPUP". A click in the VOYAddressNumber
    ''' column then opens a new view popup at the click coordinates. The popup is loaded by
    ''' SelectedAddressItemStamp, so that stamp must already reflect the clicked row.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        If e.Column.FieldName = "VOYAddressNumber" Then
            Dim form As Form

            For Each form In Me.OwnedForms
                If form.Tag Is "POPUP" Then
                    Try
                        ' A tagged form that is not a popAddress makes the cast throw; the error
                        ' is swallowed and the loop moves on.
                        CType(form, popAddress).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next

            Dim NewAddress = New clsMAAddress(Vessel.DatabaseConnectionString, True)
            ' The popup gets its own object loaded from the database by stamp, separate from the
            ' grid's list item.
            NewAddress.LoadByItemStamp(SelectedAddressItemStamp)
            Dim popAddr = New popAddress(NewAddress, Vessel, "View", "AddressesManager", e.X, e.Y)
            ' The tag lets the next cell click find and close this popup; as an owned form it also
            ' blocks closing until then.
            popAddr.Tag = "POPUP"
            popAddr.Show(Me)

        Else
            Dim form As Form

            ' Clicks in other columns only close existing popups.
            For Each form In Me.OwnedForms
                If form.Tag Is "POPUP" Then
                    Try
                        CType(form, popAddress).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next
        End If
    End Sub
End Class
