' Lists transfer locations in a DevExpress grid bound to a clsMATransferLocationList loaded from
' the connection string given to the constructor. It opens dlgTransferLocationNewEdit to view, add
' or edit a location, and deletes a location after the user confirms. The constructor shows a wait
' form and Load closes it once procGetData has filled the grid, so the two must run in that order.
' SelectedTransferLocationItemStamp holds the ItemStamp of the focused row, or "" when no row is
' focused. Focus changes and refreshes copy it into frmZALVINIA.ZALVINIA's Frames entry, and
' procSetUpButtons reads it to enable buttons and menu items, narrowed by GetAccessGranted.
Imports DevExpress.XtraEditors

Public Class frmTransferLocationsManager
    'private
    Private VesselsConnectionString As String
    ''' <summary>
    ''' Bound as the grid's DataSource, so the grid's data-source row indices index straight into
    ''' this list when a focused row is turned into an ItemStamp.
    ''' </summary>
    Private TransferLocationsList As clsMATransferLocationList
    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    'public
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the start of the constructor until the last step of Load, so it marks the whole
    ''' construction and first data load.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' ItemStamp of the current selection, where "" means nothing is selected; procSetUpButtons
    ''' disables Edit, Delete and View on "".
    ''' </summary>
    Public SelectedTransferLocationItemStamp As String = ""

#Region "CONSTRUCTOR"
    ''' <summary>
    ''' Sets flagLoadingData, shows the wait form and stores the connection string; the wait form
    ''' stays up until Load closes it after the first data load.
    ''' </summary>
    Public Sub New(ByVal nVesselsConnectionString As String)
        ' POCZĄTEK: LOADING ---------------------------------------------------------------------
        flagLoadingData = True

        InitializeComponent()

        GetFormSize(Me, False)
        flagCanClose = True

        VesselsConnectionString = nVesselsConnectionString
        Me.Text = "Transfer locations manager"

        ' ELEMENTY GUI: pokazanie kontrolki: "IN PROGRESS..."
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' Gives the field a list built with the parameterless constructor until procGetData
        ' replaces it with one loaded through VesselsConnectionString.
        TransferLocationsList = New clsMATransferLocationList()
    End Sub

#End Region
    '----------------------------------------------------------| FORM |----------------------------------------------------------

#Region "FORM"
    Private Sub frmTransferLocationsManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Repaints the main form whenever this manager loses activation.
        frmZALVINIA.Refresh()
    End Sub
    Private Sub frmTransferLocationsManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        SaveFormSize(Me, Nothing)

        ' Reports the close to frmZALVINIA.ZALVINIA under the same "TransferLocationsManager" key used for
        ' ItemSelectedKeys.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "TransferLocationsManager", 1, "View")
    End Sub
    Private Sub frmTransferLocationsManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Dialogs are opened with Show(Me), which makes them owned forms, so the manager refuses
        ' to close while any view, new or edit dialog is still open.
        If Me.OwnedForms.Count <> 0 Then e.Cancel = True
    End Sub
    Private Sub frmTransferLocationsManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' ELEMENTY GUI: ustawienia czcionek
        Dim tmpGraphics As Graphics = CreateGraphics()
        With tmpGraphics
            ' Only rescales when the screen is not at 96 DPI; the form and popup menu are scaled
            ' by 96/DpiX, so at 120 DPI a 9 pt font becomes 9*96/120 = 7.2 pt.
            If .DpiX <> 96 Then
                Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96 / .DpiX)
                Me.popmnuTransferLocations.Font = New Font(Me.popmnuTransferLocations.Font.FontFamily, Me.popmnuTransferLocations.Font.Size * 96 / .DpiX)
                ' The group box, buttons, grid and column appearances use 100/DpiX instead; at 120
                ' DPI a 10 pt font becomes 10*100/120, about 8.33 pt.
                Me.gboxX.Font = New Font(Me.gboxX.Font.FontFamily, Me.gboxX.Font.Size * 100 / .DpiX)
                Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / .DpiX)
                Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / .DpiX)
                Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / .DpiX)
                Me.cbtView.Font = New Font(Me.cbtView.Font.FontFamily, Me.cbtView.Font.Size * 100 / .DpiX)
                Me.cbtClose.Font = New Font(Me.cbtClose.Font.FontFamily, Me.cbtClose.Font.Size * 100 / .DpiX)

                Me.gridTransferLocations.Font = New Font(Me.gridTransferLocations.Font.FontFamily, Me.gridTransferLocations.Font.Size * 100 / .DpiX)
                Me.colLocationVesselName.AppearanceHeader.Font = New Font(Me.colLocationVesselName.AppearanceHeader.Font.FontFamily, Me.colLocationVesselName.AppearanceHeader.Font.Size * 100 / .DpiX)
                Me.colLocationVesselName.AppearanceCell.Font = New Font(Me.colLocationVesselName.AppearanceCell.Font.FontFamily, Me.colLocationVesselName.AppearanceCell.Font.Size * 100 / .DpiX)
                Me.colLocationVesselDepartment.AppearanceHeader.Font = New Font(Me.colLocationVesselDepartment.AppearanceHeader.Font.FontFamily, Me.colLocationVesselDepartment.AppearanceHeader.Font.Size * 100 / .DpiX)
                Me.colLocationVesselDepartment.AppearanceCell.Font = New Font(Me.colLocationVesselDepartment.AppearanceCell.Font.FontFamily, Me.colLocationVesselDepartment.AppearanceCell.Font.Size * 100 / .DpiX)
                Me.colRemarks.AppearanceHeader.Font = New Font(Me.colRemarks.AppearanceHeader.Font.FontFamily, Me.colRemarks.AppearanceHeader.Font.Size * 100 / .DpiX)
                Me.colRemarks.AppearanceCell.Font = New Font(Me.colRemarks.AppearanceCell.Font.FontFamily, Me.colRemarks.AppearanceCell.Font.Size * 100 / .DpiX)

            End If
        End With
        ' The Graphics object from CreateGraphics is released once the DPI has been read.
        tmpGraphics.Dispose()

        GetFormSize(Me, False)

        ' ŁADOWANIE DANYCH
        Try
            ' If procGetData throws, Finally still closes the wait form, but the exception then
            ' leaves Load, so procSetUpButtons and the reset of flagLoadingData are skipped.
            procGetData()
        Finally
            ' ELEMENTY GUI: schowanie kontrolki: "IN PROGRESS..."
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        End Try


        ' KONFIGURACJA ELEMENTÓW
        procSetUpButtons()

        ' Cleared only after data and buttons are set, so the flag covers the whole first load.
        flagLoadingData = False
    End Sub
#End Region
    '----------------------------------------------------------| FUNKCJE |----------------------------------------------------------
#Region "FUNKCJE"
    ''' <summary>
    ''' Replaces the list with one loaded through the stored connection string, then rebinds the
    ''' grid without trying to keep the earlier selection.
    ''' </summary>
    Private Sub procGetData()
        TransferLocationsList = New clsMATransferLocationList(VesselsConnectionString, False)
        procRefreshDataTransferLocations(False)
    End Sub
#End Region
#Region "METODY PRYWATNE"
    ''' <summary>
    ''' Rebinds the grid to the current list and refreshes the view, then records the focused row's
    ''' ItemStamp. RemainSelection is not read in this body.
    ''' </summary>
    Private Sub procRefreshDataTransferLocations(ByVal RemainSelection As Boolean)
        Me.gridTransferLocations.DataSource = TransferLocationsList

        Me.gridTransferLocations.MainView.RefreshData()

        ' Runs only when a row is focused; with no focused row the stored stamp and the Frames key
        ' keep their earlier values.
        If Not Me.gviewMainView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.InvalidRowHandle Then

            Try
                ' Exceptions are swallowed. If this line throws, the stamp stays as it was; if the
                ' next line throws, the stamp is updated but the Frames key is not.
                SelectedTransferLocationItemStamp = TransferLocationsList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("TransferLocationsManager").ItemSelectedKeys.Item("gridTransferLocations").ItemKey = SelectedTransferLocationItemStamp

            Catch ex As Exception : End Try

        End If
    End Sub
#End Region
#Region "METODY PUBLICZNE"
    ''' <summary>
    ''' Public way to resync the grid after a change. SelectedTransferLocation is the ItemStamp
    ''' involved, and RefreshMode is "New", "Edit" or "Delete". Any other mode only rebinds and
    ''' adopts the passed key.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedTransferLocation As String, ByVal RefreshMode As String)

        Select Case RefreshMode
            ' New reloads the whole list from the database, so the added row appears wherever the
            ' loaded list places it.
            Case "New"
                ' ZAŁADOWANIE DANYCH
                TransferLocationsList = New clsMATransferLocationList(VesselsConnectionString, False)

            ' Edit reloads only the first item whose ItemStamp matches, in place, leaving the
            ' other items untouched; if none matches, nothing is reloaded.
            Case "Edit"
                For i = 0 To TransferLocationsList.Count - 1 Step 1
                    If TransferLocationsList(i).ItemStamp = SelectedTransferLocation Then
                        TransferLocationsList(i).LoadByItemStamp(TransferLocationsList(i).ItemStamp)
                        Exit For
                    End If
                Next

            ' Delete removes the first matching item from the in-memory list only. For stamps A, B
            ' and C, deleting B removes index 1 and leaves A and C. The database delete happened
            ' before this call.
            Case "Delete"
                For i = 0 To TransferLocationsList.Count - 1 Step 1
                    If TransferLocationsList(i).ItemStamp = SelectedTransferLocation Then
                        TransferLocationsList.RemoveAt(i)
                        ' Clearing the key records that the deleted item can no longer be the
                        ' selection.
                        SelectedTransferLocation = ""
                        Exit For
                    End If
                Next
        End Select

        ' Rebinding and refreshing makes the grid show the changed list before the selection is
        ' worked out.
        Me.gridTransferLocations.DataSource = TransferLocationsList

        Me.gridTransferLocations.MainView.RefreshData()

        ' Only New and Edit adopt the passed key as the current selection. For Delete the
        ' row now focused in the grid is adopted.
        If Not RefreshMode = "Delete" Then
            SelectedTransferLocationItemStamp = SelectedTransferLocation
        ElseIf Me.gviewMainView.GetFocusedDataSourceRowIndex <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            SelectedTransferLocationItemStamp = TransferLocationsList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedTransferLocationItemStamp = ""
        End If
        ' Keeps the main form's stored selection for this grid equal to the local stamp, including
        ' "" when nothing is focused after a delete.
        frmZALVINIA.ZALVINIA.Frames("TransferLocationsManager").ItemSelectedKeys.Item("gridTransferLocations").ItemKey = SelectedTransferLocationItemStamp

        ' Moves the grid focus to the adopted stamp, then enables buttons to match it.
        Call RemoteSelectTransferLocation(SelectedTransferLocationItemStamp)
        procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Finds the grid row whose ItemStamp column displays SelectedUnit, searching from row handle
    ''' 0, and focuses it. The stamp is stored even when no row matches.
    ''' </summary>
    Public Sub RemoteSelectTransferLocation(ByVal SelectedUnit As String)

        Dim intIndex As Integer = 0
        Dim colFound As DevExpress.XtraGrid.Columns.GridColumn = Me.gviewMainView.Columns("ItemStamp")

        Try
            SelectedTransferLocationItemStamp = SelectedUnit
            ' LocateByDisplayText returns InvalidRowHandle when nothing matches. If the call
            ' throws, intIndex keeps its initial 0, so row handle 0 gets focus.
            intIndex = gviewMainView.LocateByDisplayText(0, colFound, SelectedTransferLocationItemStamp)

        Catch ex As Exception
        End Try

        ' Focus is left alone when the stamp is not found, for example "" after a delete with an
        ' empty grid.
        If Not intIndex = DevExpress.XtraGrid.GridControl.InvalidRowHandle Then Me.gviewMainView.FocusedRowHandle = intIndex

    End Sub

#End Region
#Region "MENU ELEMENTÓW GUI"
    ''' <summary>
    ''' Enables buttons and popup items from the selection state, then lets GetAccessGranted narrow
    ''' New, Edit and Delete for the user's access level. View is never passed to GetAccessGranted.
    ''' </summary>
    Private Sub procSetUpButtons()
        ' Sprawdzanie uprawnień

        If SelectedTransferLocationItemStamp = "" Then
            Me.cbtNew.Enabled = True

            Me.cbtEdit.Enabled = False
            Me.cbtDelete.Enabled = False
            Me.cbtView.Enabled = False

            Me.popmnuTransferLocations.Items("NewTransferLocation").Enabled = True

            Me.popmnuTransferLocations.Items("EditTransferLocation").Enabled = False
            Me.popmnuTransferLocations.Items("DeleteTransferLocation").Enabled = False
            Me.popmnuTransferLocations.Items("ViewTransferLocation").Enabled = False

            ' Each check runs only for a control still enabled. With no selection, Edit and Delete
            ' are already False, so only New is sent to GetAccessGranted here.
            If Me.cbtNew.Enabled = True Then Me.cbtNew.Enabled = GetAccessGranted("TransferLocationsManager", "NewTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.cbtEdit.Enabled = True Then Me.cbtEdit.Enabled = GetAccessGranted("TransferLocationsManager", "EditTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.cbtDelete.Enabled = True Then Me.cbtDelete.Enabled = GetAccessGranted("TransferLocationsManager", "DeleteTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If Me.popmnuTransferLocations.Items("NewTransferLocation").Enabled = True Then Me.popmnuTransferLocations.Items("NewTransferLocation").Enabled = GetAccessGranted("TransferLocationsManager", "NewTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.popmnuTransferLocations.Items("EditTransferLocation").Enabled = True Then Me.popmnuTransferLocations.Items("EditTransferLocation").Enabled = GetAccessGranted("TransferLocationsManager", "EditTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.popmnuTransferLocations.Items("DeleteTransferLocation").Enabled = True Then Me.popmnuTransferLocations.Items("DeleteTransferLocation").Enabled = GetAccessGranted("TransferLocationsManager", "DeleteTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)


        Else
            ' With a selection, every action starts enabled. View stays enabled whatever the
            ' access level, so a user denied Edit can still open the dialog in View mode.
            Me.cbtNew.Enabled = True

            Me.cbtEdit.Enabled = True
            Me.cbtDelete.Enabled = True
            Me.cbtView.Enabled = True

            Me.popmnuTransferLocations.Items("NewTransferLocation").Enabled = True

            Me.popmnuTransferLocations.Items("EditTransferLocation").Enabled = True
            Me.popmnuTransferLocations.Items("DeleteTransferLocation").Enabled = True
            Me.popmnuTransferLocations.Items("ViewTransferLocation").Enabled = True

            If Me.cbtNew.Enabled = True Then Me.cbtNew.Enabled = GetAccessGranted("TransferLocationsManager", "NewTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.cbtEdit.Enabled = True Then Me.cbtEdit.Enabled = GetAccessGranted("TransferLocationsManager", "EditTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.cbtDelete.Enabled = True Then Me.cbtDelete.Enabled = GetAccessGranted("TransferLocationsManager", "DeleteTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            If Me.popmnuTransferLocations.Items("NewTransferLocation").Enabled = True Then Me.popmnuTransferLocations.Items("NewTransferLocation").Enabled = GetAccessGranted("TransferLocationsManager", "NewTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.popmnuTransferLocations.Items("EditTransferLocation").Enabled = True Then Me.popmnuTransferLocations.Items("EditTransferLocation").Enabled = GetAccessGranted("TransferLocationsManager", "EditTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If Me.popmnuTransferLocations.Items("DeleteTransferLocation").Enabled = True Then Me.popmnuTransferLocations.Items("DeleteTransferLocation").Enabled = GetAccessGranted("TransferLocationsManager", "DeleteTransferLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If
    End Sub
#End Region
#Region "OBSŁUGA ELEMENTÓW GUI"
    ''' <summary>
    ''' Takes the ItemStamp of the focused row, or "" if no row is focused, and opens the dialog in
    ''' View mode on a clsMATransferLocation loaded by that stamp.
    ''' </summary>
    Private Sub procViewTransferLocation()
        ' Pokazanie form do wprowadzania danych
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            SelectedTransferLocationItemStamp = TransferLocationsList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedTransferLocationItemStamp = ""
        End If

        ' ManageFrame is asked before any object is built. When it returns False, only a message
        ' appears and nothing is loaded.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TLOCDLG", 2, "View") = True Then
            ' UTWORZENIE NOWEGO OBIEKTU
            Dim ClsMPAPRules As New clsMATransferLocation(SelectedTransferLocationItemStamp, VesselsConnectionString)
            ' UTWORZENIE NOWEGO FORMULARZA
            Dim TransferLocationsNewEditDialog As New dlgTransferLocationNewEdit(ClsMPAPRules, VesselsConnectionString, "View", "TransferLocationsManager", frmZALVINIA.ZALVINIA.SystemLanguage)
            ' URUCHOMIENIE FORMULARZA
            TransferLocationsNewEditDialog.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Transfer locations manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Needs no selection. The object is built from the connection string alone and the dialog
    ''' opens in New mode, owned by this form.
    ''' </summary>
    Private Sub procNewTransferLocation()
        ' Pokazanie form do wprowadzania danych
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TLOCDLG", 2, "New") = True Then
            ' UTWORZENIE NOWEGO OBIEKTU
            Dim ClsMPAPRules As New clsMATransferLocation(VesselsConnectionString)
            ' UTWORZENIE NOWEGO FORMULARZA
            Dim TransferLocationsNewEditDialog As New dlgTransferLocationNewEdit(ClsMPAPRules, VesselsConnectionString, "New", "TransferLocationsManager", frmZALVINIA.ZALVINIA.SystemLanguage)
            ' URUCHOMIENIE FORMULARZA
            TransferLocationsNewEditDialog.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Transfer locations manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as View, but the dialog opens in Edit mode. A new clsMATransferLocation is loaded
    ''' by stamp, so the dialog does not work on the list item shown in the grid.
    ''' </summary>
    Private Sub procEditTransferLocation()
        ' Pokazanie form do wprowadzania danych
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            SelectedTransferLocationItemStamp = TransferLocationsList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedTransferLocationItemStamp = ""
        End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TLOCDLG", 2, "Edit") = True Then
            ' UTWORZENIE NOWEGO OBIEKTU
            Dim ClsMPAPRules As New clsMATransferLocation(SelectedTransferLocationItemStamp, VesselsConnectionString)
            ' UTWORZENIE NOWEGO FORMULARZA
            Dim TransferLocationsNewEditDialog As New dlgTransferLocationNewEdit(ClsMPAPRules, VesselsConnectionString, "Edit", "TransferLocationsManager", frmZALVINIA.ZALVINIA.SystemLanguage)
            ' URUCHOMIENIE FORMULARZA
            TransferLocationsNewEditDialog.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Transfer locations manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Asks first, then loads the focused item by ItemStamp, stamps DateModified and calls
    ''' UpdateDelete. Only a return value of exactly 1 removes the row from the grid.
    ''' </summary>
    Private Sub procDeleteTransferLocation()
        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected transfer location?", "Transfer locations manager", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            If Me.gviewMainView.GetFocusedDataSourceRowIndex <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
                SelectedTransferLocationItemStamp = TransferLocationsList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                SelectedTransferLocationItemStamp = ""
            End If

            Dim ClsMPAPRules As New clsMATransferLocation(SelectedTransferLocationItemStamp, VesselsConnectionString)

            ' DateModified is set to the current local time before UpdateDelete, so the delete
            ' call carries the moment of deletion.
            ClsMPAPRules.DateModified = DateTime.Now

            ' RefreshData in Delete mode removes the item locally and moves the selection to
            ' whatever row the grid focuses next.
            If ClsMPAPRules.UpdateDelete() = 1 Then
                RefreshData(SelectedTransferLocationItemStamp, "Delete")
                procSetUpButtons()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Transfer location not deleted.", "Transfer locations manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' Choosing No shows the same "not deleted" message as a failed UpdateDelete.
            DevExpress.XtraEditors.XtraMessageBox.Show("Transfer location not deleted.", "Transfer locations manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' A double-click prefers Edit and falls back to View, following the enabled state set by
    ''' procSetUpButtons. If both are disabled, nothing opens.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gviewMainView.DoubleClick
        If Me.cbtEdit.Enabled Then
            procEditTransferLocation()
        ElseIf Me.cbtView.Enabled Then
            procViewTransferLocation()
        End If
    End Sub
    ''' <summary>
    ''' Keeps the stamp, the main form's stored key and the button states in step with every focus
    ''' change, using the data-source index so sorting or filtering the view does not break the
    ''' mapping to the list.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            SelectedTransferLocationItemStamp = TransferLocationsList.Item(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedTransferLocationItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("TransferLocationsManager").ItemSelectedKeys.Item("gridTransferLocations").ItemKey = SelectedTransferLocationItemStamp
        Call procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Buttons in the group box header are told apart by VisibleIndex: 0 opens help and 1 prints
    ''' the grid. Reordering them in the designer changes which action runs.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim tmpCursor As System.Windows.Forms.Cursor

        ' HelpFilesViewer chooses between the internal frmHelp window ("Help viewer") and the
        ' default program for the address or file ("Web browser"); any other value does nothing.
        Select Case e.Button.Properties.VisibleIndex
            Case 0
                ' POMOC
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"

                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            Dim Help As New frmHelp
                            Help.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                            Help.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal


                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                                Case "On-line"

                                    ' An on-line setting falls back to the local server when the
                                    ' connection test fails, so help still opens without network
                                    ' access.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        Help.HelpFilesLocation = "Local server"
                                    Else
                                        Help.HelpFilesLocation = "On-line"
                                    End If

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                        ' Only "English" and "Polish" set HelpFile; any other
                                        ' HelpLanguage leaves frmHelp with its default HelpFile.
                                        Case "English"
                                            Help.HelpFile = "8800_TransfersLocations.html"
                                        Case "Polish"
                                            Help.HelpFile = "8800_TransfersLocationsPOL.html"
                                    End Select

                                Case "Local server"

                                    Help.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                        Case "English"
                                            Help.HelpFile = "8800_TransfersLocations.html"
                                        Case "Polish"
                                            Help.HelpFile = "8800_TransfersLocationsPOL.html"
                                    End Select

                            End Select

                            Help.Show()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    ' The browser path skips the connection test and the window limit: the address
                    ' or file path is passed straight to Process.Start.
                    Case "Web browser"

                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                            Case "On-line"

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                    Case "English"
                                        Call System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/8800_TransfersLocations.html")
                                    Case "Polish"
                                        Call System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/8800_TransfersLocationsPOL.html")
                                End Select

                            Case "Local server"

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                    Case "English"
                                        ' HelpDirectoryLocal is joined to the file name with no
                                        ' separator added, so it must already end with one.
                                        Call System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "8800_TransfersLocations.html")
                                    Case "Polish"
                                        Call System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "8800_TransfersLocationsPOL.html")

                                End Select

                        End Select

                End Select

            ' The current cursor is saved and a wait cursor shown while the print document is
            ' built; it is put back after the preview call returns.
            Case 1
                ' DRUKOWANIE
                tmpCursor = System.Windows.Forms.Cursor.Current
                Windows.Forms.Cursor.Current = Cursors.WaitCursor

                Me.printlinkTransferLocations.CreateDocument()

                ' AutoFitToPagesWidth = 1 scales the grid printout to fit one page wide.
                Me.printlinkTransferLocations.PrintingSystem.Document.AutoFitToPagesWidth = 1

                Me.printlinkTransferLocations.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                Windows.Forms.Cursor.Current = tmpCursor

        End Select

    End Sub
    ''' <summary>
    ''' Each action has a button handler and a popup menu handler that call the same procedure, so
    ''' both paths behave the same way.
    ''' </summary>
    Private Sub cbtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtView.Click
        procViewTransferLocation()
    End Sub

    Private Sub ViewTransferLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewTransferLocation.Click
        procViewTransferLocation()
    End Sub
    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        procNewTransferLocation()
    End Sub

    Private Sub NewTransferLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTransferLocation.Click
        procNewTransferLocation()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditTransferLocation()
    End Sub

    Private Sub EditTransferLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditTransferLocation.Click
        procEditTransferLocation()
    End Sub
    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteTransferLocation()

    End Sub
    Private Sub DeleteTransferLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteTransferLocation.Click
        procDeleteTransferLocation()
    End Sub
    ''' <summary>
    ''' Closing still goes through FormClosing, so it is cancelled while a dialog owned by this form
    ''' is open.
    ''' </summary>
    Private Sub cbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtClose.Click
        Me.Close()

    End Sub

#End Region

End Class
