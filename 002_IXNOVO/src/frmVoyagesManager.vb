' Shows one vessel's voyages in a grid and sends New, Edit and Delete from both the buttons and
' the popup menu to a dialog or a delete call, then updates the grid in place. Load restores the
' form size, loads the vessel from flgVesselItemStamp, fills the grid through procGetData, and
' then sets the button states, so flgVesselItemStamp must be set before the form is shown. After
' each change, procRefreshData rebuilds or patches VoyagesList and RemoteSelectVoyage refocuses
' the row by its ItemStamp, while procSetUpButtons allows actions by selection and then by access
' level. A group-box button opens help, and clicking a VoyageNo cell shows a popup for the stored
' voyage.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors

''' <summary>
''' Lists one vessel's voyages. The selected voyage key lives in the frmZALVINIA.ZALVINIA frame entry named by
''' the IMO number plus "VoyagesManager", under "dbgVoyages". Every handler reads and writes that
''' key, not a field of this form.
''' </summary>
Public Class frmVoyagesManager

    ''' <summary>
    ''' Must be set by the caller before Load runs, because Load passes it to
    ''' Vessel.LoadByItemStamp, and the IMO number that names the frame entry comes from the vessel
    ''' loaded with it.
    ''' </summary>
    Public flgVesselItemStamp As String

    ''' <summary>
    ''' Only dbgVoyages_SelectionChanged reads it; while it is True that handler leaves the key and
    ''' the buttons untouched.
    ''' </summary>
    Private flagLoadingData As Boolean = False

    ''' <summary>
    ''' Its VesselIMONo builds every frame-entry name used here, and its DatabaseConnectionString
    ''' feeds every list and voyage load, so nothing that uses it can run before Load has loaded it.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection())

    ''' <summary>
    ''' The grid's data-source row index is used directly as an index into this list, so it must be
    ''' the same object that is bound to gridVoyages.
    ''' </summary>
    Private VoyagesList As clsVoyageList

    Private tempWaitFormManager As New SplashScreenManager

#Region " Form events  "
    Private Sub frmVoyagesManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        ' Repaints the main window each time this form loses activation.
        frmZALVINIA.Refresh()

    End Sub

    Private Sub frmVoyagesManager_FormClosed(ByVal sender As System.Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed

        ' Stores the size that GetFormSize reads back on the next Load, then closes the frame
        ' entry under the same IMO-based name that the handlers use.
        SaveFormSize(Me, Nothing)

        '-remove form
        frmZALVINIA.ZALVINIA.ManageFrame("Close", Vessel.VesselIMONo & "VoyagesManager", 1, "View")

    End Sub

    ''' <summary>
    ''' The order matters: the vessel must be loaded before procGetData or procSetUpButtons run,
    ''' since both build the frame-entry name and the connection string from it.
    ''' </summary>
    Private Sub frmVoyagesManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim tmpGraphics As Graphics

        '-assume 96 dpi and get current value 
        '-from system.  scale factor calculated as: 
        '-Scale Factor = HorizontalDPI / 96
        tmpGraphics = Me.CreateGraphics

        '-is our assumption valid?
        If tmpGraphics.DpiX <> 96 Then

            '-scale our fonts
            Me.Font = New System.Drawing.Font( _
                    Me.Font.FontFamily, Me.Font.Size * 100 / tmpGraphics.DpiX)
            ' The popup menu scales by 96 rather than 100, so at 120 DPI a 9 pt menu font becomes
            ' 7.2 pt.
            Me.popmnuVoyages.Font = New System.Drawing.Font( _
                    Me.popmnuVoyages.Font.FontFamily, _
                    Me.popmnuVoyages.Font.Size * 96 / tmpGraphics.DpiX)
            Me.gboxX.Font = New System.Drawing.Font( _
                    Me.gboxX.Font.FontFamily, Me.gboxX.Font.Size * 100 / tmpGraphics.DpiX)
            Me.cbtNew.Font = New System.Drawing.Font( _
                    Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / tmpGraphics.DpiX)
            Me.cbtEdit.Font = New System.Drawing.Font( _
                    Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / tmpGraphics.DpiX)
            Me.cbtDelete.Font = New System.Drawing.Font( _
                    Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / tmpGraphics.DpiX)
            Me.cbtOK.Font = New System.Drawing.Font( _
                    Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / tmpGraphics.DpiX)

            '-end scaling 
        End If
        ' The Graphics from CreateGraphics holds a GDI handle, so it is released as soon as the
        ' DPI has been read.
        tmpGraphics.Dispose()

        '-restore size
        GetFormSize(Me, False)

        '-load vessel by item stamp
        Call Vessel.LoadByItemStamp(flgVesselItemStamp)

        '-set form title 
        Me.Text = Vessel.VesselName & " - voyage's manager"

        '-start wait form
        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        '-load data for manager
        Call procGetData()

        '-close wait form
        SplashScreenManager.CloseForm()

        ' Button states come from the key that procGetData has just stored; if no row was focused,
        ' the key is whatever the frame entry already held.
        Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey)

    End Sub


#End Region

#Region " Data operations "
    ''' <summary>
    ''' Each call reads a fresh list from the database and rebinds it, then records the focused
    ''' row's ItemStamp as the selected key.
    ''' </summary>
    Public Sub procGetData()

        VoyagesList = New clsVoyageList(Vessel.DatabaseConnectionString)
        gridVoyages.DataSource = VoyagesList

        gridVoyages.MainView.RefreshData()

        ' Integer.MinValue is the grid's invalid row handle, so an empty grid leaves the stored
        ' key as it was.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            '-set indicators 
            With frmZALVINIA.ZALVINIA
                ' Any failure while mapping the focused row to a list entry is swallowed, and the
                ' key keeps its previous value.
                Try
                    .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = VoyagesList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                Catch ex As Exception

                End Try
            End With
        End If

    End Sub

    ''' <summary>
    ''' "New" reloads the whole list from the database; "Edit" reloads only the entry whose
    ''' ItemStamp matches; "Delete" removes that entry. Any other mode only rebinds and reselects.
    ''' For example, Edit with key "A" scans for the first entry whose ItemStamp is "A" and reloads
    ''' just that one, and it reloads nothing if none matches.
    ''' </summary>
    Public Sub procRefreshData(ByVal SelectedVoyage As String, ByVal RefreshMode As String)

        Select Case RefreshMode

            Case "New"

                '-create and fill new data source object
                VoyagesList = New clsVoyageList(Vessel.DatabaseConnectionString)

            Case "Edit"

                '-refresh specific object only 
                For intRowCounter As Integer = 0 To VoyagesList.Count - 1

                    '-find specific object by key 
                    If VoyagesList(intRowCounter).ItemStamp = SelectedVoyage Then

                        '-refresh it
                        VoyagesList(intRowCounter).LoadByItemStamp(VoyagesList(intRowCounter).ItemStamp, Vessel.DatabaseConnectionString)

                        ' Only the first match is reloaded; any later entry with the same
                        ' ItemStamp is left as it was.
                        Exit For
                    End If

                Next

            Case "Delete"

                '-remove specific object only 
                For intRowCounter As Integer = 0 To VoyagesList.Count - 1

                    '-find specific object by key 
                    If VoyagesList(intRowCounter).ItemStamp = SelectedVoyage Then

                        '-remove it
                        VoyagesList.RemoveAt(intRowCounter)

                        ' RemoveAt runs once and the loop exits at once, so the loop bound taken
                        ' before the removal is never passed.
                        SelectedVoyage = ""

                        Exit For
                    End If

                Next

        End Select

        ' Rebinding is needed for "New", where VoyagesList is a new object that the grid does not
        ' yet hold.
        gridVoyages.DataSource = VoyagesList

        gridVoyages.MainView.RefreshData()

        ' For "Delete" the stored key is not overwritten here, so RemoteSelectVoyage searches for
        ' the removed ItemStamp, finds no row and leaves focus where the grid put it;
        ' procDeleteVoyage clears the key afterwards.
        If RefreshMode <> "Delete" Then

            '-set indicators 
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = SelectedVoyage

        End If

        '-select proper voyage 
        Call RemoteSelectVoyage(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey)

    End Sub

    ''' <summary>
    ''' Stores the given key and then searches the ItemStamp column's display text from row handle
    ''' 0; the row is focused only when a match is found.
    ''' </summary>
    Public Sub RemoteSelectVoyage(ByVal SelectedVoyage As String)

        ' Starts at 0, so if the lookup throws, the empty Catch leaves 0 here and focus moves to
        ' the first row.
        Dim intRowHandle As Integer = 0
        ' The view must have a column bound to ItemStamp for the search to find anything.
        Dim gcolSelected As GridColumn = gviewMainView.Columns("ItemStamp")

        '-send unique key to method to handle it and try find rowhandle (this works on visible data !!!)
        With frmZALVINIA.ZALVINIA
            Try
                .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = SelectedVoyage
                intRowHandle = gviewMainView.LocateByDisplayText(0, gcolSelected, .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey)
            Catch ex As Exception

            End Try
        End With

        '-set focus on row with proper voyage
        If intRowHandle <> Integer.MinValue Then
            gviewMainView.FocusedRowHandle = intRowHandle
        End If

    End Sub

    ''' <summary>
    ''' Works in two passes: first by selection, where New is always on and Edit and Delete are on
    ''' only when a key exists, then each item that is still enabled is checked with
    ''' GetAccessGranted. Access can only narrow the result; for example, with key "" and cbtNew
    ''' denied, all three buttons end up disabled.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)

        ' In VB a Nothing string compares equal to "", so a Nothing key also counts as no
        ' selection.
        If SelectedItem = "" Then

            '-controls
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtNew.Enabled = True


            '-popup items
            popmnuVoyages.Items("NewVoyage").Enabled = True
            popmnuVoyages.Items("EditVoyage").Enabled = False
            popmnuVoyages.Items("DeleteVoyage").Enabled = False

        Else

            '-controls
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtNew.Enabled = True

            '-popup items
            popmnuVoyages.Items("NewVoyage").Enabled = True
            popmnuVoyages.Items("EditVoyage").Enabled = True
            popmnuVoyages.Items("DeleteVoyage").Enabled = True

        End If

