' Lists, filters and manages the transfer and loan records of one vessel in a grid, and mirrors
' the selected transfer to the rest of the application. The constructor and Load restore the
' status filter from the current user's registry key, then procFilterBy builds a fresh
' clsMATransferList from the vessel's connection strings and the filter controls and binds it to
' gridTransfers. SelectedTransferItemStamp holds the focused row's ItemStamp. Each change of it is
' written into the frame's ItemSelectedKeys("gridTransfers") and is followed by procSetUpButtons,
' which enables actions by status and access level. View, edit, cancel and delete act on the
' focused row, then call RefreshData to patch the bound list in place.
Imports System.Data.SqlClient
Imports GSS
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors

Public Class frmTransfersManager

    ''' <summary>
    ''' Kept on the form after the print button is pressed so the report preview it shows keeps a
    ''' live owner; it is replaced on each print.
    ''' </summary>
    Private ReportPrintTool As DevExpress.XtraReports.UI.ReportPrintTool
    ''' <summary>
    ''' Supplies the connection strings, VesselName and ItemStamp used by every query, frame key and
    ''' window title in this form; set once in the constructor and never reassigned.
    ''' </summary>
    Dim Vessel As clsVessel
    ''' <summary>
    ''' Set to True in the constructor; nothing in this form reads it, so its meaning is up to
    ''' callers.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the first line of the constructor until Load has finished the first query, so code
    ''' reacting to control events can tell set-up from user input.
    ''' </summary>
    Public flagLoadingData As Boolean
    Public flagOpenFrom As String = "Voyager"
    ''' <summary>
    ''' Name of the procFilterBy case that last built TransfersList; passed to the printout so the
    ''' report can show which criteria produced its rows.
    ''' </summary>
    Private flagLastFilter As String = "User"

    ''' <summary>
    ''' ItemStamp of the focused transfer, or an empty string when no row is focused.
    ''' procSetUpButtons disables every action on empty, and the View, Edit, Cancel and Delete
    ''' procedures reload the transfer by this key.
    ''' </summary>
    Public SelectedTransferItemStamp As String = ""

    ''' <summary>
    ''' Bound as the grid's DataSource, so a grid data source row index is also an index into this
    ''' list; every handler uses GetFocusedDataSourceRowIndex to reach the record behind the focused
    ''' row.
    ''' </summary>
    Private TransfersList As New clsMATransferList()

    ''' <summary>
    ''' Builds the form for one vessel. The registry filter is restored here, before Load, so the
    ''' status check list already shows the saved choices when the first query runs.
    ''' </summary>
    Public Sub New(ByVal relVessel As clsVessel)

        '' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()
        ' Restores the stored window size and position right after the designer has laid out the
        ' controls.
        modCom.GetFormSize(Me, False)
        Me.flagCanClose = True

        Me.Vessel = relVessel
        ' The title follows the pattern "<vessel name> - transfers/loans manager";
        ' FocusedRowChanged finds the components manager through the same kind of title match, so
        ' keep the pattern stable.
        Me.Text = Me.Vessel.VesselName & " - transfers/loans manager"
        Me.procRegistryLoad()

        ' Starts with an empty list so grid events that fire before Load runs the first query have
        ' a non-null list to index.
        Me.TransfersList = New clsMATransferList()
        '' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Copies three 0/1 registry values into the three items of the status check list: item 0
    ''' TransferStatusActive (default 1), item 1 TransferStatusFiled (default 0), item 2
    ''' TransferStatusCanceled (default 0). A stored value other than 0 or 1 matches no Case and
    ''' leaves that item as it was, for example the designer state.
    ''' </summary>
    Private Sub procRegistryLoad()

        modCom.RegistryCheck()

        Dim RK As Microsoft.Win32.RegistryKey
        ' The key name is the fixed path with the user's signature appended, so each user
        ' signature keeps its own filter defaults under HKEY_CURRENT_USER.
        RK = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\Transfers" & frmZALVINIA.ZALVINIA.User.UserSignature)

        ' Missing key: create it and seed the three defaults before reading them back, so a first
        ' run starts with only active transfers checked.
        If IsNothing(RK) Then
            RK = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Transfers" & frmZALVINIA.ZALVINIA.User.UserSignature)
            If RK.GetValue("TransferStatusActive") Is Nothing Then
                RK.SetValue("TransferStatusActive", 1)   ''checked
            End If
            If RK.GetValue("TransferStatusFiled") Is Nothing Then
                RK.SetValue("TransferStatusFiled", 0)
            End If
            If RK.GetValue("TransferStatusCanceled") Is Nothing Then
                RK.SetValue("TransferStatusCanceled", 0)
            End If

            ' The second argument of GetValue is the fallback when the value is absent; it matches
            ' the seeded default.
            Dim RegTransferStatusActive As Int32 = CType(RK.GetValue("TransferStatusActive", 1), Int32)   ''checked
            Select Case RegTransferStatusActive
                Case 0
                    Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState = CheckState.Unchecked
                Case 1
                    Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState = CheckState.Checked
            End Select
            Dim RegTransferStatusFiled As Int32 = CType(RK.GetValue("TransferStatusFiled", 0), Int32)
            Select Case RegTransferStatusFiled
                Case 0
                    Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState = CheckState.Unchecked
                Case 1
                    Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState = CheckState.Checked
            End Select
            Dim RegTransferStatusCanceled As Int32 = CType(RK.GetValue("TransferStatusCanceled", 0), Int32)
            Select Case RegTransferStatusCanceled
                Case 0
                    Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState = CheckState.Unchecked
                Case 1
                    Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState = CheckState.Checked
            End Select
        Else
            ' The key already exists: read the same three values with the same fallbacks, which
            ' covers a key where some values were never written.
            Dim RegTransferStatusActive As Int32 = CType(RK.GetValue("TransferStatusActive", 1), Int32)   ''checked
            Select Case RegTransferStatusActive
                Case 0
                    Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState = CheckState.Unchecked
                Case 1
                    Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState = CheckState.Checked
            End Select
            Dim RegTransferStatusFiled As Int32 = CType(RK.GetValue("TransferStatusFiled", 0), Int32)
            Select Case RegTransferStatusFiled
                Case 0
                    Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState = CheckState.Unchecked
                Case 1
                    Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState = CheckState.Checked
            End Select
            Dim RegTransferStatusCanceled As Int32 = CType(RK.GetValue("TransferStatusCanceled", 0), Int32)
            Select Case RegTransferStatusCanceled
                Case 0
                    Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState = CheckState.Unchecked
                Case 1
                    Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState = CheckState.Checked
            End Select
        End If
        ' RK is never Nothing here, because the missing-key branch replaces it with the created
        ' key.
        RK.Close()
    End Sub
    ''' <summary>
    ''' Writes the three check states back under the same per-user key; called only from Closed when
    ''' chkSaveAsDefault is checked. CreateSubKey opens the key for writing, creating it if needed.
    ''' </summary>
    Private Sub procRegistrySave()
        Dim RK As Microsoft.Win32.RegistryKey

        RK = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Transfers" & frmZALVINIA.ZALVINIA.User.UserSignature)
        ' CInt of a CheckState gives Unchecked = 0, Checked = 1 and Indeterminate = 2;
        ' procRegistryLoad only acts on 0 and 1, so a stored 2 leaves that item unchanged on the
        ' next load.
        RK.SetValue("TransferStatusActive", CInt(Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState))
        RK.SetValue("TransferStatusFiled", CInt(Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState))
        RK.SetValue("TransferStatusCanceled", CInt(Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState))
        RK.Close()

    End Sub

    ''' <summary>
    ''' Repaints the main application form whenever this window loses focus.
    ''' </summary>
    Private Sub frmTransfersManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub


    ''' <summary>
    ''' The View and Edit dialogs are opened with Show(Me), so they are owned forms; while any is
    ''' open the close is cancelled, and the dialog never loses the list it reports back to.
    ''' </summary>
    Private Sub frmTransfersManager_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs only after Closing allowed the close. It persists the filter if requested and the
    ''' window size, then releases this form's frame entry.
    ''' </summary>
    Private Sub frmTransfersManager_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        If Me.chkSaveAsDefault.Checked = True Then
            Me.procRegistrySave()
        End If
        modCom.SaveFormSize(Me, Nothing)

        ' The key "LOGTNS" plus the vessel ItemStamp is the same one written to in
        ' procRefreshDataTransfers, RefreshData and FocusedRowChanged; it must match the key used
        ' when the form was opened.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "LOGTNS" & Me.Vessel.ItemStamp, 1, "View")
    End Sub

    ''' <summary>
    ''' Scales fonts for the screen DPI, runs the first query with the saved filter, then clears
    ''' flagLoadingData and sets the buttons for whatever row the grid focused.
    ''' </summary>
    Private Sub frmTransfersManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Graphic As System.Drawing.Graphics
        Graphic = Me.CreateGraphics()

        ' Fonts are only rewritten on screens that are not 96 DPI.
        If Not Graphic.DpiX = 96 Then
            ' Most sizes are scaled by 100 / DpiX; at 120 DPI a 9 pt font becomes 9 * 100 / 120 =
            ' 7.5 pt.
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100) / Graphic.DpiX)
            ' The popup menu alone is scaled by 96 / DpiX; at 120 DPI a 9 pt font becomes 9 * 96 /
            ' 120 = 7.2 pt.
            Me.popmnuTransfers.Font = New Font(Me.popmnuTransfers.Font.FontFamily, (Me.popmnuTransfers.Font.Size * 96) / Graphic.DpiX)
            Me.gboxButtons.AppearanceCaption.Font = New Font(Me.gboxButtons.AppearanceCaption.Font.FontFamily, (Me.gboxButtons.AppearanceCaption.Font.Size * 100) / Graphic.DpiX)
            Me.gboxFilter.AppearanceCaption.Font = New Font(Me.gboxFilter.AppearanceCaption.Font.FontFamily, (Me.gboxFilter.AppearanceCaption.Font.Size * 100) / Graphic.DpiX)
            Me.gboxTransactions.AppearanceCaption.Font = New Font(Me.gboxTransactions.AppearanceCaption.Font.FontFamily, (Me.gboxTransactions.AppearanceCaption.Font.Size * 100) / Graphic.DpiX)
            Me.cbtView.Font = New Font(Me.cbtView.Font.FontFamily, (Me.cbtView.Font.Size * 100) / Graphic.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, (Me.cbtEdit.Font.Size * 100) / Graphic.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, (Me.cbtCancel.Font.Size * 100) / Graphic.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, (Me.cbtDelete.Font.Size * 100) / Graphic.DpiX)
            Me.cbtSearchAllCriteria.Font = New Font(Me.cbtSearchAllCriteria.Font.FontFamily, (Me.cbtSearchAllCriteria.Font.Size * 100) / Graphic.DpiX)
            Me.cmbchkSearchTransferStatus.Font = New Font(Me.cmbchkSearchTransferStatus.Font.FontFamily, (Me.cmbchkSearchTransferStatus.Font.Size * 100) / Graphic.DpiX)
            Me.txtSearchTransferName.Font = New Font(Me.txtSearchTransferName.Font.FontFamily, (Me.txtSearchTransferName.Font.Size * 100) / Graphic.DpiX)
            Me.txtSearchTransferNumber.Font = New Font(Me.txtSearchTransferNumber.Font.FontFamily, (Me.txtSearchTransferNumber.Font.Size * 100) / Graphic.DpiX)
            Me.gridTransfers.Font = New Font(Me.gridTransfers.Font.FontFamily, (Me.gridTransfers.Font.Size * 100) / Graphic.DpiX)
            Me.mycolTransferType.AppearanceHeader.Font = New Font(Me.mycolTransferType.AppearanceHeader.Font.FontFamily, (Me.mycolTransferType.AppearanceHeader.Font.Size * 100) / Graphic.DpiX)
            Me.mycolTransferType.AppearanceCell.Font = New Font(Me.mycolTransferType.AppearanceCell.Font.FontFamily, (Me.mycolTransferType.AppearanceCell.Font.Size * 100) / Graphic.DpiX)
            Me.colTransferItemNumber.AppearanceHeader.Font = New Font(Me.colTransferItemNumber.AppearanceHeader.Font.FontFamily, (Me.colTransferItemNumber.AppearanceHeader.Font.Size * 100) / Graphic.DpiX)
            Me.colTransferItemNumber.AppearanceCell.Font = New Font(Me.colTransferItemNumber.AppearanceCell.Font.FontFamily, (Me.colTransferItemNumber.AppearanceCell.Font.Size * 100) / Graphic.DpiX)
            Me.colTransferItemName.AppearanceHeader.Font = New Font(Me.colTransferItemName.AppearanceHeader.Font.FontFamily, (Me.colTransferItemName.AppearanceHeader.Font.Size * 100) / Graphic.DpiX)
            Me.colTransferItemName.AppearanceCell.Font = New Font(Me.colTransferItemName.AppearanceCell.Font.FontFamily, (Me.colTransferItemName.AppearanceCell.Font.Size * 100) / Graphic.DpiX)
            Me.colTransferDate.AppearanceHeader.Font = New Font(Me.colTransferDate.AppearanceHeader.Font.FontFamily, (Me.colTransferDate.AppearanceHeader.Font.Size * 100) / Graphic.DpiX)
            Me.colTransferDate.AppearanceCell.Font = New Font(Me.colTransferDate.AppearanceCell.Font.FontFamily, (Me.colTransferDate.AppearanceCell.Font.Size * 100) / Graphic.DpiX)
            Me.colLocationVesselNameTo.AppearanceHeader.Font = New Font(Me.colLocationVesselNameTo.AppearanceHeader.Font.FontFamily, (Me.colLocationVesselNameTo.AppearanceHeader.Font.Size * 100) / Graphic.DpiX)
            Me.colLocationVesselNameTo.AppearanceCell.Font = New Font(Me.colLocationVesselNameTo.AppearanceCell.Font.FontFamily, (Me.colLocationVesselNameTo.AppearanceCell.Font.Size * 100) / Graphic.DpiX)
            Me.colLocationVesselDepartmentTo.AppearanceHeader.Font = New Font(Me.colLocationVesselDepartmentTo.AppearanceHeader.Font.FontFamily, (Me.colLocationVesselDepartmentTo.AppearanceHeader.Font.Size * 100) / Graphic.DpiX)
            Me.colLocationVesselDepartmentTo.AppearanceCell.Font = New Font(Me.colLocationVesselDepartmentTo.AppearanceCell.Font.FontFamily, (Me.colLocationVesselDepartmentTo.AppearanceCell.Font.Size * 100) / Graphic.DpiX)
            Me.colUnitName.AppearanceHeader.Font = New Font(Me.colUnitName.AppearanceHeader.Font.FontFamily, (Me.colUnitName.AppearanceHeader.Font.Size * 100) / Graphic.DpiX)
            Me.colUnitName.AppearanceCell.Font = New Font(Me.colUnitName.AppearanceCell.Font.FontFamily, (Me.colUnitName.AppearanceCell.Font.Size * 100) / Graphic.DpiX)
            Me.colQuantityTransfered.AppearanceHeader.Font = New Font(Me.colQuantityTransfered.AppearanceHeader.Font.FontFamily, (Me.colQuantityTransfered.AppearanceHeader.Font.Size * 100) / Graphic.DpiX)
            Me.colQuantityTransfered.AppearanceCell.Font = New Font(Me.colQuantityTransfered.AppearanceCell.Font.FontFamily, (Me.colQuantityTransfered.AppearanceCell.Font.Size * 100) / Graphic.DpiX)
            Me.colQuantityReturned.AppearanceHeader.Font = New Font(Me.colQuantityReturned.AppearanceHeader.Font.FontFamily, (Me.colQuantityReturned.AppearanceHeader.Font.Size * 100) / Graphic.DpiX)
            Me.colQuantityReturned.AppearanceCell.Font = New Font(Me.colQuantityReturned.AppearanceCell.Font.FontFamily, (Me.colQuantityReturned.AppearanceCell.Font.Size * 100) / Graphic.DpiX)
            Me.mycolReturnDate.AppearanceHeader.Font = New Font(Me.mycolReturnDate.AppearanceHeader.Font.FontFamily, (Me.mycolReturnDate.AppearanceHeader.Font.Size * 100) / Graphic.DpiX)
            Me.mycolReturnDate.AppearanceCell.Font = New Font(Me.mycolReturnDate.AppearanceCell.Font.FontFamily, (Me.mycolReturnDate.AppearanceCell.Font.Size * 100) / Graphic.DpiX)
        End If

        Graphic.Dispose()

        ' Size is restored a second time, after the font changes.
        modCom.GetFormSize(Me, False)
        ' The "User" filter re-reads the registry before querying, so the first list always
        ' reflects the stored defaults.
        Me.procFilterBy("User")
        Me.flagLoadingData = False
        ' Must follow the query: procSetUpButtons reads SelectedTransferItemStamp, which the
        ' refresh may just have set from the focused row.
        Me.procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Rebuilds TransfersList for the named filter and rebinds the grid. Each case passes the three
    ''' status flags, then False and "", then the number text, the name text and the vessel name;
    ''' only the two search texts vary. An unknown FilterName matches no Case and changes nothing,
    ''' including flagLastFilter.
    ''' </summary>
    Private Sub procFilterBy(ByVal FilterName As String)
        Select Case FilterName
            ' Restores the saved status checks before querying, so any unsaved changes to the
            ' check list are discarded.
            Case "User"
                Me.procRegistryLoad()
                Dim SystemVesselList As String = Vessel.VesselsConnectionString
                Dim VesselConnString As String = Vessel.DatabaseConnectionString
                ' CType of a CheckState to Boolean is False only for Unchecked, so an
                ' Indeterminate item counts as selected.
                Me.TransfersList = New clsMATransferList(SystemVesselList, VesselConnString, CType(Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState, Boolean), False, "", "", "", Vessel.VesselName)
                Me.procRefreshDataTransfers(False)
                ' Recorded after the refresh so the printout describes the list now on screen.
                Me.flagLastFilter = "User"
            Case "TransferStatus"
                Dim SystemVesselList As String = Vessel.VesselsConnectionString
                Dim VesselConnString As String = Vessel.DatabaseConnectionString
                Me.TransfersList = New clsMATransferList(SystemVesselList, VesselConnString, CType(Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState, Boolean), False, "", "", "", Me.Vessel.VesselName)
                Me.procRefreshDataTransfers(False)
                Me.flagLastFilter = "TransferStatus"
            ' Number search: passes the text from txtSearchTransferNumber and leaves the name
            ' criterion empty; for example "12" with the name box also filled queries by number
            ' only.
            Case "TransferPositionNumber"
                Dim SystemVesselList As String = Vessel.VesselsConnectionString
                Dim VesselConnString As String = Vessel.DatabaseConnectionString
                Me.TransfersList = New clsMATransferList(SystemVesselList, VesselConnString, CType(Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState, Boolean), False, "", Me.txtSearchTransferNumber.Text, "", Me.Vessel.VesselName)
                Me.procRefreshDataTransfers(False)
                Me.flagLastFilter = "TransferPositionNumber"

            ' Name search: passes the text from txtSearchTransferName and leaves the number
            ' criterion empty.
            Case "TransferPositionName"
                Dim SystemVesselList As String = Vessel.VesselsConnectionString
                Dim VesselConnString As String = Vessel.DatabaseConnectionString
                Me.TransfersList = New clsMATransferList(SystemVesselList, VesselConnString, CType(Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState, Boolean), False, "", "", Me.txtSearchTransferName.Text, Me.Vessel.VesselName)
                Me.procRefreshDataTransfers(False)
                Me.flagLastFilter = "TransferPositionName"
            ' Combined search: both texts are passed together with the status flags.
            Case "All"
                Dim SystemVesselList As String = Vessel.VesselsConnectionString
                Dim VesselConnString As String = Vessel.DatabaseConnectionString
                Me.TransfersList = New clsMATransferList(SystemVesselList, VesselConnString, CType(Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState, Boolean), False, "", Me.txtSearchTransferNumber.Text, Me.txtSearchTransferName.Text, Me.Vessel.VesselName)
                Me.procRefreshDataTransfers(False)
                Me.flagLastFilter = "All"
        End Select
    End Sub

    ''' <summary>
    ''' Same query as the "TransferStatus" filter (status flags only, empty search texts), but
    ''' flagLastFilter is left as it was.
    ''' </summary>
    Private Sub procGetData()
        Dim SystemVesselList As String = Vessel.VesselsConnectionString
        Dim VesselConnString As String = Vessel.DatabaseConnectionString
        Me.TransfersList = New clsMATransferList(SystemVesselList, VesselConnString, CType(Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState, Boolean), False, "", "", "", Me.Vessel.VesselName)

        Me.procRefreshDataTransfers(False)
    End Sub
    ''' <summary>
    ''' Rebinds the grid to the current TransfersList and publishes the focused row's ItemStamp.
    ''' RemainSelection is not read.
    ''' </summary>
    Private Sub procRefreshDataTransfers(ByVal RemainSelection As Boolean)
        Me.gridTransfers.DataSource = Me.TransfersList
        Me.gridTransfers.MainView.RefreshData()

        ' Integer.MinValue is the grid's invalid row handle, meaning no row is focused;
        ' SelectedTransferItemStamp then keeps its earlier value.
        If Me.gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                ' Any exception from the list lookup or the frame lookup is swallowed, leaving
                ' whatever part had already been assigned.
                Me.SelectedTransferItemStamp = Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("LOGTNS" & Me.Vessel.ItemStamp).ItemSelectedKeys("gridTransfers").ItemKey = Me.SelectedTransferItemStamp
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Called after a transfer changes, from this form and from outside. "New" requeries with the
    ''' current status and both search texts. "Edit" reloads only the matching record from the
    ''' database. "Delete" removes the matching record from the bound list without querying. Any
    ''' other mode just rebinds. The selection is then published to the frame and refocused, and the
    ''' buttons are reset.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedTransfer As String, ByVal RefreshMode As String)

        Select Case RefreshMode
            Case "New"
                Dim SystemVesselList As String = Vessel.VesselsConnectionString
                Dim VesselConnString As String = Vessel.DatabaseConnectionString
                Me.TransfersList = New clsMATransferList(SystemVesselList, VesselConnString, CType(Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState, Boolean), False, "", Me.txtSearchTransferNumber.Text, Me.txtSearchTransferName.Text, Me.Vessel.VesselName)
            ' Linear search by ItemStamp. If no record matches, nothing is reloaded and the grid
            ' shows the old values.
            Case "Edit"
                Dim i As Int32
                For i = 0 To Me.TransfersList.Count - 1
                    If Me.TransfersList.Item(i).ItemStamp = SelectedTransfer Then
                        ' Reloads the record in place, so its position and the grid's focused row
                        ' stay where they were.
                        Me.TransfersList.Item(i).LoadByItemStamp(Me.TransfersList.Item(i).ItemStamp)
                        Exit For
                    End If
                Next i
            ' Removing from the bound list is enough; the database delete has already been done by
            ' the caller.
            Case "Delete"
                Dim i As Int32
                For i = 0 To Me.TransfersList.Count - 1
                    If Me.TransfersList.Item(i).ItemStamp = SelectedTransfer Then
                        Me.TransfersList.RemoveAt(i)
                        ' Cleared so a stamp that is no longer in the list is never reselected.
                        SelectedTransfer = ""
                        Exit For
                    End If
                Next i
        End Select

        ' Rebinding and RefreshData make the grid see the removed or reloaded record before the
        ' focused row is read below.
        Me.gridTransfers.DataSource = Me.TransfersList
        Me.gridTransfers.MainView.RefreshData()

        ' In "Delete" mode SelectedTransferItemStamp is read from the row that the grid now focuses.
        If RefreshMode <> "Delete" Then
            Me.SelectedTransferItemStamp = SelectedTransfer
        ElseIf Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            ' After a delete the grid moves focus to a neighbouring row; with five rows and the
            ' third deleted, the focused index now points at a row of the four that remain, and
            ' its stamp becomes the selection.
            Me.SelectedTransferItemStamp = Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedTransferItemStamp = ""
        End If
        ' Keeps the frame's record of the selected grid key in step with the list, including the
        ' empty string when nothing is left.
        frmZALVINIA.ZALVINIA.Frames("LOGTNS" & Me.Vessel.ItemStamp).ItemSelectedKeys("gridTransfers").ItemKey = Me.SelectedTransferItemStamp
        ' Brings focus back to the chosen stamp; for "New" and "Edit" this is the transfer the
        ' caller passed in.
        Me.RemoteSelectTransfer(Me.SelectedTransferItemStamp)

        ' Called last, because the enabled actions depend on both the stamp and the status of the
        ' now-focused record.
        Me.procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Focuses the grid row whose ItemStamp column shows SelectedUnit, searching from row handle 0,
    ''' and stores SelectedUnit as the current selection whether or not it is found. Other forms
    ''' call it to drive this grid.
    ''' </summary>
    Public Sub RemoteSelectTransfer(ByVal SelectedUnit As String)
        Dim IndexToSelect As Int32 = 0
        Dim colItemNumber As DevExpress.XtraGrid.Columns.GridColumn = Me.gviewMainView.Columns("ItemStamp")
        Try
            Me.SelectedTransferItemStamp = (SelectedUnit)
            ' LocateByDisplayText compares the displayed text, so the stamp must match the text
            ' exactly as the ItemStamp column shows it.
            IndexToSelect = Me.gviewMainView.LocateByDisplayText(0, colItemNumber, Me.SelectedTransferItemStamp)
        Catch ex As Exception

        End Try
        ' Not found returns Integer.MinValue and leaves focus unchanged; if the lookup threw,
        ' IndexToSelect is still 0 and the first row is focused.
        If IndexToSelect <> Integer.MinValue Then
            Me.gviewMainView.FocusedRowHandle = (IndexToSelect)
        End If
    End Sub

    ''' <summary>
    ''' Sets the four buttons and the four matching popup items in two steps: first by the focused
    ''' record's status, then each enabled Edit, Cancel or Delete is narrowed by GetAccessGranted
    ''' for the user's access level. View is never access-checked. A status outside the three cases
    ''' leaves the controls as they were.
    ''' </summary>
    Private Sub procSetUpButtons()
        ' An empty stamp means no focused transfer, so all actions are disabled and the status
        ' lookup, which needs a valid row index, is skipped.
        If Me.SelectedTransferItemStamp = "" Then
            Me.cbtEdit.Enabled = False
            Me.cbtCancel.Enabled = False
            Me.cbtDelete.Enabled = False
            Me.cbtView.Enabled = False

            Me.popmnuTransfers.Items("ViewTransfer").Enabled = False
            Me.popmnuTransfers.Items("EditTransfer").Enabled = False
            Me.popmnuTransfers.Items("CancelTransfer").Enabled = False
            Me.popmnuTransfers.Items("DeleteTransfer").Enabled = False
            Exit Sub
        End If

        ' Active allows every action; Filed allows View and Delete; Canceled allows View only.
        Select Case Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).Status
            Case "Active"
                Me.cbtView.Enabled = True
                Me.cbtEdit.Enabled = True
                Me.cbtCancel.Enabled = True
                Me.cbtDelete.Enabled = True

                Me.popmnuTransfers.Items("ViewTransfer").Enabled = True
                Me.popmnuTransfers.Items("EditTransfer").Enabled = True
                Me.popmnuTransfers.Items("CancelTransfer").Enabled = True
                Me.popmnuTransfers.Items("DeleteTransfer").Enabled = True
            Case "Filed"
                Me.cbtView.Enabled = True
                Me.cbtEdit.Enabled = False
                Me.cbtCancel.Enabled = False
                Me.cbtDelete.Enabled = True

                Me.popmnuTransfers.Items("ViewTransfer").Enabled = True
                Me.popmnuTransfers.Items("EditTransfer").Enabled = False
                Me.popmnuTransfers.Items("CancelTransfer").Enabled = False
                Me.popmnuTransfers.Items("DeleteTransfer").Enabled = True
            Case "Canceled"
                Me.cbtView.Enabled = True
                Me.cbtEdit.Enabled = False
                Me.cbtCancel.Enabled = False
                Me.cbtDelete.Enabled = False

                Me.popmnuTransfers.Items("ViewTransfer").Enabled = True
                Me.popmnuTransfers.Items("EditTransfer").Enabled = False
                Me.popmnuTransfers.Items("CancelTransfer").Enabled = False
                Me.popmnuTransfers.Items("DeleteTransfer").Enabled = False

        End Select

        ' The access check runs only on actions the status allowed, so it can remove permission
        ' but never grant it.
        If Me.cbtEdit.Enabled = True Then
            Me.cbtEdit.Enabled = GetAccessGranted("TransfersManager", "EditTransfer", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If Me.cbtCancel.Enabled = True Then
            Me.cbtCancel.Enabled = GetAccessGranted("TransfersManager", "CancelTransfer", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If Me.cbtDelete.Enabled = True Then
            Me.cbtDelete.Enabled = GetAccessGranted("TransfersManager", "DeleteTransfer", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        ' The popup items are checked separately from the buttons, with the same module and action
        ' names, so both stay consistent.
        If Me.popmnuTransfers.Items("EditTransfer").Enabled = True Then
            Me.popmnuTransfers.Items("EditTransfer").Enabled = GetAccessGranted("TransfersManager", "EditTransfer", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If Me.popmnuTransfers.Items("CancelTransfer").Enabled = True Then
            Me.popmnuTransfers.Items("CancelTransfer").Enabled = GetAccessGranted("TransfersManager", "CancelTransfer", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If Me.popmnuTransfers.Items("DeleteTransfer").Enabled = True Then
            Me.popmnuTransfers.Items("DeleteTransfer").Enabled = GetAccessGranted("TransfersManager", "DeleteTransfer", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

    ''' <summary>
    ''' Handles the two caption buttons of gboxTransactions by visible index: 0 opens help, 1 prints
    ''' the current list.
    ''' </summary>
    Private Sub gboxTransactions_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxTransactions.CustomButtonClick
        Select Case e.Button.Properties.VisibleIndex
            ''Help button
            Case 0
                ' HelpFilesViewer chooses between the built-in frmHelp window and the system's
                ' default handler started through Process.Start.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' ManageFrame returning False is taken as a refusal to open another
                        ' window, and the user is told so.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            Dim HelpForm As New frmHelp
                            HelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            HelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' When on-line help is configured but TestInternetConnection
                                    ' is False, the window falls back to the local server.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        HelpForm.HelpFilesLocation = "Local server"
                                    Else
                                        HelpForm.HelpFilesLocation = "On-line"
                                    End If
                                    ' Only English and Polish choose a help file; any other
                                    ' HelpLanguage leaves HelpFile unset.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "16000_Transfers.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "16000_TransfersPOL.html"
                                    End Select
                                Case "Local server"
                                    HelpForm.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "16000_Transfers.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "16000_TransfersPOL.html"
                                    End Select
                            End Select

                            HelpForm.Show()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    ' In browser mode nothing checks the connection, and an unknown language or
                    ' location starts nothing.
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/16000_Transfers.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/16000_TransfersPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "16000_Transfers.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "16000_TransfersPOL.html")
                                End Select
                        End Select
                End Select
            ' Print: builds the report from the list currently bound to the grid plus the filter
            ' inputs and flagLastFilter, then shows it in a ribbon preview.
            Case 1
                Dim LastCursor As System.Windows.Forms.Cursor = Cursor.Current
                ' The wait cursor covers only the report's construction; the cursor is restored
                ' before the preview opens.
                Cursor.Current = Cursors.WaitCursor

                ' The report receives the same three status flags and search texts as
                ' procFilterBy, read now, so they may differ from the ones that built
                ' TransfersList if the user edited them without searching.
                Dim CompPrintList As New repTransfersPrintout(Me.TransfersList, Me.Vessel, CType(Me.cmbchkSearchTransferStatus.Properties.Items(0).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(1).CheckState, Boolean), CType(Me.cmbchkSearchTransferStatus.Properties.Items(2).CheckState, Boolean), Me.txtSearchTransferNumber.Text, Me.txtSearchTransferName.Text, Me.flagLastFilter)
                Cursor.Current = LastCursor

                ' False is passed as the second ReportPrintTool argument.
                ReportPrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(CompPrintList, False)
                ReportPrintTool.ShowRibbonPreview()
        End Select
    End Sub

    ''' <summary>
    ''' Fills the unbound columns from the record at e.ListSourceRowIndex. TransferType picks image
    ''' 3 or 4 and Status image 5, 6 or 7 from imlIML; the return date shows as a short date string
    ''' or as "-". A value matching no Case leaves e.Value unset and the cell empty.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        ' ListSourceRowIndex indexes the bound list directly, which holds because TransfersList is
        ' the DataSource.
        Dim TransfersRec = Me.TransfersList.Item(e.ListSourceRowIndex)


        ' IsGetData is checked so only reads are served; these columns are display-only.
        If e.Column.FieldName = "mycolTransferType" And e.IsGetData = True Then
            Select Case TransfersRec.TransferType
                Case "WithReturn"
                    e.Value = Me.imlIML.Images.Item(3)
                Case "NonReturn"
                    e.Value = Me.imlIML.Images.Item(4)
            End Select
        End If

        If e.Column.FieldName = "mycolStatus" And e.IsGetData = True Then
            Select Case TransfersRec.Status
                Case "Active"
                    e.Value = Me.imlIML.Images.Item(5)
                Case "Filed"
                    e.Value = Me.imlIML.Images.Item(6)
                Case "Canceled"
                    e.Value = Me.imlIML.Images.Item(7)
            End Select
        End If

        ' IsTransferReturnDate decides whether ReturnDate means anything; a record without a
        ' return date shows "-".
        If e.Column.FieldName = "mycolReturnDate" And e.IsGetData = True Then
            Select Case TransfersRec.IsTransferReturnDate
                Case False
                    e.Value = "-"
                Case True
                    e.Value = TransfersRec.ReturnDate.ToShortDateString
            End Select

        End If


    End Sub

    ''' <summary>
    ''' Double-click edits when Edit is enabled, otherwise views, so status and access level set by
    ''' procSetUpButtons decide what opens; with neither enabled it does nothing.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles gviewMainView.DoubleClick
        If Me.cbtEdit.Enabled = True Then
            Me.procEditTransfer()
        Else
            If Me.cbtView.Enabled = True Then
                Me.procViewTransfer()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Publishes the newly focused transfer, loads the part it moved, and, if a components manager
    ''' for the same vessel is open, focuses that part's owner component and the part there. The
    ''' buttons are reset last.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedTransferItemStamp = Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedTransferItemStamp = ""
        End If

        If Me.SelectedTransferItemStamp <> "" Then
            ' Loads PartTransferred from the database by TransferItemItemStamp on every focus
            ' change, so the part data is fresh before it is used below.
            Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).PartTransferred.LoadByItemStamp(Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).TransferItemItemStamp)

            ' Both the part's ItemStamp and its owner component number must be non-empty before
            ' the components manager is asked to select them.
            If Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).PartTransferred.ItemStamp <> "" And Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).PartTransferred.ComponentNumberOwner <> "" Then
                For i As Int32 = 0 To (System.Windows.Forms.Application.OpenForms.Count - 1)
                    Try
                        ' The components manager is found by its exact title text, "<vessel name>
                        ' - components manager"; errors from the cast or the remote calls are
                        ' swallowed and the loop carries on.
                        If System.Windows.Forms.Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                            CType(System.Windows.Forms.Application.OpenForms.Item(i), frmComponentsManager).RemoteSelectComponent((Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).PartTransferred.ComponentNumberOwner))
                            CType(System.Windows.Forms.Application.OpenForms.Item(i), frmComponentsManager).RemoteSelectPart((Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).PartTransferred.ItemStamp))
                        End If
                    Catch ex As Exception

                    End Try
                Next i
            End If
        End If

        ' Also runs when no row is focused, so the frame's key becomes an empty string.
        frmZALVINIA.ZALVINIA.Frames("LOGTNS" & Me.Vessel.ItemStamp).ItemSelectedKeys("gridTransfers").ItemKey = Me.SelectedTransferItemStamp
        Me.procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Opens the transfer dialog read-only for the focused record. The frame key "TRANDLG" plus the
    ''' vessel ItemStamp lets ManageFrame refuse a further dialog; the record is reloaded by
    ''' ItemStamp rather than taken from the list.
    ''' </summary>
    Private Sub procViewTransfer()
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedTransferItemStamp = Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedTransferItemStamp = ""
        End If

        ' The "View" mode argument is also passed to ManageFrame, alongside the count 1 given in
        ' every call here.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRANDLG" & Me.Vessel.ItemStamp, 1, "View") = True Then
            ' With no focused row the stamp is empty, and the transfer is built with an empty key.
            Dim QBSLine As New GSS.clsMATransfer(Me.SelectedTransferItemStamp, Me.Vessel.VesselsConnectionString, Me.Vessel.DatabaseConnectionString)
            Dim TransfersViewEdit As New dlgTransferPARTNewEdit(QBSLine, Me.Vessel, "View", "TransfersManager")
            TransfersViewEdit.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Transfers manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as procViewTransfer with "Edit" mode. The dialog is owned by this form, which
    ''' blocks closing, and receives "TransfersManager" as its caller name.
    ''' </summary>
    Private Sub procEditTransfer()
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Me.SelectedTransferItemStamp = Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            Me.SelectedTransferItemStamp = ""
        End If

        ' View and Edit use the same frame key and differ only in the mode argument.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRANDLG" & Me.Vessel.ItemStamp, 1, "Edit") = True Then
            Dim TransfersEdit As New GSS.clsMATransfer(Me.SelectedTransferItemStamp, Me.Vessel.VesselsConnectionString, Me.Vessel.DatabaseConnectionString)
            Dim TransfersViewEdit As New dlgTransferPARTNewEdit(TransfersEdit, Me.Vessel, "Edit", "TransfersManager")
            TransfersViewEdit.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Transfers manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' After a Yes, reloads the focused transfer, stamps DateModified, sets the status returned by
    ''' SetStatus("Canceled") and saves it. A result of 1 from UpdateEdit counts as success.
    ''' </summary>
    Private Sub procCancelTransfer()
        If DevExpress.XtraEditors.XtraMessageBox.Show("Cancel selected transfer?", "Transfers manager", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                Me.SelectedTransferItemStamp = Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                Me.SelectedTransferItemStamp = ""
            End If

            ' Built from the database by ItemStamp, so the update starts from stored values and
            ' not from the grid copy.
            Dim TransfersEdit As New GSS.clsMATransfer(SelectedTransferItemStamp, Me.Vessel.VesselsConnectionString, Me.Vessel.DatabaseConnectionString)
            TransfersEdit.DateModified = DateTime.Now
            ' Status is assigned the value SetStatus returns, not the literal text.
            TransfersEdit.Status = TransfersEdit.SetStatus("Canceled")

            ' RefreshData "Edit" reloads the record in place, so its Status becomes "Canceled" and
            ' procSetUpButtons then leaves only View enabled.
            If TransfersEdit.UpdateEdit(False, "") = 1 Then
                Me.RefreshData(Me.SelectedTransferItemStamp, "Edit")
                Me.procSetUpButtons()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Transfer not canceled.", "Transfers manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' Answering No shows the same message as a failed update.
            DevExpress.XtraEditors.XtraMessageBox.Show("Transfer not canceled.", "Transfers manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' After a Yes, reloads the focused transfer, stamps DateModified and calls UpdateDelete. A
    ''' result of 1 counts as success and removes the row from the bound list through RefreshData
    ''' "Delete"; any other result leaves the list as it was.
    ''' </summary>
    Private Sub procDeleteTransfer()
        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected transfer?", "Transfers manager", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                Me.SelectedTransferItemStamp = Me.TransfersList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                Me.SelectedTransferItemStamp = ""
            End If

            Dim TransfersDelete As New GSS.clsMATransfer(SelectedTransferItemStamp, Me.Vessel.VesselsConnectionString, Me.Vessel.DatabaseConnectionString)
            TransfersDelete.DateModified = DateTime.Now

            ' The same False and empty-string arguments are passed as to UpdateEdit in
            ' procCancelTransfer.
            If TransfersDelete.UpdateDelete(False, "") = 1 Then
                ' RefreshData then reads the new selection from the row the grid focuses after the
                ' removal.
                Me.RefreshData(Me.SelectedTransferItemStamp, "Delete")
                Me.procSetUpButtons()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Transfer not deleted.", "Transfers manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Transfer not deleted.", "Transfers manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The buttons and the popup items below route to the same four procedures; each button is
    ''' enabled together with its popup item by procSetUpButtons.
    ''' </summary>
    Private Sub cbtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtView.Click
        Me.procViewTransfer()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtEdit.Click
        Me.procEditTransfer()
    End Sub
    Private Sub cbtCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtCancel.Click
        Me.procCancelTransfer()
    End Sub
    Private Sub cbtDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtDelete.Click
        Me.procDeleteTransfer()
    End Sub
    ''' <summary>
    ''' ViewTransfer, EditTransfer, CancelTransfer and DeleteTransfer are the popup menu items whose
    ''' Enabled state procSetUpButtons sets by name.
    ''' </summary>
    Private Sub ViewTransfer_Click(sender As Object, e As EventArgs) Handles ViewTransfer.Click
        Me.procViewTransfer()
    End Sub
    Private Sub EditTransfer_Click(sender As Object, e As EventArgs) Handles EditTransfer.Click
        Me.procEditTransfer()
    End Sub
    Private Sub CancelTransfer_Click(sender As Object, e As EventArgs) Handles CancelTransfer.Click
        Me.procCancelTransfer()
    End Sub
    Private Sub DeleteTransfer_Click(sender As Object, e As EventArgs) Handles DeleteTransfer.Click
        Me.procDeleteTransfer()
    End Sub

    ''' <summary>
    ''' Searches with the status checks and both search texts at once.
    ''' </summary>
    Private Sub cbtSearchAllCriteria_Click(sender As Object, e As EventArgs) Handles cbtSearchAllCriteria.Click
        Me.procFilterBy("All")
    End Sub

    ''' <summary>
    ''' Only the editor button at index 1 reruns the query with the checked statuses and no search
    ''' text; other buttons are ignored.
    ''' </summary>
    Private Sub cmbchkSearchTransferStatus_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbchkSearchTransferStatus.ButtonClick
        Select Case e.Button.Index
            Case 1
                Me.procFilterBy("TransferStatus")
        End Select
    End Sub

    ''' <summary>
    ''' The button at index 0 searches by number; the name box is not used by this filter.
    ''' </summary>
    Private Sub txtSearchTransferNumber_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSearchTransferNumber.ButtonClick
        Select Case e.Button.Index
            Case 0
                Me.procFilterBy("TransferPositionNumber")
        End Select
    End Sub

    ''' <summary>
    ''' The button at index 0 searches by name; the number box is not used by this filter.
    ''' </summary>
    Private Sub txtSearchTransferName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSearchTransferName.ButtonClick
        Select Case e.Button.Index
            Case 0
                Me.procFilterBy("TransferPositionName")
        End Select
    End Sub

    ''' <summary>
    ''' Checking or unchecking statuses does not reload anything; the list changes only when the
    ''' status button, a search button or "All" is pressed.
    ''' </summary>
    Private Sub cmbchkSearchTransferStatus_EditValueChanged(sender As Object, e As EventArgs) Handles cmbchkSearchTransferStatus.EditValueChanged

    End Sub
End Class
