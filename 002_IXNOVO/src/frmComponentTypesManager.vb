' Shows the component types from a clsMAComponentTypeList in a DevExpress grid and lets the user
' view, add, edit, delete, print and read help about them. The focused grid row sets
' SelectedComponentTypeItemStamp. That stamp decides which commands procSetUpButtons enables, and
' in several paths it is also written into the frmZALVINIA frame record. The constructor shows the
' wait form and builds a list. Load then rescales fonts, reloads and binds the list, closes the
' wait form and sets the buttons, so Load must follow construction for the wait form to disappear.
' Dialogs and popups are opened as owned windows through ManageFrame, and the public RefreshData
' and RemoteSelectComponentType let other code update the list and re-focus a row after a change.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data

''' <summary>
''' Manager window for component types. The rows come from ComponentTypesList, and the chosen row is
''' tracked by its ItemStamp in SelectedComponentTypeItemStamp, which is mirrored into the frmZALVINIA
''' frame record under "ComponentTypesManager" / "gridCT".
''' </summary>
Public Class frmComponentTypesManager
    Public flagCanClose As Boolean = False

    ''' <summary>
    ''' Stays True from the first step of the constructor until Load has filled the grid, closed the
    ''' wait form and set the buttons.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' Set once in the constructor and handed to every list, component type, dialog and popup this
    ''' form creates; the access checks in procSetUpButtons use frmZALVINIA's own connection string
    ''' instead.
    ''' </summary>
    Private VesselsConnectionString As String = ""

    'Variables connected with Treeview / Gridview control
    Public SelectedComponentTypeItemStamp As String = ""

    'Variables connected with grid data handling
    Private ComponentTypesList As clsMAComponentTypeList

    'Variables connected with wait form
    Private tempWaitFormManager As New SplashScreenManager

    ''' <summary>
    ''' The form size is read here and again in Load, the second time after any DPI font rescaling.
    ''' The list built here is replaced by procGetData during Load.
    ''' </summary>
    Public Sub New(ByVal relVesselsConnectionString As String)
        ' Raised first so that it covers all of construction and Load; Load lowers it as its very
        ' last step.
        flagLoadingData = True

        'wyłączam InitializeComponent; az do ponizszej linii w przypadku modyfikacji elementow formy:
        InitializeComponent()
        'Czytam rozmiar formy
        GetFormSize(Me, False)
        'wlączam InitializeComponent:

        flagCanClose = True    'zezwalam na samoczynne zamkniecie formy (w przypadku bledu bazy danych przy ewentualnym wyswietlaniu dlg)

        VesselsConnectionString = relVesselsConnectionString

        Me.Text = "Component types manager"

        ' The wait form is shown with this form as parent before the list constructor reads the
        ' database, and it stays up until Load closes it after procGetData.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        ComponentTypesList = New clsMAComponentTypeList(VesselsConnectionString)
    End Sub

    ''' <summary>
    ''' Refreshing the main frmZALVINIA window whenever this one loses activation keeps both windows
    ''' repainted together.
    ''' </summary>
    Private Sub frmComponentTypesManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        'PROCEDURA WYWOLYWANA PODCZAS deaktywacji okna (Dla innej jest aktywowana) pomocna przy odswiezaniu obejmujacym kilka okien jednoczesnie

        'Refreshuje formę frmZALVINIA to dokonane, zeby polecenie Refresh w innych oknach odswiezalo rowniez to okno. Skutek odswiezenia polecenia rozwijania menu (naglowka Status, Widok, itp) 
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Runs only after FormClosing has let the close go on. It stores the window size and reports
    ''' the close to frmZALVINIA under the "ComponentTypesManager" frame key.
    ''' </summary>
    Private Sub frmComponentTypesManager_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'PROCEDURA WYWOLYWANA PODCZAS zamykania okna
        SaveFormSize(Me, Nothing)
        'Rejestracja w historii otwartych okien
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "ComponentTypesManager", 1, "View")
    End Sub

    ''' <summary>
    ''' Any open owned window cancels the close, so the user must shut those windows first. That
    ''' includes the dialogs and the cell popup, all shown with Show(Me).
    ''' </summary>
    Private Sub frmComponentTypesManager_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'PROCEDURA WYWOLYWANA W TRAKCIE ZAMYKANIA OKNA
        If Me.OwnedForms.Any Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The order matters: fonts are rescaled before the size is read, the data is bound before the
    ''' wait form closes, and the buttons are set only after a row may have gained focus.
    ''' </summary>
    Private Sub frmComponentTypesManager_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        'FONTS Z DOKLADNOSCIA DO DPI
        Dim g As Graphics = Me.CreateGraphics
        ' At 96 DPI no font changes. At any other DPI each listed font is multiplied by 96 or 100
        ' divided by DpiX: at 120 DPI a 9 pt form font becomes 9*96/120 = 7.2 pt, and a 10 pt
        ' button font becomes 10*100/120, about 8.33 pt.
        If g.DpiX <> 96 Then

            'frmComponentTypeManager:
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96 / g.DpiX)

            'Popups
            Me.popmnuComponentTypes.Font = New Font(Me.popmnuComponentTypes.Font.FontFamily, Me.popmnuComponentTypes.Font.Size * 96 / g.DpiX)

            'Groupboxes
            Me.gboxX.AppearanceCaption.Font = New Font(Me.gboxX.AppearanceCaption.Font.FontFamily, Me.gboxX.AppearanceCaption.Font.Size * 100 / g.DpiX)

            'Command buttons
            Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / g.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / g.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / g.DpiX)
            Me.cbtView.Font = New Font(Me.cbtView.Font.FontFamily, Me.cbtView.Font.Size * 100 / g.DpiX)
            Me.cbtClose.Font = New Font(Me.cbtClose.Font.FontFamily, Me.cbtClose.Font.Size * 100 / g.DpiX)

            'Grid
            Me.gridCT.Font = New Font(Me.gridCT.Font.FontFamily, Me.gridCT.Font.Size * 100 / g.DpiX)
            ' Column header and cell fonts are separate appearance objects, so each is rescaled on
            ' its own as well as the grid's own font.
            Me.colComponentTypeTitle.AppearanceHeader.Font = New Font(Me.colComponentTypeTitle.AppearanceHeader.Font.FontFamily, Me.colComponentTypeTitle.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colComponentTypeTitle.AppearanceCell.Font = New Font(Me.colComponentTypeTitle.AppearanceCell.Font.FontFamily, Me.colComponentTypeTitle.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colComponentTypeDescription.AppearanceHeader.Font = New Font(Me.colComponentTypeDescription.AppearanceHeader.Font.FontFamily, Me.colComponentTypeDescription.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colComponentTypeDescription.AppearanceCell.Font = New Font(Me.colComponentTypeDescription.AppearanceCell.Font.FontFamily, Me.colComponentTypeDescription.AppearanceCell.Font.Size * 100 / g.DpiX)
        End If
        ' The Graphics from CreateGraphics is released as soon as its DPI values are no longer
        ' needed.
        g.Dispose()
        'Czytam rozmiar formy
        GetFormSize(Me, False)


        'Wczytanie tabel typow podzespolow
        procGetData()
        ' Must come after procGetData so that the wait form covers the reload from the database.
        SplashScreenManager.CloseForm()
        'Ustawienie widoczności dostępnych przycisków (np. na podstawie poziomu dostepu uzytkownika
        procSetUpButtons()
        ' Cleared only once the grid is bound and the buttons reflect the first focused row.
        flagLoadingData = False
    End Sub

#Region "Local Procedures"
    ''' <summary>
    ''' Rebuilds the list from the database, replacing the one the constructor or RefreshData left,
    ''' and then binds it and records the focused row.
    ''' </summary>
    Private Sub procGetData()
        ComponentTypesList = New clsMAComponentTypeList(VesselsConnectionString)
        'Ladowanie danych na grida
        procRefreshDataCT(False)
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the current list. When a row has focus, it copies that row's ItemStamp
    ''' into the selection and the frmZALVINIA frame record. If the row lookup throws, the selection
    ''' keeps its old value; if only the frame record lookup throws, the selection is updated but
    ''' the record is not.
    ''' </summary>
    Private Sub procRefreshDataCT(ByVal RemainSelection As Boolean)
        'Załadowanie obiektu listy tabel typów podzespołów do datasource'a grid'a tabel typów podzespołów na forms i odswiezenie:
        gridCT.DataSource = ComponentTypesList
        gridCT.MainView.RefreshData()
        ' Integer.MinValue is the grid's invalid row handle, meaning no row has focus.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                SelectedComponentTypeItemStamp = ComponentTypesList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("ComponentTypesManager").ItemSelectedKeys("gridCT").ItemKey = SelectedComponentTypeItemStamp
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Brings the grid in line with a change to the component type whose ItemStamp is given, then
    ''' re-focuses it and re-evaluates the buttons. "New" reloads the whole list from the database.
    ''' "Edit" reloads only the matching item in place. "Delete" removes the matching item from
    ''' memory only. Any other mode just rebinds, and a stamp that matches nothing leaves the list
    ''' as it was for Edit and Delete.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedComponentType As String, ByVal RefreshMode As String)
        Dim l_Idx As Integer

        Select Case RefreshMode
            'Wypadek pelnego odswiezenia (powrot do gridow)
            Case "New"
                'Załadowanie obiektu listy tabel typów podzespołów do datasource'a grid'a tabel typów podzespołów na forms i odswiezenie:
                ComponentTypesList = New clsMAComponentTypeList(VesselsConnectionString)
            Case "Edit"
                ' A linear search that stops at the first item with a matching stamp; a later
                ' duplicate is never reloaded.
                For l_Idx = 0 To ComponentTypesList.Count - 1
                    If ComponentTypesList(l_Idx).ItemStamp = SelectedComponentType Then
                        ComponentTypesList(l_Idx).LoadByItemStamp(ComponentTypesList(l_Idx).ItemStamp)
                        Exit For
                    End If
                Next
            'Wypadek bezposredniego odswiezenia danego pola
            Case "Delete"
                For l_Idx = 0 To ComponentTypesList.Count - 1
                    If ComponentTypesList(l_Idx).ItemStamp = SelectedComponentType Then
                        ' The loop ends straight after RemoveAt, so the shifted indexes and the
                        ' now stale upper bound are never used.
                        ComponentTypesList.RemoveAt(l_Idx)
                        SelectedComponentType = ""
                        Exit For
                    End If
                Next
        End Select

        ' Rebinding runs for every mode so the grid always shows the list object the form now
        ' holds, which after "New" is a new instance.
        gridCT.DataSource = ComponentTypesList
        gridCT.MainView.RefreshData()

        ' After a delete, the selection moves to the row focused afterwards, or is cleared.
        If RefreshMode <> "Delete" Then
            ' For New and Edit the caller's stamp becomes the selection even if no row carries it;
            ' RemoteSelectComponentType then leaves focus where it is.
            SelectedComponentTypeItemStamp = SelectedComponentType
        ElseIf gviewMainView.GetFocusedDataSourceRowIndex() >= 0 AndAlso gviewMainView.GetFocusedDataSourceRowIndex() < ComponentTypesList.Count Then
            SelectedComponentTypeItemStamp = ComponentTypesList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedComponentTypeItemStamp = ""
        End If
        ' The frame record is written before re-focusing, and the focus change may fire
        ' FocusedRowChanged and write the record again.
        frmZALVINIA.ZALVINIA.Frames("ComponentTypesManager").ItemSelectedKeys("gridCT").ItemKey = SelectedComponentTypeItemStamp
        RemoteSelectComponentType(SelectedComponentTypeItemStamp)

        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Focuses the first row, searching from row 0, whose ItemStamp column displays the given text,
    ''' and stores that text as the selection even when no row matches. If the lookup throws, the
    ''' handle keeps its start value 0 and the first row gets focus.
    ''' </summary>
    Public Sub RemoteSelectComponentType(ByVal SelectedComponentType As String)
        Dim myRowHandleSelectedComponentType As Integer = 0
        Dim mycolItemStamp As DevExpress.XtraGrid.Columns.GridColumn

        'Rozpoczecie od ustawienia focusa na pierwszym polu departamentu:
        mycolItemStamp = gviewMainView.Columns("ItemStamp")
        Try
            SelectedComponentTypeItemStamp = SelectedComponentType
            ' Matching uses the cell's display text, so the stamp must equal the text exactly as
            ' the ItemStamp column shows it.
            myRowHandleSelectedComponentType = gviewMainView.LocateByDisplayText(0, mycolItemStamp, SelectedComponentTypeItemStamp)
        Catch ex As Exception
        End Try
        ' A result of Integer.MinValue means no match, and focus is then left unchanged.
        If myRowHandleSelectedComponentType <> Integer.MinValue Then
            gviewMainView.FocusedRowHandle = myRowHandleSelectedComponentType
        End If
    End Sub

    ''' <summary>
    ''' Enables commands in two stages. First it sets each control by whether a type is selected.
    ''' Then it narrows each enabled New, Edit and Delete button and menu item with GetAccessGranted
    ''' for the user's access level. View takes part only in the first stage, so it follows the
    ''' selection alone.
    ''' </summary>
    Private Sub procSetUpButtons()
        If SelectedComponentTypeItemStamp = "" Then
            cbtNew.Enabled = True
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False
            popmnuComponentTypes.Items("NewComponentType").Enabled = True
            popmnuComponentTypes.Items("EditComponentType").Enabled = False
            popmnuComponentTypes.Items("DeleteComponentType").Enabled = False
            popmnuComponentTypes.Items("ViewComponentType").Enabled = False
            ' With no selection only New reaches an access check; Edit and Delete are already
            ' disabled, so their checks below are skipped.
            If cbtNew.Enabled Then
                cbtNew.Enabled = GetAccessGranted("ComponentTypesManager", "NewComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If cbtEdit.Enabled Then
                cbtEdit.Enabled = GetAccessGranted("ComponentTypesManager", "EditComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If cbtDelete.Enabled Then
                cbtDelete.Enabled = GetAccessGranted("ComponentTypesManager", "DeleteComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuComponentTypes.Items("NewComponentType").Enabled Then
                popmnuComponentTypes.Items("NewComponentType").Enabled = GetAccessGranted("ComponentTypesManager", "NewComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuComponentTypes.Items("EditComponentType").Enabled Then
                popmnuComponentTypes.Items("EditComponentType").Enabled = GetAccessGranted("ComponentTypesManager", "EditComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuComponentTypes.Items("DeleteComponentType").Enabled Then
                popmnuComponentTypes.Items("DeleteComponentType").Enabled = GetAccessGranted("ComponentTypesManager", "DeleteComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
        Else
            ' With a selection all four commands start enabled, and the access checks that follow
            ' then decide New, Edit and Delete.
            cbtNew.Enabled = True
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtView.Enabled = True

            popmnuComponentTypes.Items("NewComponentType").Enabled = True
            popmnuComponentTypes.Items("EditComponentType").Enabled = True
            popmnuComponentTypes.Items("DeleteComponentType").Enabled = True
            popmnuComponentTypes.Items("ViewComponentType").Enabled = True
            If cbtNew.Enabled Then
                cbtNew.Enabled = GetAccessGranted("ComponentTypesManager", "NewComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If cbtEdit.Enabled Then
                cbtEdit.Enabled = GetAccessGranted("ComponentTypesManager", "EditComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If cbtDelete.Enabled Then
                cbtDelete.Enabled = GetAccessGranted("ComponentTypesManager", "DeleteComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuComponentTypes.Items("NewComponentType").Enabled Then
                popmnuComponentTypes.Items("NewComponentType").Enabled = GetAccessGranted("ComponentTypesManager", "NewComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuComponentTypes.Items("EditComponentType").Enabled Then
                popmnuComponentTypes.Items("EditComponentType").Enabled = GetAccessGranted("ComponentTypesManager", "EditComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
            If popmnuComponentTypes.Items("DeleteComponentType").Enabled Then
                popmnuComponentTypes.Items("DeleteComponentType").Enabled = GetAccessGranted("ComponentTypesManager", "DeleteComponentType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the focused row's stamp and asks frmZALVINIA to register a COMTDLG window at level
    ''' 2 in View mode. Only if that registration succeeds does it load a fresh clsMAComponentType
    ''' by stamp and show it in an owned dlgComponentTypeNewEdit.
    ''' </summary>
    Private Sub procViewComponentType()
        Dim myclsMAComponentType As clsMAComponentType
        Dim dlgComponentTypeNewEditX As dlgComponentTypeNewEdit 'form pozwalajacy na szczegolowy wglad poszczegolnego typu podzespolu

        'Sprawdzam okienko w którym widoczny jest grid - może to być gview lub tview: (przep. Operator w gridcontrola) Wyszukuje jego pole pozycja
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedComponentTypeItemStamp = ComponentTypesList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedComponentTypeItemStamp = ""
        End If

        'Rejestracja w historii otwartych okien
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "COMTDLG", 2, "View") Then
            myclsMAComponentType = New clsMAComponentType(VesselsConnectionString)
            myclsMAComponentType.LoadByItemStamp(SelectedComponentTypeItemStamp)
            dlgComponentTypeNewEditX = New dlgComponentTypeNewEdit(myclsMAComponentType, VesselsConnectionString, "View", "ComponentTypesManager")
            ' Show(Me) makes the dialog an owned, non-modal window, so this form stays usable but
            ' cannot close until the dialog is shut.
            dlgComponentTypeNewEditX.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as View, but hands the dialog an empty clsMAComponentType in "New"
    ''' mode; the selection updated above is not passed to the dialog.
    ''' </summary>
    Private Sub procNewComponentType()
        Dim myclsMAComponentType As clsMAComponentType
        Dim dlgComponentTypeNewEditX As dlgComponentTypeNewEdit 'form pozwalajacy na szczegolowy wglad poszczegolnego typu podzespolu

        'Sprawdzam okienko w którym widoczny jest grid - może to być gview lub tview: (przep. Operator w gridcontrola) Wyszukuje jego pole pozycja
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedComponentTypeItemStamp = ComponentTypesList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedComponentTypeItemStamp = ""
        End If

        'Rejestracja w historii otwartych okien
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "COMTDLG", 2, "New") Then
            myclsMAComponentType = New clsMAComponentType(VesselsConnectionString)
            dlgComponentTypeNewEditX = New dlgComponentTypeNewEdit(myclsMAComponentType, VesselsConnectionString, "New", "ComponentTypesManager")
            dlgComponentTypeNewEditX.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens the focused type in "Edit" mode. When no row is focused, the empty stamp is still
    ''' passed to LoadByItemStamp before the dialog opens.
    ''' </summary>
    Private Sub procEditComponentType()
        Dim myclsMAComponentType As clsMAComponentType
        Dim dlgComponentTypeNewEditX As dlgComponentTypeNewEdit 'form pozwalajacy na szczegolowy wglad poszczegolnego typu podzespolu

        'Sprawdzam okienko w którym widoczny jest grid - może to być gview lub tview: (przep. Operator w gridcontrola) Wyszukuje jego pole pozycja
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedComponentTypeItemStamp = ComponentTypesList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedComponentTypeItemStamp = ""
        End If

        'Rejestracja w historii otwartych okien
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "COMTDLG", 2, "Edit") Then
            myclsMAComponentType = New clsMAComponentType(VesselsConnectionString)
            myclsMAComponentType.LoadByItemStamp(SelectedComponentTypeItemStamp)
            dlgComponentTypeNewEditX = New dlgComponentTypeNewEdit(myclsMAComponentType, VesselsConnectionString, "Edit", "ComponentTypesManager")
            dlgComponentTypeNewEditX.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, loads the focused type by stamp and calls UpdateDelete. Only a return
    ''' value of 1 removes the row from the in-memory list, through RefreshData in "Delete" mode.
    ''' Any other return, or a No answer, shows the same "not deleted" message and leaves the list
    ''' alone.
    ''' </summary>
    Private Sub procDeleteComponentType()
        Dim i As Integer = XtraMessageBox.Show("Delete selected component type?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If i = vbYes Then
            ' The stamp is read after the answer, so it names whichever row has focus when the
            ' user confirms.
            If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
                SelectedComponentTypeItemStamp = ComponentTypesList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
            Else
                SelectedComponentTypeItemStamp = ""
            End If
            Dim myComponentType As New clsMAComponentType(VesselsConnectionString)
            myComponentType.LoadByItemStamp(SelectedComponentTypeItemStamp)
            If myComponentType.UpdateDelete(False, "") = 1 Then
                Me.RefreshData(SelectedComponentTypeItemStamp, "Delete")
                ' RefreshData already ends with procSetUpButtons, so this call sets the same
                ' button states again.
                procSetUpButtons()
            Else
                XtraMessageBox.Show("Component type not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Component type not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "Gridview management"
    ''' <summary>
    ''' Supplies the unbound mycolIsReportRequired column on reads only, turning each item's
    ''' IsReportRequired flag into one of two imlIML images. ListSourceRowIndex indexes
    ''' ComponentTypesList directly, which relies on that list being the grid's source.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        'Obsluga niezwiazanej kolumny wymaganego raportu:
        If e.Column.FieldName = "mycolIsReportRequired" And e.IsGetData Then
            Select Case ComponentTypesList(e.ListSourceRowIndex).IsReportRequired
                Case True
                    e.Value = Me.imlIML.Images(4) 'Ok_24
                Case False
                    e.Value = Me.imlIML.Images(3) 'Empty_16
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Edit is preferred over View, using the enabled state procSetUpButtons left on the buttons as
    ''' the permission test, so a double-click does nothing when both are disabled.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gviewMainView.DoubleClick
        If cbtEdit.Enabled Then
            procEditComponentType()
        ElseIf cbtView.Enabled Then
            procViewComponentType()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the selection, the frmZALVINIA frame record and the buttons in step with the focused
    ''' row. It also fires when RemoteSelectComponentType or a rebind moves focus.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        'Sprawdzam okienko w którym widoczny jest grid - może to być gview lub tview: (przep. Operator w gridcontrola) Wyszukuje jego pole pozycja
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedComponentTypeItemStamp = ComponentTypesList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedComponentTypeItemStamp = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("ComponentTypesManager").ItemSelectedKeys("gridCT").ItemKey = SelectedComponentTypeItemStamp
        Me.procSetUpButtons()
    End Sub

    ''' <summary>
    ''' A click on the ComponentTypeTitle cell closes any owned popup tagged "POPUP" and opens a new
    ''' popComponentType in View mode at the click coordinates. A click on any other cell only
    ''' closes the popup. The popup shows the type held in SelectedComponentTypeItemStamp rather
    ''' than a stamp read from the clicked row.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        If e.Column.FieldName = "ComponentTypeTitle" Then
            'Zamkniecie popap'u jeśli byl oddelegowany
            For Each tempForm As Form In Me.OwnedForms
                If tempForm.Tag Is "POPUP" Then
                    Try
                        ' Errors from the cast or the close are ignored, so one failing form does
                        ' not stop the others from being handled.
                        CType(tempForm, popComponentType).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next

            Dim myComponentType As New clsMAComponentType(VesselsConnectionString)
            myComponentType.LoadByItemStamp(SelectedComponentTypeItemStamp)
            ' The "POPUP" tag is what the loops above look for, so the next click can close this
            ' popup.
            Dim popComponentTypeX As New popComponentType(myComponentType, VesselsConnectionString, "View", "ComponentTypesManager", e.X, e.Y) With {.Tag = "POPUP"}
            popComponentTypeX.Show(Me)
        Else
            'zamkniecie ewentualnego popapu
            For Each tempForm As Form In Me.OwnedForms
                If tempForm.Tag Is "POPUP" Then
                    Try
                        CType(tempForm, popComponentType).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next
        End If
    End Sub

#End Region

#Region "Grid catalog control"
    'Tu jest decyzja na podstawie ktorego przycisku wywolac procedure.
    Private Sub gboxX_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        ' Dispatches on the group box button's VisibleIndex: 0 opens help and 1 prints the grid,
        ' while other indexes do nothing. Reordering or hiding buttons therefore changes which
        ' action runs.
        Select Case e.Button.Properties.VisibleIndex
            'Pomoc
            Case 0
                ' With the built-in viewer, a Help frame must first be registered at level 1. An
                ' on-line location falls back to the local server when TestInternetConnection
                ' fails. The help language picks the English or Polish page, and any other
                ' language leaves HelpFile unset.
                If frmZALVINIA.ZALVINIA.HelpFilesViewer = "Help viewer" Then
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                        Dim popHelpViewer As New frmHelp
                        popHelpViewer.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                        popHelpViewer.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                    popHelpViewer.HelpFilesLocation = "Local server"
                                Else : popHelpViewer.HelpFilesLocation = "On-line"
                                End If
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        popHelpViewer.HelpFile = "8200_ComponentTypes.html"
                                    Case "Polish"
                                        popHelpViewer.HelpFile = "8200_ComponentTypesPOL.html"
                                End Select
                            Case "Local server"
                                popHelpViewer.HelpFilesLocation = "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        popHelpViewer.HelpFile = "8200_ComponentTypes.html"
                                    Case "Polish"
                                        popHelpViewer.HelpFile = "8200_ComponentTypesPOL.html"
                                End Select
                        End Select
                        popHelpViewer.Show()
                    Else
                        XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ElseIf frmZALVINIA.ZALVINIA.HelpFilesViewer = "Web browser" Then
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8200_ComponentTypes.html")
                                Case "Polish"
                                    System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8200_ComponentTypesPOL.html")
                            End Select
                        Case "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8200_ComponentTypes.html")
                                Case "Polish"
                                    System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8200_ComponentTypesPOL.html")
                            End Select
                    End Select
                End If

                'Drukuj
            Case 1
                ' The cursor is saved, switched to the wait cursor while the document is built,
                ' and restored afterwards. AutoFitToPagesWidth = 1 scales the grid to one page
                ' across, and the ribbon preview borrows frmZALVINIA's LookAndFeel.
                Dim currentCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                PrintableComponentLinkComponentTypes.CreateDocument()
                PrintableComponentLinkComponentTypes.PrintingSystem.Document.AutoFitToPagesWidth = 1
                PrintableComponentLinkComponentTypes.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                Windows.Forms.Cursor.Current = currentCursor

        End Select
    End Sub
#End Region

#Region "Pushed buttons"
    ''' <summary>
    ''' Each action's button and context-menu item call the same procedure, so the two always behave
    ''' alike.
    ''' </summary>
    Private Sub cbtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtView.Click
        procViewComponentType()
    End Sub

    Private Sub ViewComponentType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewComponentType.Click
        procViewComponentType()
    End Sub

    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        procNewComponentType()
    End Sub

    Private Sub NewComponentType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewComponentType.Click
        procNewComponentType()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditComponentType()
    End Sub

    Private Sub EditComponentType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditComponentType.Click
        procEditComponentType()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteComponentType()
    End Sub

    Private Sub DeleteComponentType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteComponentType.Click
        procDeleteComponentType()
    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, which refuses while any owned dialog or popup is still
    ''' open.
    ''' </summary>
    Private Sub cbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub
#End Region

End Class