#Region " access level checking "

        ' Items already disabled by the selection pass are never sent to GetAccessGranted; each
        ' check uses this form's name, the control or menu item name and the current user's access
        ' level.
        If cbtNew.Enabled = True Then
            cbtNew.Enabled = GetAccessGranted("frmVoyagesManager", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        If cbtEdit.Enabled = True Then
            cbtEdit.Enabled = GetAccessGranted("frmVoyagesManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        If cbtDelete.Enabled = True Then
            cbtDelete.Enabled = GetAccessGranted("frmVoyagesManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        If popmnuVoyages.Items("NewVoyage").Enabled = True Then
            popmnuVoyages.Items("NewVoyage").Enabled = GetAccessGranted("frmVoyagesManager", "NewVoyage", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        If popmnuVoyages.Items("EditVoyage").Enabled = True Then
            popmnuVoyages.Items("EditVoyage").Enabled = GetAccessGranted("frmVoyagesManager", "EditVoyage", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        If popmnuVoyages.Items("DeleteVoyage").Enabled = True Then
            popmnuVoyages.Items("DeleteVoyage").Enabled = GetAccessGranted("frmVoyagesManager", "DeleteVoyage", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

#End Region


    End Sub
#End Region

#Region " Grid events "
    ''' <summary>
    ''' Each focus change maps the focused row to its VoyagesList entry and stores its ItemStamp; an
    ''' index of Integer.MinValue clears the key, which disables Edit and Delete.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        With frmZALVINIA.ZALVINIA
            If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = VoyagesList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = ""
            End If
            procSetUpButtons(.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey)
        End With
    End Sub

    ''' <summary>
    ''' Takes the key from cell 0 of the first selected row of a DataGridView sender; the key is
    ''' cleared first, so it stays empty when that row is not selected.
    ''' </summary>
    Private Sub dbgVoyages_SelectionChanged(sender As Object, e As EventArgs)

        With frmZALVINIA.ZALVINIA

            If flagLoadingData = False Then

                '-clear indicator
                .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = ""

                Dim dgvGrid As DataGridView = TryCast(sender, DataGridView)

                If dgvGrid.SelectedRows(0).Selected Then
                    .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = dgvGrid.SelectedRows(0).Cells(0).Value.ToString
                End If

                '-set up buttons status
                procSetUpButtons(.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey)

            End If

        End With


    End Sub


#End Region

#Region " Button and popup menu events "


    ''' <summary>
    ''' Each button and its popup-menu twin call the same procedure, so an action behaves the same
    ''' whichever control started it.
    ''' </summary>
    Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click

        Call procNewVoyage()

    End Sub

    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click

        Call procEditVoyage()

    End Sub

    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click

        Call procDeleteVoyage()

    End Sub


    Private Sub NewVoyage_Click(sender As Object, e As EventArgs) Handles NewVoyage.Click

        Call procNewVoyage()

    End Sub

    Private Sub EditVoyage_Click(sender As Object, e As EventArgs) Handles EditVoyage.Click

        Call procEditVoyage()

    End Sub

    Private Sub DeleteVoyage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteVoyage.Click

        Call procDeleteVoyage()

    End Sub


    ''' <summary>
    ''' Opens the dialog in "New" mode and refreshes only if the frame entry's MustRefresh flag is
    ''' set once the dialog has closed; the refresh then tries to focus whatever key the entry holds
    ''' at that point.
    ''' </summary>
    Private Sub procNewVoyage()

        Dim frmX As New dlgVoyageNewEdit("New", "Window", Vessel.VesselIMONo, Vessel.DatabaseConnectionString)

        frmX.VoyageEdited.LoadByItemStamp("", Vessel.DatabaseConnectionString)
        ' ShowDialog blocks, so the MustRefresh check below sees the state the dialog left behind.
        frmX.ShowDialog()

        '-decided about refresh
        With frmZALVINIA.ZALVINIA
            If .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").MustRefresh Then
                Call procRefreshData(.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey, "New")
            End If
        End With

    End Sub

    Private Sub procEditVoyage()

        ' The key is read again from the focused row before the dialog opens, so the dialog loads
        ' the voyage the user sees rather than an older key.
        With frmZALVINIA.ZALVINIA
            If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = VoyagesList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = ""
            End If
        End With

        Dim frmX As New dlgVoyageNewEdit("Edit", "Window", Vessel.VesselIMONo, Vessel.DatabaseConnectionString)

        frmX.VoyageEdited.LoadByItemStamp(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey, Vessel.DatabaseConnectionString)
        frmX.ShowDialog()

        '-decided about refresh
        With frmZALVINIA.ZALVINIA
            If .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").MustRefresh Then
                ' "Edit" reloads only the matching list entry from the database instead of
                ' rebuilding the whole list.
                Call procRefreshData(.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey, "Edit")
            End If
        End With

    End Sub

    Private Sub procDeleteVoyage()

        ' Both a "No" answer and a failed delete end with the same "not deleted" message.
        If XtraMessageBox.Show("Delete selected voyage ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            With frmZALVINIA.ZALVINIA
                ' The key is taken from the focused row so that the deleted voyage is the one on
                ' screen.
                If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                    .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = VoyagesList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                Else
                    .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = ""
                End If
            End With

            Dim clsVoyage As New clsVoyage(Vessel.DatabaseConnectionString)

            '-get voyage data
            Call clsVoyage.LoadByItemStamp(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey, Vessel.DatabaseConnectionString)

            ' Only a return value of 1 counts as success; any other value shows the message below.
            If clsVoyage.UpdateDelete(False, "") = 1 Then
                With frmZALVINIA.ZALVINIA
                    '-send unique key to method to handle it 
                    Call procRefreshData(.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey, "Delete")

                    '-clear indicator
                    .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey = ""

                    '-set up buttons status
                    Call procSetUpButtons(.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey)
                End With
            Else
                XtraMessageBox.Show("Voyage not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Voyage not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, which saves the size and closes the frame entry.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        '-close form
        Me.Close()

    End Sub

#End Region


    ''' <summary>
    ''' Custom buttons are told apart by their VisibleIndex, and only index 0 (help) is handled. The
    ''' "Help viewer" path opens frmHelp in the chosen language, and "On-line" falls back to the
    ''' local server when the connection test fails. The "Web browser" path starts the file path
    ''' directly, without a connection test. Any unmatched viewer, location or language string does
    ''' nothing or leaves HelpFile unset.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim intX As Integer

        ' Hiding or reordering the group box's custom buttons changes which index reaches the help
        ' case.
        intX = CType(e.Button.Properties.VisibleIndex, Integer)
        Select Case intX

            Case 0

                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

                    Case "Help viewer"

                        ' frmHelp is created only when ManageFrame reports True for the "Help"
                        ' entry; otherwise the user is told that no more windows can open.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                            Dim frmX = New frmHelp

                            '-set locations
                            frmX.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmX.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                                Case "On-line"

                                    '-check internet connection 
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then

                                        frmX.HelpFilesLocation = "Local server"

                                    Else

                                        frmX.HelpFilesLocation = "On-line"

                                    End If

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                        Case "English"

                                            frmX.HelpFile = "3700_DailyReportVoyages.html"

                                        Case "Polish"

                                            frmX.HelpFile = "3700_DailyReportVoyagesPOL.html"

                                    End Select

                                Case "Local server"

                                    frmX.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                        Case "English"

                                            frmX.HelpFile = "3700_DailyReportVoyages.html"

                                        Case "Polish"

                                            frmX.HelpFile = "3700_DailyReportVoyagesPOL.html"

                                    End Select

                            End Select

                            frmX.Show()

                        Else

                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    ' Process.Start hands the path to the system's default handler, and this path
                    ' has no connectivity check.
                    Case "Web browser"

                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                            Case "On-line"

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                    Case "English"

                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "3700_DailyReportVoyages.html")

                                    Case "Polish"

                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "3700_DailyReportVoyagesPOL.html")

                                End Select

                            Case "Local server"

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                    Case "English"

                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3700_DailyReportVoyages.html")

                                    Case "Polish"

                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3700_DailyReportVoyagesPOL.html")

                                End Select

                        End Select

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' A click on a VoyageNo cell closes existing popups and opens one for the voyage whose key is
    ''' stored in the frame entry, not the clicked row's own data; a click on any other column only
    ''' closes popups.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        Dim clsVoyage As clsVoyage
        Dim frmY As popVoyage

        If e.Column.FieldName = "VoyageNo" Then

            '-close all open pop forms 
            For Each frmX As Form In Me.OwnedForms
                ' Only owned forms tagged "POPUP" are closed; the Try swallows a failure, such as
                ' a tagged form that is not a popVoyage.
                If frmX.Tag Is "POPUP" Then
                    Try
                        frmY = frmX
                        frmY.Close()
                    Catch ex As Exception

                    End Try
                End If
            Next

            clsVoyage = New clsVoyage(Vessel.DatabaseConnectionString)

            Call clsVoyage.LoadByItemStamp(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys("dbgVoyages").ItemKey, Vessel.DatabaseConnectionString)

            ' The event arguments are read as MouseEventArgs to pass the click's X and Y to the
            ' popup as its position.
            Dim frmPopup As New popVoyage(clsVoyage, CType(e, MouseEventArgs).X, CType(e, MouseEventArgs).Y)

            '-add tag to form 
            frmPopup.Tag = "POPUP"

            ' Showing the popup with this form as owner puts it in OwnedForms, where the next
            ' click finds and closes it.
            frmPopup.Show(Me)

        Else

            '-close all open pop forms 
            For Each frmX As Form In Me.OwnedForms
                If frmX.Tag Is "POPUP" Then
                    Try
                        frmY = frmX
                        frmY.Close()
                    Catch ex As Exception

                    End Try
                End If
            Next

        End If
    End Sub

End Class
