' Shows a vessel's stock log transactions in a DevExpress grid, either all entries or only those
' for one part/consumable number and order number. The constructors build the transaction list
' while a wait form is shown, and Load binds it, selects the focused row and closes the wait form.
' The Select/Edit/Delete refresh path and row focus changes keep SelectedTransactionItemStamp and
' SelectedTransactionOwner in step with the grid. procSetUpButtons turns those two fields and the
' user's access rights into the enabled state of the buttons and popup menu. The main window's
' frame registry is updated under the key "LOGTRA" plus the vessel stamp while the form lives, and
' cleared when it closes.
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Preview
Imports DevExpress.XtraEditors

Public Class frmLogTransactions

    ''' <summary>
    ''' Set True in both constructors once the form is sized, and never reset in the code shown
    ''' here.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the start of a constructor until the end of Load, which covers data loading and
    ''' the first button setup.
    ''' </summary>
    Public flagLoadingData As Boolean = False

    ''' <summary>
    ''' Key of the focused transaction; an empty string means no row is selected, which
    ''' procSetUpButtons treats as an empty table.
    ''' </summary>
    Public SelectedTransactionItemStamp As String = ""
    ''' <summary>
    ''' LogUserName of the focused row, compared with the current user's signature so the owner of
    ''' an entry may still edit it.
    ''' </summary>
    Public SelectedTransactionOwner As String = ""

    ''' <summary>
    ''' RTF texts handed to the print header/footer dialog; both are public, so they can be set from
    ''' outside this form.
    ''' </summary>
    Public strRtfHeader As String = ""
    Public strRtfFooter As String = ""

    ''' <summary>
    ''' Supplies the database connection string, the name shown in the title and the ItemStamp that
    ''' forms the frame keys.
    ''' </summary>
    Private Vessel As clsVessel

    '----------------------------------------------------------------------------------------------------------------------------
    Private TransactionsList As clsMALogTransactionItemList

    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager ' running wait dialog (instance)

    ''' <summary>
    ''' Opens the unfiltered view. The wait form is shown before the list is built, so it covers the
    ''' database load, and it is closed only at the end of Load.
    ''' </summary>
    Public Sub New(relVessel As clsVessel)
        flagLoadingData = True
        InitializeComponent()
        GetFormSize(Me, False)
        flagCanClose = True

        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - transactions - all log entries"
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        TransactionsList = New clsMALogTransactionItemList(Vessel.DatabaseConnectionString)

    End Sub

    ''' <summary>
    ''' Opens the filtered view: the list is built from the part/consumable number and order number,
    ''' and the rest of the set-up matches the other constructor.
    ''' </summary>
    Public Sub New(relVessel As clsVessel, relPartConsumableNumber As String, relOrderNumber As String)
        flagLoadingData = True
        InitializeComponent()
        GetFormSize(Me, False)
        flagCanClose = True

        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - transactions - selected log entries"
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        TransactionsList = New clsMALogTransactionItemList(relPartConsumableNumber, relOrderNumber, Vessel.DatabaseConnectionString)

    End Sub

    ''' <summary>
    ''' Repaints the main window each time this form loses activation.
    ''' </summary>
    Private Sub frmLogTransactions_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the window geometry, then closes this form's frame entry. The key must match the one
    ''' written in procGetData, RefreshData and FocusedRowChanged.
    ''' </summary>
    Private Sub frmLogTransactions_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        SaveFormSize(Me, Nothing)

        frmZALVINIA.ZALVINIA.ManageFrame("Close", "LOGTRA" & Vessel.ItemStamp, 1, "View")

    End Sub

    ''' <summary>
    ''' Closing is refused while any owned window is open; the view/edit dialogs and the
    ''' header/footer dialog are all owned by this form.
    ''' </summary>
    Private Sub frmLogTransactions_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.OwnedForms.Count <> 0 Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Font scaling runs before the data is bound, and the splash screen closes only after
    ''' procGetData returns.
    ''' </summary>
    Private Sub frmLogTransactions_Load(sender As Object, e As EventArgs) Handles Me.Load
        '-------------------------------------------------------------------------------------------------------------------------------------
        'Form font
        Dim startScale As Graphics = Me.CreateGraphics()
        ' At 96 DPI nothing changes. At 120 DPI the form and popup menu fonts are multiplied by
        ' 96/120 = 0.8, so a 10 pt font becomes 8 pt.
        If startScale.DpiX <> 96 Then
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 96 / startScale.DpiX)
            popmnuTransactions.Font = New System.Drawing.Font(popmnuTransactions.Font.FontFamily, popmnuTransactions.Font.Size * 96 / startScale.DpiX)

            ' These controls and the column appearances use the factor 100/DPI instead. At 120 DPI
            ' a 10 pt font becomes about 8.33 pt.
            gboxTransactions.Font = New System.Drawing.Font(gboxTransactions.Font.FontFamily, gboxTransactions.Font.Size * 100 / startScale.DpiX)
            cbtNew.Font = New System.Drawing.Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / startScale.DpiX)
            cbtEdit.Font = New System.Drawing.Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / startScale.DpiX)
            cbtDelete.Font = New System.Drawing.Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / startScale.DpiX)
            cbtView.Font = New System.Drawing.Font(cbtView.Font.FontFamily, cbtView.Font.Size * 100 / startScale.DpiX)
            cbtClose.Font = New System.Drawing.Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / startScale.DpiX)
            gridTransactions.Font = New System.Drawing.Font(gridTransactions.Font.FontFamily, gridTransactions.Font.Size * 100 / startScale.DpiX)

            colComponentNumber.AppearanceHeader.Font = New System.Drawing.Font(colComponentNumber.AppearanceHeader.Font.FontFamily, colComponentNumber.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colComponentNumber.AppearanceCell.Font = New System.Drawing.Font(colComponentNumber.AppearanceCell.Font.FontFamily, colComponentNumber.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colComponentTitle.AppearanceHeader.Font = New System.Drawing.Font(colComponentTitle.AppearanceHeader.Font.FontFamily, colComponentTitle.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colComponentTitle.AppearanceCell.Font = New System.Drawing.Font(colComponentTitle.AppearanceCell.Font.FontFamily, colComponentTitle.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colOwnerNumber.AppearanceHeader.Font = New System.Drawing.Font(colOwnerNumber.AppearanceHeader.Font.FontFamily, colOwnerNumber.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colOwnerNumber.AppearanceCell.Font = New System.Drawing.Font(colOwnerNumber.AppearanceCell.Font.FontFamily, colOwnerNumber.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colDateTime.AppearanceHeader.Font = New System.Drawing.Font(colDateTime.AppearanceHeader.Font.FontFamily, colDateTime.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colDateTime.AppearanceCell.Font = New System.Drawing.Font(colDateTime.AppearanceCell.Font.FontFamily, colDateTime.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            mycolOperation.AppearanceHeader.Font = New System.Drawing.Font(mycolOperation.AppearanceHeader.Font.FontFamily, mycolOperation.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            mycolOperation.AppearanceCell.Font = New System.Drawing.Font(mycolOperation.AppearanceCell.Font.FontFamily, mycolOperation.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colQuantity.AppearanceHeader.Font = New System.Drawing.Font(colQuantity.AppearanceHeader.Font.FontFamily, colQuantity.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colQuantity.AppearanceCell.Font = New System.Drawing.Font(colQuantity.AppearanceCell.Font.FontFamily, colQuantity.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colUnit.AppearanceHeader.Font = New System.Drawing.Font(colUnit.AppearanceHeader.Font.FontFamily, colUnit.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colUnit.AppearanceCell.Font = New System.Drawing.Font(colUnit.AppearanceCell.Font.FontFamily, colUnit.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colRequisitionOrder.AppearanceHeader.Font = New System.Drawing.Font(colRequisitionOrder.AppearanceHeader.Font.FontFamily, colRequisitionOrder.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colRequisitionOrder.AppearanceCell.Font = New System.Drawing.Font(colRequisitionOrder.AppearanceCell.Font.FontFamily, colRequisitionOrder.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colInvoice.AppearanceHeader.Font = New System.Drawing.Font(colInvoice.AppearanceHeader.Font.FontFamily, colInvoice.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colInvoice.AppearanceCell.Font = New System.Drawing.Font(colInvoice.AppearanceCell.Font.FontFamily, colInvoice.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colRemarks.AppearanceHeader.Font = New System.Drawing.Font(colRemarks.AppearanceHeader.Font.FontFamily, colRemarks.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colRemarks.AppearanceCell.Font = New System.Drawing.Font(colRemarks.AppearanceCell.Font.FontFamily, colRemarks.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colLogUserName.AppearanceHeader.Font = New System.Drawing.Font(colLogUserName.AppearanceHeader.Font.FontFamily, colLogUserName.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colLogUserName.AppearanceCell.Font = New System.Drawing.Font(colLogUserName.AppearanceCell.Font.FontFamily, colLogUserName.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colLogUserPosition.AppearanceHeader.Font = New System.Drawing.Font(colLogUserPosition.AppearanceHeader.Font.FontFamily, colLogUserPosition.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colLogUserPosition.AppearanceCell.Font = New System.Drawing.Font(colLogUserPosition.AppearanceCell.Font.FontFamily, colLogUserPosition.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colOperationPlace.AppearanceHeader.Font = New System.Drawing.Font(colOperationPlace.AppearanceHeader.Font.FontFamily, colOperationPlace.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colOperationPlace.AppearanceCell.Font = New System.Drawing.Font(colOperationPlace.AppearanceCell.Font.FontFamily, colOperationPlace.AppearanceCell.Font.Size * 100 / startScale.DpiX)
            colDelivererName.AppearanceHeader.Font = New System.Drawing.Font(colDelivererName.AppearanceHeader.Font.FontFamily, colDelivererName.AppearanceHeader.Font.Size * 100 / startScale.DpiX)
            colDelivererName.AppearanceCell.Font = New System.Drawing.Font(colDelivererName.AppearanceCell.Font.FontFamily, colDelivererName.AppearanceCell.Font.Size * 100 / startScale.DpiX)

        End If
        ' The Graphics object is released as soon as the DPI has been read.
        startScale.Dispose()
        '-------------------------------------------------------------------------------------------------------------------------------------
        GetFormSize(Me, False)

        procGetData()

        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        procSetUpButtons()

        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Binds the grid to the list and records the initially focused row as the selection.
    ''' </summary>
    Private Sub procGetData()

        gridTransactions.DataSource = TransactionsList
        gridTransactions.MainView.RefreshData()

        ' Integer.MinValue is the grid's invalid row handle, so this block runs only when some row
        ' has focus.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                ' Any failure while reading the focused row is swallowed. The selection fields
                ' then keep their previous values, which is an empty string on first load.
                SelectedTransactionItemStamp = gviewMainView.GetFocusedDataRow()("ItemStamp").ToString
                SelectedTransactionOwner = gviewMainView.GetFocusedDataRow()("LogUserName").ToString
                ' Tells the main window which row is selected in this frame, under the key
                ' "gridLT".
                frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Vessel.ItemStamp).ItemSelectedKeys("gridLT").ItemKey = SelectedTransactionItemStamp

            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Called after a transaction dialog changes data. "New" reloads the whole list from the
    ''' database, "Edit" reloads only the matching item in place, and "Delete" removes the first
    ''' item with that stamp. Any other mode leaves the list untouched, but the grid is still
    ''' rebound and the row reselected.
    ''' </summary>
    Public Sub RefreshData(SelectedTransaction As String, RefreshMode As String)

        Select Case RefreshMode
            Case "New"
                TransactionsList = New clsMALogTransactionItemList(Vessel.DatabaseConnectionString)

            Case "Edit"
                ' A linear search by ItemStamp. If no item matches, nothing is reloaded.
                For intTransactionsRow As Integer = 0 To TransactionsList.Count - 1
                    If TransactionsList(intTransactionsRow).ItemStamp = SelectedTransaction Then
                        ' The item re-reads its own record by stamp, so the list keeps its order
                        ' and length.
                        TransactionsList.Item(intTransactionsRow).LoadByItemStamp(TransactionsList.Item(intTransactionsRow).ItemStamp)
                        Exit For
                    End If
                Next

            Case "Delete"
                For intTransactionsRow As Integer = 0 To TransactionsList.Count - 1
                    If TransactionsList(intTransactionsRow).ItemStamp = SelectedTransaction Then
                        ' Exit For is needed because removing shifts later indexes and the loop
                        ' bound was fixed at Count - 1.
                        TransactionsList.RemoveAt(intTransactionsRow)
                        Exit For
                    End If
                Next

        End Select

        ' Rebinding is needed after "New" because that case replaced the list object the grid was
        ' showing.
        gridTransactions.DataSource = TransactionsList
        gridTransactions.MainView.RefreshData()

        ' The passed stamp is stored even when it no longer exists, for example after a delete. In
        ' that case the locate below finds nothing and the focus stays where the grid put it.
        SelectedTransactionItemStamp = SelectedTransaction
        frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Vessel.ItemStamp).ItemSelectedKeys("gridLT").ItemKey = SelectedTransactionItemStamp
        RemoteSelectTransaction(SelectedTransactionItemStamp)

        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Focuses the grid row whose ItemStamp display text equals the given key, searching from row
    ''' 0.
    ''' </summary>
    Public Sub RemoteSelectTransaction(SelectedTransaction As String)

        ' If the column lookup or locate throws, RowHandle stays 0 and the first row is focused.
        Dim RowHandle As Integer = 0
        Dim KeyColumn As DevExpress.XtraGrid.Columns.GridColumn = gviewMainView.Columns("ItemStamp")

        Try
            SelectedTransactionItemStamp = SelectedTransaction
            RowHandle = gviewMainView.LocateByDisplayText(0, KeyColumn, SelectedTransactionItemStamp)
        Catch ex As Exception
        End Try

        ' LocateByDisplayText returns the invalid handle Integer.MinValue when no row matches.
        ' Focus is then left unchanged.
        If RowHandle <> Integer.MinValue Then
            gviewMainView.FocusedRowHandle = RowHandle
        End If

    End Sub

    ''' <summary>
    ''' Buttons and popup items are first enabled by selection state, then narrowed by access
    ''' rights. Each access check runs only for an item that is still enabled, so disabled items
    ''' skip the database query.
    ''' </summary>
    Private Sub procSetUpButtons()
        'setup buttons and popup menus

        If SelectedTransactionItemStamp = "" Then

            'this is case when we do not have any row selected (empty table)
            cbtNew.Enabled = True
            ' With no selection, Edit, Delete and View are always off. Only New depends on access
            ' rights.
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            ' View has no access check in either branch; it depends only on there being a
            ' selection.
            cbtView.Enabled = False

            ' The popup menu items are addressed by name, so they must keep the names
            ' "NewTransaction", "EditTransaction", "DeleteTransaction" and "ViewTransaction".
            popmnuTransactions.Items("NewTransaction").Enabled = True
            popmnuTransactions.Items("EditTransaction").Enabled = False
            popmnuTransactions.Items("DeleteTransaction").Enabled = False
            popmnuTransactions.Items("ViewTransaction").Enabled = False

            ' for sure if create dialog is not launched

            If cbtNew.Enabled Then cbtNew.Enabled = GetAccessGranted("TransactionsManager", "NewTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            ' These checks cannot change anything here, because Edit and Delete were just
            ' disabled.
            If cbtEdit.Enabled Then cbtEdit.Enabled = GetAccessGranted("TransactionsManager", "EditTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled Then cbtDelete.Enabled = GetAccessGranted("TransactionsManager", "DeleteTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuTransactions.Items("NewTransaction").Enabled Then popmnuTransactions.Items("NewTransaction").Enabled = GetAccessGranted("TransactionsManager", "NewTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuTransactions.Items("EditTransaction").Enabled Then popmnuTransactions.Items("EditTransaction").Enabled = GetAccessGranted("TransactionsManager", "EditTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuTransactions.Items("DeleteTransaction").Enabled Then popmnuTransactions.Items("DeleteTransaction").Enabled = GetAccessGranted("TransactionsManager", "DeleteTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)


        Else

            'normal case -> we have at at least one row
            cbtNew.Enabled = True
            ' With a selection, all four actions start enabled before the rights checks.
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtView.Enabled = True

            popmnuTransactions.Items("NewTransaction").Enabled = True
            popmnuTransactions.Items("EditTransaction").Enabled = True
            popmnuTransactions.Items("DeleteTransaction").Enabled = True
            popmnuTransactions.Items("ViewTransaction").Enabled = True

            ' for sure if create dialog is not launched

            If cbtNew.Enabled Then cbtNew.Enabled = GetAccessGranted("TransactionsManager", "NewTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            ' Each right is looked up under the "TransactionsManager" section for the current
            ' user's access level in the vessels database.
            If cbtEdit.Enabled Then cbtEdit.Enabled = GetAccessGranted("TransactionsManager", "EditTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled Then cbtDelete.Enabled = GetAccessGranted("TransactionsManager", "DeleteTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If popmnuTransactions.Items("NewTransaction").Enabled Then popmnuTransactions.Items("NewTransaction").Enabled = GetAccessGranted("TransactionsManager", "NewTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuTransactions.Items("EditTransaction").Enabled Then popmnuTransactions.Items("EditTransaction").Enabled = GetAccessGranted("TransactionsManager", "EditTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuTransactions.Items("DeleteTransaction").Enabled Then popmnuTransactions.Items("DeleteTransaction").Enabled = GetAccessGranted("TransactionsManager", "DeleteTransaction", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            ' The owner override runs after the rights checks. For example, a user without
            ' EditTransaction rights whose signature equals the row's LogUserName gets Edit back.
            ' Delete has no such override.
            If cbtEdit.Enabled = False And SelectedTransactionItemStamp <> "" Then If SelectedTransactionOwner = frmZALVINIA.ZALVINIA.User.UserSignature Then cbtEdit.Enabled = True
            If popmnuTransactions.Items("EditTransaction").Enabled = False And SelectedTransactionItemStamp <> "" Then If SelectedTransactionOwner = frmZALVINIA.ZALVINIA.User.UserSignature Then popmnuTransactions.Items("EditTransaction").Enabled = True

            ' end of access check

        End If

    End Sub

    ''' <summary>
    ''' Re-reads the focused row, then opens a read-only transaction dialog if the main window
    ''' allows another one.
    ''' </summary>
    Private Sub procViewTransaction()

        ' The data source index is used directly as the list index, which holds only while the
        ' grid is bound to TransactionsList.
        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedTransactionItemStamp = TransactionsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedTransactionOwner = TransactionsList(gviewMainView.GetFocusedDataSourceRowIndex).LogUserName
        Else
            SelectedTransactionItemStamp = ""
            SelectedTransactionOwner = ""
        End If

        ' check if the form is not already open
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRANDLG" & Vessel.ItemStamp, 1, "View") Then

            ' The dialog gets a fresh item loaded by stamp, not the instance held in the grid
            ' list.
            Dim thisTransaction As clsMALogTransactionItem = New clsMALogTransactionItem(SelectedTransactionItemStamp, Vessel.DatabaseConnectionString, False)

            Dim FormDialog2 As New dlgTransactionEditView(thisTransaction, Vessel, "View")
            ' Owning the dialog is what blocks this form from closing while the dialog is open.
            FormDialog2.Owner = Me
            FormDialog2.Show()

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub procNewTransaction()

    End Sub

    ''' <summary>
    ''' Same flow as viewing, but opens the dialog in "Edit" mode; the dialog is expected to report
    ''' changes back through RefreshData.
    ''' </summary>
    Private Sub procEditTransaction()

        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedTransactionItemStamp = TransactionsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedTransactionOwner = TransactionsList(gviewMainView.GetFocusedDataSourceRowIndex).LogUserName
        Else
            SelectedTransactionItemStamp = ""
            SelectedTransactionOwner = ""
        End If

        ' check if the form is not already open
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRANDLG" & Vessel.ItemStamp, 1, "Edit") Then

            Dim thisTransaction As clsMALogTransactionItem = New clsMALogTransactionItem(SelectedTransactionItemStamp, Vessel.DatabaseConnectionString, False)

            Dim FormDialog2 As New dlgTransactionEditView(thisTransaction, Vessel, "Edit")
            FormDialog2.Owner = Me
            FormDialog2.Show()

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub procDeleteTransaction()

    End Sub

    ''' <summary>
    ''' Supplies the image cells for the unbound columns. Images are picked by fixed index, so
    ''' imlIML must hold at least eight images in this order.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        ' ListSourceRowIndex indexes TransactionsList directly, so the grid must stay bound to
        ' this list.
        Dim currentRowValue As clsMALogTransactionItem = TransactionsList(e.ListSourceRowIndex)

        ' Operation "D" shows image 4, "C" shows image 5, and any other code, empty included,
        ' shows image 3.
        If e.Column.FieldName = "mycolOperation" And e.IsGetData Then
            Select Case currentRowValue.Operation
                Case Is = "D"
                    e.Value = imlIML.Images(4)
                Case Is = "C"
                    e.Value = imlIML.Images(5)
                Case Else
                    e.Value = imlIML.Images(3)
            End Select
        End If

        ' A set IsInventarisation flag shows image 6; otherwise image 3 is shown.
        If e.Column.FieldName = "mycolIsInventarisation" And e.IsGetData Then
            If currentRowValue.IsInventarisation Then
                e.Value = imlIML.Images(6)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If


        ' A set IsTransfer flag shows image 7; otherwise image 3 is shown.
        If e.Column.FieldName = "mycolIsTransfer" And e.IsGetData Then

            If currentRowValue.IsTransfer Then
                e.Value = imlIML.Images(7)
            Else
                e.Value = imlIML.Images(3)
            End If

        End If

    End Sub

    ''' <summary>
    ''' A double-click opens the editor when Edit is allowed, falls back to the viewer, and does
    ''' nothing when neither button is enabled (for example on an empty table).
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick

        If cbtEdit.Enabled Then
            procEditTransaction()
        ElseIf cbtView.Enabled Then
            procViewTransaction()
        End If

    End Sub

    ''' <summary>
    ''' Keeps the selection fields, the main window's stored key and the button states in step with
    ''' every focus change.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged

        ' When no valid row has focus, both fields are cleared, which puts procSetUpButtons into
        ' its empty-table branch.
        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedTransactionItemStamp = TransactionsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedTransactionOwner = TransactionsList(gviewMainView.GetFocusedDataSourceRowIndex).LogUserName
        Else
            SelectedTransactionItemStamp = ""
            SelectedTransactionOwner = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Vessel.ItemStamp).ItemSelectedKeys("gridLT").ItemKey = SelectedTransactionItemStamp

        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Custom buttons are told apart by VisibleIndex: 0 opens help and 1 opens the print
    ''' header/footer dialog. Reordering or hiding the buttons changes which action runs.
    ''' </summary>
    Private Sub gboxTransactions_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxTransactions.CustomButtonClick
        Select Case e.Button.Properties.VisibleIndex

            Case Is = 0 'help

                ' "Help viewer" opens the built-in help form. "Web browser" hands the page to the
                ' system's default handler. Any other setting does nothing.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

                    Case "Help viewer"

                        ' The help form is limited through the main window's "Help" frame entry;
                        ' the browser path has no such limit.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                            Dim MyHelp As New frmHelp

                            MyHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            MyHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                                Case Is = "On-line"

                                    ' For on-line help without a working connection, the form
                                    ' falls back to the local server but still uses the same page
                                    ' name.
                                    If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                        MyHelp.HelpFilesLocation = "Local server"
                                    Else
                                        MyHelp.HelpFilesLocation = "On-line"
                                    End If

                                    ' Only English and Polish set a page. Any other language
                                    ' leaves HelpFile unset before the form is shown.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case Is = "English"
                                            MyHelp.HelpFile = "9180_LogTransactions.html"
                                        Case Is = "Polish"
                                            MyHelp.HelpFile = "9180_LogTransactionsPOL.html"
                                    End Select


                                Case Is = "Local server"

                                    MyHelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case Is = "English"
                                            MyHelp.HelpFile = "9180_LogTransactions.html"
                                        Case Is = "Polish"
                                            MyHelp.HelpFile = "9180_LogTransactionsPOL.html"
                                    End Select

                            End Select
                            MyHelp.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If



                    ' In browser mode there is no connectivity fallback. An unknown location or
                    ' language opens nothing.
                    Case "Web browser"

                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                            Case Is = "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case Is = "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9180_LogTransactions.html")
                                    Case Is = "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9180_LogTransactionsPOL.html")
                                End Select

                            Case Is = "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case Is = "English"
                                        ' Local pages are found by plain concatenation, so
                                        ' HelpDirectoryLocal must end with a path separator.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9180_LogTransactions.html")
                                    Case Is = "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9180_LogTransactionsPOL.html")
                                End Select

                        End Select

                End Select

            ' The wait cursor covers only the construction of the dialog and is restored before it
            ' is shown.
            Case Is = 1 'print header/footer form
                Dim myCursor As Cursor
                myCursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' The dialog receives the current RTF header and footer and the vessel's database
                ' language, under the "LogTransactions" key.
                Dim FormDialog2 As New dlgPrintHeaderFooter("LogTransactions", strRtfHeader, strRtfFooter, Vessel.VesselStatus.DBLanguage)
                System.Windows.Forms.Cursor.Current = myCursor
                ' Showing the dialog with this form as owner also blocks closing, through
                ' FormClosing, while it is open.
                FormDialog2.Show(Me)
        End Select
    End Sub

    ''' <summary>
    ''' Each action is reachable from both a button and a popup item, and both routes call the same
    ''' procedure.
    ''' </summary>
    Private Sub cbtView_Click(sender As Object, e As EventArgs) Handles cbtView.Click
        procViewTransaction()
    End Sub

    Private Sub ViewTransaction_Click(sender As Object, e As EventArgs) Handles ViewTransaction.Click
        procViewTransaction()
    End Sub

    Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click
        procNewTransaction()
    End Sub

    Private Sub NewTransaction_Click(sender As Object, e As EventArgs) Handles NewTransaction.Click
        procNewTransaction()
    End Sub

    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
        procEditTransaction()
    End Sub

    Private Sub EditTransaction_Click(sender As Object, e As EventArgs) Handles EditTransaction.Click
        procEditTransaction()
    End Sub

    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click
        procDeleteTransaction()
    End Sub

    Private Sub DeleteTransaction_Click(sender As Object, e As EventArgs) Handles DeleteTransaction.Click
        procDeleteTransaction()
    End Sub

    ''' <summary>
    ''' Closing runs FormClosing first, so the form stays open while an owned dialog exists.
    ''' </summary>
    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub

End Class
