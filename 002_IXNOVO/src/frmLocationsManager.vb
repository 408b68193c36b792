' Runs the per-vessel locations manager window: a DevExpress grid bound to a clsMALocationList,
' with toolbar buttons, a context menu and a group-box help/print button strip. The constructor
' stores the vessel and shows a wait form, and Load then scales fonts, loads the list, closes the
' wait form and sets button states. SelectedLocationItemStamp is the shared state: the focus
' handler keeps it in step with the grid and writes it into the main form's "LOCATI" frame record,
' and the button logic reads it to decide what can be done. New, edit and view open
' dlgLocationNewEdit without blocking, while delete changes the list in place through RefreshData.
Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen


Public Class frmLocationsManager

    '****************************************************************************************************************************
    'Declarations
    '****************************************************************************************************************************
    Public flagCanClose As Boolean

    ''' <summary>
    ''' The vessel this manager belongs to; its connection string feeds every location object, and
    ''' its ItemStamp makes the frame keys "LOCATI…" and "LOCADLG…" unique per vessel.
    ''' </summary>
    Private Vessel As clsVessel

    ''' <summary>
    ''' The list bound to the grid; grid data source row indexes are used directly as indexes into
    ''' it.
    ''' </summary>
    Private LocationsList As clsMALocationList

    Private tempWaitFormManager As New SplashScreenManager

    ''' <summary>
    ''' True from the start of the constructor until the end of Load.
    ''' </summary>
    Public flagLoadingData As Boolean = False

    ''' <summary>
    ''' ItemStamp of the focused location, or "" when no row is focused; procSetUpButtons treats ""
    ''' as having no selection.
    ''' </summary>
    Public SelectedLocationItemStamp As String = ""

#Region "Form controls events"

    ''' <summary>
    ''' Repaints the main application form whenever this window loses focus.
    ''' </summary>
    Private Sub frmLocationsManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the window size first, then tells the main form that the frame registered under this
    ''' vessel's "LOCATI" key is closed.
    ''' </summary>
    Private Sub frmLocationsManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        SaveFormSize(Me)

        ' This procedure is executed, when the Locations manager form is closed.

        frmZALVINIA.ZALVINIA.ManageFrame("Close", "LOCATI" & Vessel.ItemStamp, 1, "View")

    End Sub

    ''' <summary>
    ''' Every dialog and popup from this form is shown with Show(Me) and so is owned by it; closing
    ''' is cancelled while any of them is still open, including a location popup.
    ''' </summary>
    Private Sub frmLocationsManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Order matters: fonts are scaled before the saved size is restored, data is loaded before the
    ''' wait form from the constructor is closed, and buttons are set only once
    ''' SelectedLocationItemStamp has a value.
    ''' </summary>
    Private Sub frmLocationsManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim gLocationsDepartments As Graphics = CreateGraphics()
        ' The horizontal DPI is used; at the standard 96 no font is changed.
        Dim dpiYLocationsDepartments As Single = gLocationsDepartments.DpiX

        'Put here the code you want to be executed, when this form is loaded.
        If Not CBool(dpiYLocationsDepartments = 96.0F) Then
            ' The form and the menu are scaled by 96/DPI, so at 120 DPI a 9 pt font becomes
            ' 9*96/120 = 7.2 pt.
            Font = New Font(Me.Font.FontFamily, CSng(Me.Font.Size * 96.0F / gLocationsDepartments.DpiX))
            popmnuLocations.Font = New Font(popmnuLocations.Font.FontFamily, CSng(popmnuLocations.Font.Size * 96.0F / gLocationsDepartments.DpiX))

            ' The group box, buttons, grid and column fonts below use 100/DPI instead, so at 120
            ' DPI a 9 pt font becomes 9*100/120 = 7.5 pt.
            gboxLocations.Font = New Font(gboxLocations.Font.FontFamily, CSng(gboxLocations.Font.Size * 100.0F / gLocationsDepartments.DpiX))
            cbtNew.Font = New Font(cbtNew.Font.FontFamily, CSng(cbtNew.Font.Size * 100.0F / gLocationsDepartments.DpiX))
            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, CSng(cbtEdit.Font.Size * 100.0F / gLocationsDepartments.DpiX))
            cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, CSng(cbtDelete.Font.Size * 100.0F / gLocationsDepartments.DpiX))
            cbtView.Font = New Font(cbtView.Font.FontFamily, CSng(cbtView.Font.Size * 100.0F / gLocationsDepartments.DpiX))
            cbtClose.Font = New Font(cbtClose.Font.FontFamily, CSng(cbtClose.Font.Size * 100.0F / gLocationsDepartments.DpiX))

            gridLocations.Font = New Font(gridLocations.Font.FontFamily, CSng(gridLocations.Font.Size * 100.0F / gLocationsDepartments.DpiX))

            Me.colLocationTitle.AppearanceHeader.Font = New Font(Me.colLocationTitle.AppearanceHeader.Font.FontFamily, CSng(Me.colLocationTitle.AppearanceHeader.Font.Size * 100.0F / gLocationsDepartments.DpiX))
            Me.colLocationTitle.AppearanceCell.Font = New Font(Me.colLocationTitle.AppearanceCell.Font.FontFamily, CSng(Me.colLocationTitle.AppearanceCell.Font.Size * 100.0F / gLocationsDepartments.DpiX))

            Me.colGeneralDepartment.AppearanceHeader.Font = New Font(Me.colGeneralDepartment.AppearanceHeader.Font.FontFamily, CSng(Me.colGeneralDepartment.AppearanceHeader.Font.Size * 100.0F / gLocationsDepartments.DpiX))
            Me.colGeneralDepartment.AppearanceCell.Font = New Font(Me.colGeneralDepartment.AppearanceCell.Font.FontFamily, CSng(Me.colGeneralDepartment.AppearanceCell.Font.Size * 100.0F / gLocationsDepartments.DpiX))

            Me.colLocationIncharged.AppearanceHeader.Font = New Font(Me.colLocationIncharged.AppearanceHeader.Font.FontFamily, CSng(Me.colLocationIncharged.AppearanceHeader.Font.Size * 100.0F / gLocationsDepartments.DpiX))
            Me.colLocationIncharged.AppearanceCell.Font = New Font(Me.colLocationIncharged.AppearanceCell.Font.FontFamily, CSng(Me.colLocationIncharged.AppearanceCell.Font.Size * 100.0F / gLocationsDepartments.DpiX))

            Me.colLocationDescription.AppearanceHeader.Font = New Font(Me.colLocationDescription.AppearanceHeader.Font.FontFamily, CSng(Me.colLocationDescription.AppearanceHeader.Font.Size * 100.0F / gLocationsDepartments.DpiX))
            Me.colLocationDescription.AppearanceCell.Font = New Font(Me.colLocationDescription.AppearanceCell.Font.FontFamily, CSng(Me.colLocationDescription.AppearanceCell.Font.Size * 100.0F / gLocationsDepartments.DpiX))

        End If

        ' The Graphics object came from CreateGraphics, so it is disposed here once the DPI reads
        ' are done.
        gLocationsDepartments.Dispose()

        Call GetFormSize(Me, False)

        'Call the procedure to get the locations.
        Call procGetData()

        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        Call procSetUpButtons()

        flagLoadingData = False

    End Sub

#End Region

#Region "Form procedures"

    ''' <summary>
    ''' Builds a fresh list from the vessel's database and binds it through
    ''' procRefreshDataLocations.
    ''' </summary>
    Private Sub procGetData()

        ' This procedures gets and displays data about locations.

        LocationsList = New clsMALocationList(Vessel.DatabaseConnectionString)

        Call procRefreshDataLocations(False)

    End Sub

    ''' <summary>
    ''' Binds LocationsList to the grid, and if a row ends up focused, records its stamp both
    ''' locally and in the frame record; any error while doing so is swallowed and leaves the
    ''' previous stamp in place.
    ''' </summary>
    Private Sub procRefreshDataLocations(ByVal RemainSelection As Boolean)

        ' This procedure loads locations and refreshes them on grid.

        gridLocations.DataSource = LocationsList

        gridLocations.MainView.RefreshData()

        ' Integer.MinValue is the handle the grid reports when no row is focused, which is what an
        ' empty list gives.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            ' The code will be executed only if the grid is not empty.

            Try

                SelectedLocationItemStamp = LocationsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp

                ' Remember the last selected location in the frame definition:
                frmZALVINIA.ZALVINIA.Frames("LOCATI" & Vessel.ItemStamp).ItemSelectedKeys("gridL").ItemKey = SelectedLocationItemStamp

            Catch ex As Exception
                ' The location was not selected.
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Callers pass the stamp of the affected location and a mode: "New" reloads the whole list,
    ''' "Edit" reloads only the matching item, and "Delete" removes only the matching item; any
    ''' other mode leaves the list as it is and just rebinds it.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedLocation As String, ByVal RefreshMode As String)

        ' This procedure is used to refresh data in the grid.

        Select Case RefreshMode

            ' A new record's position in the list is unknown, so the whole list is fetched again.
            Case "New"

                'Load the list of locations again.
                LocationsList = New clsMALocationList(Vessel.DatabaseConnectionString)

            Case "Edit"

                ' Instruction "For" allows to avoid reloading whole list after the object is edited.
                '
                For i As Integer = 0 To LocationsList.Count - 1

                    ' Only the first item with a matching stamp is reloaded; if none matches, the
                    ' list is left untouched.
                    If LocationsList(i).ItemStamp = SelectedLocation Then

                        LocationsList(i).LoadByItemStamp(LocationsList(i).ItemStamp)

                        Exit For

                    End If

                Next

            Case "Delete"

                ' Instruction "For" allows to avoid reloading whole list after the object is deleted.
                '
                For i As Integer = 0 To LocationsList.Count - 1

                    If LocationsList(i).ItemStamp = SelectedLocation Then

                        ' The stamp is cleared so that the selection is taken from whichever row
                        ' the grid focuses after the removal.
                        LocationsList.RemoveAt(i)
                        SelectedLocation = ""
                        Exit For

                    End If

                Next

        End Select

        ' Refresh data on grid.
        '
        gridLocations.DataSource = LocationsList
        ' Example: deleting the third of five rows leaves the grid focused on a neighbouring row,
        ' and the branch below takes that row's stamp as the new selection.
        gridLocations.MainView.RefreshData()

        ' After a delete, the row the grid now focuses becomes the selection, as FocusedRowChanged
        ' sets it.
        If RefreshMode <> "Delete" Then
            ' For "New" and "Edit" the stamp passed in becomes the selection, even if that
            ' location is not in the list.
            SelectedLocationItemStamp = SelectedLocation
        ElseIf gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedLocationItemStamp = LocationsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedLocationItemStamp = ""
        End If

        ' Remember the last selected location in the frame definition:
        frmZALVINIA.ZALVINIA.Frames("LOCATI" & Vessel.ItemStamp).ItemSelectedKeys("gridL").ItemKey = SelectedLocationItemStamp

        ' Moves grid focus to the chosen row and then recomputes button states for the final
        ' selection.
        Call RemoteSelectLocation(SelectedLocationItemStamp)
        Call procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Sets the selection stamp, then searches the "ItemStamp" column from row 0 for matching
    ''' display text and focuses the row it finds.
    ''' </summary>
    Public Sub RemoteSelectLocation(ByVal SelectedLocation As String)

        ' This procedure is used to select a location by it's item stamp
        '
        Dim myRowHandle As Integer = 0
        ' This requires the view to have a column for the ItemStamp field.
        Dim myColumn As GridColumn = gviewMainView.Columns("ItemStamp")

        Try

            SelectedLocationItemStamp = SelectedLocation
            ' If the search throws, the handle stays 0 and the first row is focused.
            myRowHandle = gviewMainView.LocateByDisplayText(0, myColumn, SelectedLocationItemStamp)

        Catch ex As Exception
            ' Postion was not found.
        End Try

        ' When nothing matches, the grid returns Integer.MinValue and the focus is left where it
        ' was.
        If myRowHandle <> Integer.MinValue Then
            ' A change of focus raises FocusedRowChanged, which writes the stamp again from the
            ' row that now has focus.
            gviewMainView.FocusedRowHandle = myRowHandle
        End If


    End Sub

    ''' <summary>
    ''' Every control is first set according to whether a row is selected, and then any control
    ''' still enabled is narrowed by GetAccessGranted using the current user's access level.
    ''' </summary>
    Private Sub procSetUpButtons()

        If SelectedLocationItemStamp = "" Then

            ' Set the buttons on toolbar and in popups.
            cbtNew.Enabled = True
            ' With no selection, only New can stay enabled; the access checks for Edit and Delete
            ' below are skipped because those controls are already disabled.
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False

            popmnuLocations.Items("NewLocation").Enabled = True
            popmnuLocations.Items("EditLocation").Enabled = False
            popmnuLocations.Items("DeleteLocation").Enabled = False
            popmnuLocations.Items("ViewLocation").Enabled = False

            If cbtNew.Enabled Then
                cbtNew.Enabled = GetAccessGranted("LocationsManager", "NewLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If cbtEdit.Enabled Then
                cbtEdit.Enabled = GetAccessGranted("LocationsManager", "EditLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If cbtDelete.Enabled Then
                cbtDelete.Enabled = GetAccessGranted("LocationsManager", "DeleteLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If popmnuLocations.Items("NewLocation").Enabled Then
                popmnuLocations.Items("NewLocation").Enabled = GetAccessGranted("LocationsManager", "NewLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If popmnuLocations.Items("EditLocation").Enabled Then
                popmnuLocations.Items("EditLocation").Enabled = GetAccessGranted("LocationsManager", "EditLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If popmnuLocations.Items("DeleteLocation").Enabled Then
                popmnuLocations.Items("DeleteLocation").Enabled = GetAccessGranted("LocationsManager", "DeleteLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

        Else

            ' Set the buttons on toolbar and in popups.
            cbtNew.Enabled = True
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            ' View is never checked against access rights, so a user without the "EditLocation"
            ' right can still open a selected row read-only.
            cbtView.Enabled = True

            popmnuLocations.Items("NewLocation").Enabled = True
            popmnuLocations.Items("EditLocation").Enabled = True
            popmnuLocations.Items("DeleteLocation").Enabled = True
            popmnuLocations.Items("ViewLocation").Enabled = True

            If cbtNew.Enabled Then
                cbtNew.Enabled = GetAccessGranted("LocationsManager", "NewLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If cbtEdit.Enabled Then
                cbtEdit.Enabled = GetAccessGranted("LocationsManager", "EditLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If cbtDelete.Enabled Then
                cbtDelete.Enabled = GetAccessGranted("LocationsManager", "DeleteLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If popmnuLocations.Items("NewLocation").Enabled Then
                popmnuLocations.Items("NewLocation").Enabled = GetAccessGranted("LocationsManager", "NewLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If popmnuLocations.Items("EditLocation").Enabled Then
                popmnuLocations.Items("EditLocation").Enabled = GetAccessGranted("LocationsManager", "EditLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

            If popmnuLocations.Items("DeleteLocation").Enabled Then
                popmnuLocations.Items("DeleteLocation").Enabled = GetAccessGranted("LocationsManager", "DeleteLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Takes the stamp from the focused row, asks the main form to register a dialog frame, and
    ''' opens the loaded location in "View" mode.
    ''' </summary>
    Private Sub procViewLocation()

        ' This procedure calls the location's record dialog window to view it.

        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedLocationItemStamp = LocationsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedLocationItemStamp = ""
        End If

        ' When the main form refuses to open another frame for this vessel's dialog key, only a
        ' message is shown.
        If Not frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOCADLG" & Vessel.ItemStamp, 2, "View") Then

            Call DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            Dim LocationEdited As New clsMALocation(Vessel.DatabaseConnectionString)
            LocationEdited.LoadByItemStamp(SelectedLocationItemStamp)

            Dim dlgLocationNewEditDepartment As New dlgLocationNewEdit(LocationEdited, Vessel, "View", "LocationsManager")
            ' The dialog is shown without blocking and owned by this form, which blocks this form
            ' from closing until the dialog closes.
            dlgLocationNewEditDepartment.Show(Me)

        End If

    End Sub

    ''' <summary>
    ''' Opens the dialog in "New" mode with an empty location object that has only the connection
    ''' string.
    ''' </summary>
    Private Sub procNewLocation()

        ' This procedure calls the location's record dialog window to create new location.

        If Not frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOCADLG" & Vessel.ItemStamp, 2, "New") Then

            Call DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            Dim LocationEdited As New clsMALocation(Vessel.DatabaseConnectionString)
            Dim dlgLocationNewEditDepartment As New dlgLocationNewEdit(LocationEdited, Vessel, "New", "LocationsManager")
            dlgLocationNewEditDepartment.Show(Me)

        End If

    End Sub

    ''' <summary>
    ''' Same as procViewLocation but in "Edit" mode; the location is reloaded from the database
    ''' rather than copied from the grid list.
    ''' </summary>
    Private Sub procEditLocation()

        ' This procedure calls the location's record dialog window to edit selected location.

        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedLocationItemStamp = LocationsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedLocationItemStamp = ""
        End If

        If Not frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOCADLG" & Vessel.ItemStamp, 2, "Edit") Then

            Call DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            Dim LocationEdited As New clsMALocation(Vessel.DatabaseConnectionString)
            LocationEdited.LoadByItemStamp(SelectedLocationItemStamp)

            Dim dlgLocationNewEditDepartment As New dlgLocationNewEdit(LocationEdited, Vessel, "Edit", "LocationsManager")
            dlgLocationNewEditDepartment.Show(Me)

        End If

    End Sub

    ''' <summary>
    ''' After a Yes answer, the focused location is loaded and checked for parts that use it; it is
    ''' marked deleted only if no part does, and the list is then updated in place.
    ''' </summary>
    Private Sub procDeleteLocation()

        ' This procedure deletes selected location.

        Dim Answer As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected location?", "Locations manager", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        ' Answering No also shows the "Location not deleted." message.
        If Answer = DialogResult.Yes Then

            ' Find the selected location.
            If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
                SelectedLocationItemStamp = LocationsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
            Else
                SelectedLocationItemStamp = ""
            End If

            Dim Location As New clsMALocation(Vessel.DatabaseConnectionString)

            Location.LoadByItemStamp(SelectedLocationItemStamp)

            Dim Parts As New ArrayList
            ' Example: if three parts refer to this location, the user sees "Location not deleted.
            ' 3 parts use that location." and nothing changes.
            Parts = Location.GetPartsInvolved()

            If Parts.Count = 0 Then

                ' A return value of 1 counts as success; any other value shows the failure message
                ' and leaves the list unchanged.
                If Location.UpdateDelete(False, "") = 1 Then

                    ' The object was successfully marked as deleted. It means it can be removed from the list.
                    RefreshData(SelectedLocationItemStamp, "Delete")
                    ' The removed row's stamp is cleared by RefreshData, so the buttons follow
                    ' whatever row the grid focuses next.
                    procSetUpButtons()

                Else

                    ' The object was not deleted.
                    DevExpress.XtraEditors.XtraMessageBox.Show("Location not deleted.", "Locations manager", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            Else

                ' There are parts that use the location.
                DevExpress.XtraEditors.XtraMessageBox.Show("Location not deleted. " + Parts.Count.ToString() + " parts use that location.", "Locations manager", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Else

            ' The object was not deleted.
            DevExpress.XtraEditors.XtraMessageBox.Show("Location not deleted.", "Locations manager", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

#End Region

#Region "Grid procedures"

    ''' <summary>
    ''' Prefers Edit and falls back to View, following the current button states, so access rights
    ''' govern double-clicks too; if both are disabled nothing opens.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gviewMainView.DoubleClick

        'A row is double clicked so we open a record dialog window.

        If cbtEdit.Enabled Then
            Call procEditLocation()
        ElseIf cbtView.Enabled Then
            Call procViewLocation()
        End If

    End Sub

    ''' <summary>
    ''' Keeps SelectedLocationItemStamp, the frame's "gridL" saved key and the button states in step
    ''' with the grid after every focus change.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged

        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedLocationItemStamp = LocationsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedLocationItemStamp = ""
        End If

        ' Remember the last selected location in the frame definition:
        frmZALVINIA.ZALVINIA.Frames("LOCATI" & Vessel.ItemStamp).ItemSelectedKeys("gridL").ItemKey = SelectedLocationItemStamp

        Call procSetUpButtons()

    End Sub

    ''' <summary>
    ''' The group box's custom buttons are told apart by visible index: 0 opens help and 1 opens a
    ''' print preview.
    ''' </summary>
    Private Sub gboxLocations_CustomButtonClick(sender As Object, e As Docking2010.BaseButtonEventArgs) Handles gboxLocations.CustomButtonClick

        Select Case e.Button.Properties.VisibleIndex

            Case 0

                ' Help file.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

                    ' The built-in viewer is registered as the "Help" frame, so it opens only if
                    ' the main form allows another window.
                    Case "Help viewer"

                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                            Dim HelpFile As New frmHelp

                            HelpFile.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            HelpFile.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                                Case "On-line"

                                    ' When on-line help is chosen but no internet connection is
                                    ' found, the viewer is switched to the local help files.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then

                                        HelpFile.HelpFilesLocation = "Local server"

                                    Else

                                        HelpFile.HelpFilesLocation = "On-line"

                                    End If

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                        Case "English"

                                            ' Only English and Polish set a file name; for any
                                            ' other language the viewer opens with no file set.
                                            HelpFile.HelpFile = "9120_LocationsNewEditDelete.html"

                                        Case "Polish"

                                            HelpFile.HelpFile = "9120_LocationsNewEditDeletePOL.html"

                                    End Select

                                Case "Local server"

                                    HelpFile.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                        Case "English"

                                            HelpFile.HelpFile = "9120_LocationsNewEditDelete.html"

                                        Case "Polish"

                                            HelpFile.HelpFile = "9120_LocationsNewEditDeletePOL.html"

                                    End Select

                            End Select

                            HelpFile.Show()

                        Else

                            Call DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    ' In browser mode the page is opened directly with the default handler, with
                    ' no connection test and no frame registration.
                    Case "Web browser"

                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                            Case "On-line"

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                    Case "English"

                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9120_LocationsNewEditDelete.html")

                                    Case "Polish"

                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9120_LocationsNewEditDeletePOL.html")

                                End Select

                            Case "Local server"

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                    Case "English"

                                        ' The local directory is joined straight to the file name,
                                        ' so HelpDirectoryLocal must already end with a path
                                        ' separator.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9120_LocationsNewEditDelete.html")

                                    Case "Polish"

                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9120_LocationsNewEditDeletePOL.html")

                                End Select

                        End Select

                End Select

            Case 1

                ' Printing.
                Dim PreviousCursor As Cursor = Cursor.Current
                ' A wait cursor is shown while the document is built and restored once the preview
                ' call returns.
                Cursor.Current = Cursors.WaitCursor

                'Preview the locations list.
                PrintableComponentLinkLocations.CreateDocument()
                ' Scales the printout so the whole list fits one page wide.
                PrintableComponentLinkLocations.PrintingSystem.Document.AutoFitToPagesWidth = 1
                ' The preview takes the main form's look and feel so it matches the rest of the
                ' application.
                PrintableComponentLinkLocations.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                Cursor.Current = PreviousCursor

        End Select

    End Sub

#End Region

#Region "Handles popups events"

    ''' <summary>
    ''' Each toolbar button and its matching context-menu item call the same procedure, so both
    ''' routes behave the same.
    ''' </summary>
    Private Sub cbtView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtView.Click

        ' Call the View location procedure.

        Call procViewLocation()

    End Sub

    Private Sub ViewLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewLocation.Click

        ' Call the View location procedure.

        Call procViewLocation()

    End Sub

    Private Sub cbtNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtNew.Click

        ' Call the New location procedure.

        Call procNewLocation()

    End Sub

    Private Sub NewLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewLocation.Click

        ' Call the New location procedure.

        Call procNewLocation()

    End Sub

    Private Sub cbtEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtEdit.Click

        ' Call the Edit location procedure.

        Call procEditLocation()

    End Sub

    Private Sub EditLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditLocation.Click

        ' Call the Edit location procedure.

        Call procEditLocation()

    End Sub

    Private Sub cbtDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtDelete.Click

        ' Call the Delete location procedure.

        Call procDeleteLocation()

    End Sub

    Private Sub DeleteLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteLocation.Click

        ' Call the Delete location procedure.

        Call procDeleteLocation()

    End Sub

    Private Sub cbtClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtClose.Click

        Me.Close()

    End Sub

#End Region

    ''' <summary>
    ''' Needs a non-null vessel, since its name sets the caption and its ItemStamp is used by later
    ''' calls.
    ''' </summary>
    Public Sub New(ByVal relVessel As clsVessel)

        ' Stays True until the end of Load.
        Me.flagLoadingData = True

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        '
        Call GetFormSize(Me, False)

        ' The window size is restored here and again in Load after the fonts have been scaled.
        Me.flagCanClose = True

        ' set local clauses
        Vessel = relVessel

        'Set the form's caption
        Me.Text = Vessel.VesselName & " - locations manager"

        ' Wait Form
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

    End Sub

    ''' <summary>
    ''' A click in the title column replaces any open location popup with a new one at the click
    ''' position; a click in any other column just closes the popups.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles gviewMainView.RowCellClick

        If e.Column.FieldName = "LocationTitle" Then

            ' Close all pop-up forms.
            '
            For Each popupLocation As Form In Me.OwnedForms

                ' Only owned forms tagged "POPUP" are closed, so open record dialogs are left
                ' alone; a failed close is ignored.
                If popupLocation.Tag Is "POPUP" Then

                    Try

                        Call CType(popupLocation, popLocation).Close()

                    Catch ex As Exception
                        'Do nothing. The form was not opened.
                    End Try

                End If

            Next

            ' Prepare data.
            '
            Dim LocationLocal As clsMALocation
            ' The popup loads the location from SelectedLocationItemStamp, the stamp kept up to
            ' date by the focus handler, not from the clicked row directly.
            LocationLocal = New clsMALocation(Vessel.DatabaseConnectionString)
            LocationLocal.LoadByItemStamp(SelectedLocationItemStamp)

            ' Prepare form.
            '
            Dim popLocationLocal As New popLocation(LocationLocal, Vessel, "View", "LocationsManager", DirectCast(e, MouseEventArgs).X, DirectCast(e, MouseEventArgs).Y)

            ' Show the popup.
            '
            popLocationLocal.Tag = "POPUP"
            ' The popup is owned by this form, so it blocks closing like the dialogs do until it
            ' is closed.
            popLocationLocal.Show(Me)

        Else

            ' Close all pop-up forms.
            '
            For Each popupLocation As Form In Me.OwnedForms

                If popupLocation.Tag Is "POPUP" Then

                    Try

                        Call CType(popupLocation, popLocation).Close()

                    Catch ex As Exception
                        'Do nothing. The form was not opened.
                    End Try

                End If

            Next

        End If

    End Sub

End Class
