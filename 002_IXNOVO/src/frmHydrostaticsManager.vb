' Lets a user view, add, edit and delete the hydrostatic records of one vessel in a grid, and move
' them to and from files. The constructor shows a wait form and loads the list. Load binds the
' grid, closes the wait form and sets the buttons from the selection key stored in the main form's
' frame registry. Grid events and the New, Edit and Delete actions keep
' SelectedHydrostaticItemStamp and that registry key in step, then call procSetUpButtons. Export
' writes a gzip-compressed binary stream that cbtImport_Click reads back in the same field order,
' and funImportHydrostatics replaces all records with rows read from a spreadsheet.
Imports System.IO.Compression
Imports System.IO
Imports System.Reflection
Imports System.Security
Imports DevExpress.XtraEditors

Public Class frmHydrostaticsManager

    ''' <summary>
    ''' Stamp of the record under the grid focus, or "" when nothing is focused; Edit and Delete act
    ''' on this value.
    ''' </summary>
    Public SelectedHydrostaticItemStamp As String = ""
    ''' <summary>
    ''' Vessel IMO number passed in by the caller; together with "HydrostaticsManager" it forms the
    ''' key of this window's entry in frmZALVINIA.ZALVINIA.Frames.
    ''' </summary>
    Dim flagVesselIMONo As String = ""
    Dim VesselsConnectionString As String = ""
    ''' <summary>
    ''' Connection string used for every list load and every record created, edited, deleted or
    ''' imported from this form.
    ''' </summary>
    Dim VesselConnectionString As String = ""
    ''' <summary>
    ''' Data source of the grid. It is replaced by a fresh list after a New refresh and after either
    ''' import, and changed in place after Edit and Delete.
    ''' </summary>
    Private HydrostaticsList As clsHydrostaticList
    ''' <summary>
    ''' Filled in Load by LoadByIMONumber; supplies the caption name, the IMO used in the frame
    ''' keys, and the DBVersion written into exports and checked on import.
    ''' </summary>
    Dim Vessel As New clsVessel(New clsVesselPathCollection)
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' The wait form opened here stays up through the list load in this constructor and is closed
    ''' only at the end of frmHydrostaticsManager_Load, so both steps are covered by one splash.
    ''' </summary>
    Public Sub New(ByVal nVesselIMONo As String, ByVal nConnectionString As String, ByVal nVesselsConnectionString As String)

        ' Ten kod jest wymagany przez Projektanta formularzy systemu Windows.
        InitializeComponent()

        ' Dodaj wszelkie inicjowania po wywołaniu metody InitializeComponent()
        GetFormSize(Me, False)

        flagVesselIMONo = nVesselIMONo
        VesselsConnectionString = nVesselsConnectionString
        VesselConnectionString = nConnectionString

        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        HydrostaticsList = New clsHydrostaticList(nConnectionString)

    End Sub

    ''' <summary>
    ''' Repaints the main application form whenever this window loses activation.
    ''' </summary>
    Private Sub frmHydrostaticsManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Stores the window size, then tells the frame manager to close this vessel's entry, freeing
    ''' the slot so the manager can be opened again.
    ''' </summary>
    Private Sub frmHydrostaticsManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)

        frmZALVINIA.ZALVINIA.ManageFrame("Close", flagVesselIMONo & "HydrostaticsManager", 1, "View")

    End Sub

    ''' <summary>
    ''' Closing is refused while any owned window is still open, so the form cannot close out from
    ''' under a child it owns.
    ''' </summary>
    Private Sub frmHydrostaticsManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Order matters here: fonts are scaled first, then the saved size is applied, the vessel is
    ''' loaded for its name and IMO, the grid is bound, the wait form from the constructor is
    ''' closed, and only then are the buttons set from the stored selection key.
    ''' </summary>
    Private Sub frmHydrostaticsManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim grafx As Graphics = CreateGraphics()

        ' On any DPI other than 96, each listed font is resized to size × 100 / DpiX; for example,
        ' at 120 DPI a 9 pt font becomes 9 × 100 / 120 = 7.5 pt. Controls not listed here keep
        ' their own fonts.
        If grafx.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / grafx.DpiX)

            gboxX.Font = New Font(gboxX.Font.FontFamily, gboxX.Font.Size * 100 / grafx.DpiX)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / grafx.DpiX)
            cbtNew.Font = New Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / grafx.DpiX)
            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / grafx.DpiX)
            cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / grafx.DpiX)
            cbtImport.Font = New Font(cbtImport.Font.FontFamily, cbtImport.Font.Size * 100 / grafx.DpiX)
            cbtImportFile.Font = New Font(cbtImportFile.Font.FontFamily, cbtImportFile.Font.Size * 100 / grafx.DpiX)

            gridHydrostatics.Font = New Font(gridHydrostatics.Font.FontFamily, gridHydrostatics.Font.Size * 100 / grafx.DpiX)
            colItemStamp.AppearanceHeader.Font = New Font(colItemStamp.AppearanceHeader.Font.FontFamily, colItemStamp.AppearanceHeader.Font.Size * 100 / grafx.DpiX)
            colItemStamp.AppearanceCell.Font = New Font(colItemStamp.AppearanceCell.Font.FontFamily, colItemStamp.AppearanceCell.Font.Size * 100 / grafx.DpiX)

            colDraft.AppearanceHeader.Font = New Font(colDraft.AppearanceHeader.Font.FontFamily, colDraft.AppearanceHeader.Font.Size * 100 / grafx.DpiX)
            colDraft.AppearanceCell.Font = New Font(colDraft.AppearanceCell.Font.FontFamily, colDraft.AppearanceCell.Font.Size * 100 / grafx.DpiX)

            colV.AppearanceHeader.Font = New Font(colV.AppearanceHeader.Font.FontFamily, colV.AppearanceHeader.Font.Size * 100 / grafx.DpiX)
            colV.AppearanceCell.Font = New Font(colV.AppearanceCell.Font.FontFamily, colV.AppearanceCell.Font.Size * 100 / grafx.DpiX)

            colComments.AppearanceHeader.Font = New Font(colComments.AppearanceHeader.Font.FontFamily, colComments.AppearanceHeader.Font.Size * 100 / grafx.DpiX)
            colComments.AppearanceCell.Font = New Font(colComments.AppearanceCell.Font.FontFamily, colComments.AppearanceCell.Font.Size * 100 / grafx.DpiX)

        End If

        ' The Graphics object from CreateGraphics is only needed for the DPI reading, so it is
        ' released before the rest of Load runs.
        grafx.Dispose()

        GetFormSize(Me, False)

        Vessel.LoadByIMONumber(flagVesselIMONo)

        Me.Text = Vessel.VesselName & " - hydrostatics manager"

        procGetData()

        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        ' Uses the key stored in the frame registry, not the grid focus, so an empty stored key
        ' leaves Edit and Delete disabled even if a row is focused.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey)

    End Sub

    ''' <summary>
    ''' Binds the current list to the grid and tries to pick up the focused record's stamp.
    ''' GetFocusedDataSourceRowIndex maps the view row, after sorting and filtering, back to the
    ''' list index.
    ''' </summary>
    Private Sub procGetData()

        gridHydrostatics.DataSource = HydrostaticsList
        gridHydrostatics.MainView.RefreshData()

        ' Integer.MinValue is treated as "no focused row"; in that case the previous stamp is left
        ' as it was.
        If gviewMainViewHydrostatics.FocusedRowHandle <> Integer.MinValue Then

            ' Any failure while reading the focused item is swallowed, which also leaves the
            ' previous stamp in place.
            Try
                SelectedHydrostaticItemStamp = CType(HydrostaticsList.Item(gviewMainViewHydrostatics.GetFocusedDataSourceRowIndex), clsHydrostatic).ItemStamp
            Catch ex As Exception

            End Try

        End If

        gridHydrostatics.Focus()

    End Sub

    ''' <summary>
    ''' Two passes. The first enables Edit and Delete only when SelectedItem is non-empty, while New
    ''' is always enabled at first. The second passes each still-enabled button and popup item
    ''' through GetAccessGranted with the user's access level, so a permission can turn an action
    ''' off but never turn it on.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)

        If SelectedItem = "" Then

            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtNew.Enabled = True

            popmnuHydrostatics.Items.Item("NewHydrostatic").Enabled = True
            popmnuHydrostatics.Items.Item("EditHydrostatic").Enabled = False
            popmnuHydrostatics.Items.Item("DeleteHydrostatic").Enabled = False

        Else

            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtNew.Enabled = True
            popmnuHydrostatics.Items.Item("NewHydrostatic").Enabled = True
            popmnuHydrostatics.Items.Item("EditHydrostatic").Enabled = True
            popmnuHydrostatics.Items.Item("DeleteHydrostatic").Enabled = True

        End If

        ' Users below access level 9 lose the spreadsheet import button. Nothing in this method
        ' makes it visible again.
        If CInt(frmZALVINIA.ZALVINIA.User.AccessLevel) < 9 Then

            cbtImportFile.Visible = False

        End If

        If cbtNew.Enabled = True Then

            cbtNew.Enabled = GetAccessGranted("frmHydrostaticsManager", "NewHydrostatic", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If

        If cbtEdit.Enabled = True Then

            cbtEdit.Enabled = GetAccessGranted("frmHydrostaticsManager", "EditHydrostatic", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If

        If cbtDelete.Enabled = True Then

            cbtDelete.Enabled = GetAccessGranted("frmHydrostaticsManager", "DeleteHydrostatic", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If

        If popmnuHydrostatics.Items.Item("NewHydrostatic").Enabled = True Then

            popmnuHydrostatics.Items.Item("NewHydrostatic").Enabled = GetAccessGranted("frmHydrostaticsManager", "NewHydrostatic", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If

        If popmnuHydrostatics.Items.Item("EditHydrostatic").Enabled = True Then

            popmnuHydrostatics.Items.Item("EditHydrostatic").Enabled = GetAccessGranted("frmHydrostaticsManager", "EditHydrostatic", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If

        If popmnuHydrostatics.Items.Item("DeleteHydrostatic").Enabled = True Then

            popmnuHydrostatics.Items.Item("DeleteHydrostatic").Enabled = GetAccessGranted("frmHydrostaticsManager", "DeleteHydrostatic", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If

        ' Export and Import are never set back to True here. Once GetAccessGranted turns one off,
        ' it stays off for the life of the form.
        If cbtExport.Enabled = True Then

            cbtExport.Enabled = GetAccessGranted("frmHydrostaticsManager", "ExportHydrostatic", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If

        If cbtImport.Enabled = True Then

            cbtImport.Enabled = GetAccessGranted("frmHydrostaticsManager", "ImportHydrostatic", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        End If

    End Sub

    ''' <summary>
    ''' Resolves the focused record's stamp through its data-source index, stores it as the frame's
    ''' selected key, and then refreshes the buttons from that key.
    ''' </summary>
    Private Sub gviewMainViewHydrostatics_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewHydrostatics.FocusedRowChanged

        ' A focused index equal to Integer.MinValue clears the selection to "", which in turn
        ' disables Edit and Delete in procSetUpButtons.
        If gviewMainViewHydrostatics.GetFocusedDataSourceRowIndex <> Integer.MinValue Then

            SelectedHydrostaticItemStamp = CType(HydrostaticsList.Item(gviewMainViewHydrostatics.GetFocusedDataSourceRowIndex), clsHydrostatic).ItemStamp

        Else

            SelectedHydrostaticItemStamp = ""

        End If

        ' Writing the key into the shared frame registry lets this window and others read the same
        ' selected record for this vessel.
        frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey = SelectedHydrostaticItemStamp

        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey)

    End Sub

    ''' <summary>
    ''' Same steps as FocusedRowChanged. A filter change can move the focus to another row or to
    ''' none, so the stored key and the buttons are recomputed.
    ''' </summary>
    Private Sub gviewMainViewHydrostatics_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gviewMainViewHydrostatics.ColumnFilterChanged

        If gviewMainViewHydrostatics.GetFocusedDataSourceRowIndex <> Integer.MinValue Then

            SelectedHydrostaticItemStamp = CType(HydrostaticsList.Item(gviewMainViewHydrostatics.GetFocusedDataSourceRowIndex), clsHydrostatic).ItemStamp

        Else

            SelectedHydrostaticItemStamp = ""

        End If

        frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey = SelectedHydrostaticItemStamp

        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey)

    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Only the custom button at visible index 0 is handled; it opens the help page for this
    ''' window. HelpFilesViewer decides between the in-app help form and the system's default
    ''' handler for the file or web address.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick

        Select Case e.Button.Properties.VisibleIndex

            Case 0

                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

                    Case "Help viewer"

                        ' ManageFrame returns False when no more Help windows may be opened; the
                        ' user is then told so and nothing is shown.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                            Dim frmX As frmHelp = New frmHelp

                            frmX.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmX.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                                Case "On-line"

                                    ' On-line help falls back to the local server whenever the
                                    ' connectivity test fails, so the in-app viewer still has a
                                    ' source to load from.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then

                                        frmX.HelpFilesLocation = "Local server"

                                    Else

                                        frmX.HelpFilesLocation = "On-line"

                                    End If

                                    ' Only "English" and "Polish" set HelpFile. Any other language
                                    ' leaves HelpFile at whatever default frmHelp has.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                        Case "English"

                                            frmX.HelpFile = "3940_DailyReportHydrostatics.html"

                                        Case "Polish"

                                            frmX.HelpFile = "3940_DailyReportHydrostaticsPOL.html"

                                    End Select

                                Case "Local server"

                                    frmX.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                        Case "English"

                                            frmX.HelpFile = "3940_DailyReportHydrostatics.html"

                                        Case "Polish"

                                            frmX.HelpFile = "3940_DailyReportHydrostaticsPOL.html"

                                    End Select

                            End Select

                            frmX.Show()

                        Else

                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    ' In browser mode nothing checks connectivity or limits the number of windows.
                    ' The page address or local path is handed straight to Process.Start.
                    Case "Web browser"

                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                            Case "On-line"

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                    Case "English"

                                        Dim proc As System.Diagnostics.Process

                                        proc = System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3940_DailyReportHydrostatics.html")

                                    Case "Polish"

                                        Dim proc As System.Diagnostics.Process

                                        proc = System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3940_DailyReportHydrostaticsPOL.html")

                                End Select

                            Case "Local server"

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                    Case "English"

                                        Dim proc As System.Diagnostics.Process

                                        ' HelpDirectoryLocal is joined to the file name with no
                                        ' separator, so it must already end with one for the path
                                        ' to resolve.
                                        proc = System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3940_DailyReportHydrostatics.html")

                                    Case "Polish"

                                        Dim proc As System.Diagnostics.Process

                                        proc = System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3940_DailyReportHydrostaticsPOL.html")

                                End Select

                        End Select

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Brings the grid in line after a dialog or delete. RefreshMode "New" reloads the whole list,
    ''' "Edit" reloads only the matching record in place, and "Delete" removes it from the in-memory
    ''' list without re-querying. The grid is then rebound and the selection restored.
    ''' </summary>
    Public Sub procRefreshData(ByVal SelectedHydrostatic As String, ByVal RefreshMode As String)

        Select Case RefreshMode

            Case "New"

                ' A full reload is needed for a new record because it is not yet in the in-memory
                ' list.
                HydrostaticsList = New clsHydrostaticList(VesselConnectionString)

            Case "Edit"

                ' Only the first record whose stamp matches is reloaded. If none matches, the list
                ' is left unchanged.
                For i As Integer = 0 To HydrostaticsList.Count - 1

                    If HydrostaticsList.Item(i).ItemStamp = SelectedHydrostatic Then

                        HydrostaticsList.Item(i).Load(HydrostaticsList.Item(i).ItemStamp)

                        Exit For

                    End If

                Next i

            Case "Delete"

                ' The removal affects only the in-memory list; the caller has already deleted the
                ' row in the database.
                For i As Integer = 0 To HydrostaticsList.Count - 1

                    If HydrostaticsList.Item(i).ItemStamp = SelectedHydrostatic Then

                        HydrostaticsList.RemoveAt(i)

                        SelectedHydrostatic = ""

                        Exit For

                    End If

                Next i

        End Select

        ' The data source is rebound on every mode because "New" swaps in a different list object.
        gridHydrostatics.DataSource = HydrostaticsList
        gridHydrostatics.MainView.RefreshData()

        ' After a delete the stored stamp is not overwritten here; procDeleteHydrostatic reads the
        ' new focus afterwards and updates it.
        If RefreshMode <> "Delete" Then

            SelectedHydrostaticItemStamp = SelectedHydrostatic

        End If

        frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey = SelectedHydrostaticItemStamp

        ' Moving the grid focus here can raise FocusedRowChanged, which rewrites the frame key and
        ' the buttons again from the row actually focused.
        RemoteSelectHydrostatic(SelectedHydrostaticItemStamp)

        procSetUpButtons(SelectedHydrostaticItemStamp)

    End Sub

    ''' <summary>
    ''' Finds the row whose ItemStamp column shows the given text, searching from row handle 0, and
    ''' focuses it. The stamp field is set before the search, so it changes even when no row
    ''' matches.
    ''' </summary>
    Public Sub RemoteSelectHydrostatic(ByVal SelectedHydrostatic As String)

        Dim iRowHandle As Integer = 0
        Dim oColumn As DevExpress.XtraGrid.Columns.GridColumn

        oColumn = gviewMainViewHydrostatics.Columns.Item("ItemStamp")

        Try

            SelectedHydrostaticItemStamp = SelectedHydrostatic
            ' A failed search is swallowed. iRowHandle then stays 0, so the first row gets the
            ' focus.
            iRowHandle = gviewMainViewHydrostatics.LocateByDisplayText(0, oColumn, SelectedHydrostaticItemStamp)

        Catch ex As Exception

        End Try

        ' LocateByDisplayText reports no match with the invalid row handle, Integer.MinValue; in
        ' that case the current focus is left alone.
        If iRowHandle <> Integer.MinValue Then

            gviewMainViewHydrostatics.FocusedRowHandle = iRowHandle

        End If

    End Sub

    ''' <summary>
    ''' Opens the add dialog modally. After it closes, the frame's MustRefresh flag decides whether
    ''' the grid reloads, using the key the dialog left in the registry as the record to select.
    ''' </summary>
    Private Sub procNewHydrostatic()

        Dim dlgX As New dlgHydrostaticNewEdit(Vessel.VesselIMONo, VesselConnectionString)

        dlgX.flagOpenMode = "New"

        dlgX.HydrostaticEdited.Load("")

        ' ShowDialog blocks until the dialog closes, so the registry flag is read only after the
        ' dialog has finished writing it.
        dlgX.ShowDialog()
        dlgX.Dispose()

        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").MustRefresh Then

            procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey, "New")

        End If

    End Sub

    ''' <summary>
    ''' Same flow as adding, but the dialog is loaded with the currently selected stamp and a
    ''' refresh only reloads that one record.
    ''' </summary>
    Private Sub procEditHydrostatic()

        Dim dlgX As New dlgHydrostaticNewEdit(Vessel.VesselIMONo, VesselConnectionString)

        dlgX.flagOpenMode = "Edit"

        dlgX.HydrostaticEdited.Load(SelectedHydrostaticItemStamp)

        dlgX.ShowDialog()
        dlgX.Dispose()

        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").MustRefresh Then

            procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey, "Edit")

        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the selected record through clsHydrostatic.UpdateDelete, and
    ''' on success removes it from the grid and recomputes the selection. A cancel or a failed
    ''' delete both end with the same "not deleted" message.
    ''' </summary>
    Private Sub procDeleteHydrostatic()

        If XtraMessageBox.Show("Delete selected hydrostatic data?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Dim HydrostaticEdited As New clsHydrostatic(SelectedHydrostaticItemStamp, VesselConnectionString)

            ' UpdateDelete is treated as successful only when it returns exactly 1. Any other
            ' value leaves the list untouched.
            If HydrostaticEdited.UpdateDelete(False, "") = 1 Then

                procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey, "Delete")

                ' After the removal the grid focus has moved to a neighbouring row or to none, so
                ' the stamp, the frame key and the buttons are taken from the new focus.
                If gviewMainViewHydrostatics.GetFocusedDataSourceRowIndex <> Integer.MinValue Then

                    SelectedHydrostaticItemStamp = CType(HydrostaticsList.Item(gviewMainViewHydrostatics.GetFocusedDataSourceRowIndex), clsHydrostatic).ItemStamp

                Else

                    SelectedHydrostaticItemStamp = ""

                End If

                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey = SelectedHydrostaticItemStamp

                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey)

            Else

                XtraMessageBox.Show("Hydrostatic data not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Else

            XtraMessageBox.Show("Hydrostatic data not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' The buttons and the popup menu items with the same names call one shared procedure each, so
    ''' both routes behave the same.
    ''' </summary>
    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click

        procNewHydrostatic()

    End Sub

    Private Sub NewHydrostatic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewHydrostatic.Click

        procNewHydrostatic()

    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click

        procEditHydrostatic()

    End Sub

    Private Sub EditHydrostatic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditHydrostatic.Click

        procEditHydrostatic()

    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click

        procDeleteHydrostatic()

    End Sub

    Private Sub DeleteHydrostatic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteHydrostatic.Click

        procDeleteHydrostatic()

    End Sub

    ''' <summary>
    ''' Writes all records to a gzip-compressed binary file. A version string comes first, then each
    ''' record as marker-prefixed key strings, each followed by its value, and a closing marker.
    ''' cbtImport_Click relies on exactly this order.
    ''' </summary>
    Private Sub cbtExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtExport.Click

        Dim pfilename As String = ""

        dlgSaveConfiguration.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        ' Cancelling the dialog or getting an empty file name writes nothing.
        If dlgSaveConfiguration.ShowDialog = Windows.Forms.DialogResult.OK Then

            pfilename = dlgSaveConfiguration.FileName

            If pfilename <> "" Then

                Dim fs As FileStream = Nothing
                Dim gzs As GZipStream = Nothing
                Dim writer As BinaryWriter = Nothing

                Try

                    ' FileMode.Create truncates an existing file, so no bytes of an older,
                    ' longer export stay after the new data.
                    fs = New FileStream(pfilename, FileMode.Create)
                    gzs = New GZipStream(fs, CompressionMode.Compress)
                    writer = New BinaryWriter(gzs)
                    Dim i As Integer

                    ' The database version is written first as a string; import reads it back with
                    ' ReadString and refuses files newer than its own database.
                    writer.Write(Vessel.VesselStatus.DBVersion)

                    ' Each record is framed as an object header naming "Hydrostatics", a record
                    ' marker followed by "N", then six key and value pairs in fixed order:
                    ' ItemStamp, Comments, Draft, Density, V, D.
                    For i = 0 To HydrostaticsList.Count - 1

                        ' The two-character prefix on this header is what import checks to spot
                        ' the start of an object.
                        writer.Write(Chr(135) & Chr(135) & "Hydrostatics")

                        writer.Write(Chr(135) & Chr(134) & "N")

                        writer.Write(Chr(134) & Chr(134) & "ItemStamp")
                        writer.Write(HydrostaticsList.Item(i).ItemStamp)

                        writer.Write(Chr(134) & Chr(134) & "Comments")
                        writer.Write(HydrostaticsList.Item(i).Comments)

                        writer.Write(Chr(134) & Chr(134) & "Draft")
                        ' Draft, Density, V and D are read back with ReadSingle, so their written
                        ' width must match Single for the stream to stay aligned.
                        writer.Write(HydrostaticsList.Item(i).Draft)

                        writer.Write(Chr(134) & Chr(134) & "Density")
                        writer.Write(HydrostaticsList.Item(i).Density)

                        writer.Write(Chr(134) & Chr(134) & "V")
                        writer.Write(HydrostaticsList.Item(i).V)

                        writer.Write(Chr(134) & Chr(134) & "D")
                        writer.Write(HydrostaticsList.Item(i).D)

                        ' This three-character marker ends the record; import consumes it as the
                        ' final read of each record.
                        writer.Write(Chr(135) & Chr(135) & Chr(135))

                    Next i

                    ' The four-character terminator tells the import loop to stop.
                    writer.Write(Chr(135) & Chr(135) & Chr(135) & Chr(135))

                    ' Closing the writer also closes the gzip and file streams under it. The
                    ' compressed data is completed only on close, so this must happen before the
                    ' file is used.
                    writer.Close()

                    XtraMessageBox.Show("Hydrostatic data successfully exported.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Catch ex As Exception

                    ' On failure each stream that was created is closed in order from outer to
                    ' inner, so the file is released; the error text is then shown.
                    If writer IsNot Nothing Then writer.Close()
                    If gzs IsNot Nothing Then gzs.Close()
                    If fs IsNot Nothing Then fs.Close()

                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads a file written by cbtExport_Click into a temporary list. Only if every record read is
    ''' complete are all current records deleted and the imported ones inserted. The grid is then
    ''' reloaded from the database.
    ''' </summary>
    Private Sub cbtImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtImport.Click

        Dim pfilename As String = ""
        Dim pversion As String
        Dim pkey As String = ""
        Dim pkey_NewRecord As String
        Dim pkey_Begin As String
        Dim pkey_End As String
        Dim pkey_BeginRecord As String
        Dim pkey_BeginItem As String
        Dim pkey_Item As String = ""
        Dim pkey_Object As String = ""
        Dim i As Integer

        ' Records are collected here first, so an unreadable file does not touch the database.
        Dim HydrostaticsListImported As New clsHydrostaticList
        Dim HydrostaticImported As clsHydrostatic
        ' Tracks whether the current record's fields all read without error. It is later reused to
        ' track whether every insert succeeded.
        Dim ImportStatusFull As Boolean
        Dim ImportCount As Int32 = 0

        dlgLoadConfiguration.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        If dlgLoadConfiguration.ShowDialog = Windows.Forms.DialogResult.OK Then

            pfilename = dlgLoadConfiguration.FileName

            If pfilename <> "" Then

                Dim fs As FileStream = Nothing
                Dim gzs As GZipStream = Nothing
                Dim reader As BinaryReader = Nothing

                Try

                    ' The reader is closed on each path that finishes normally, and in the Catch
                    ' below when a read throws, to release the file.
                    fs = New FileStream(pfilename, FileMode.Open)
                    gzs = New GZipStream(fs, CompressionMode.Decompress)
                    reader = New BinaryReader(gzs)

                    ' The version string must come first; a file that doesn't start with a string
                    ' fails here and goes to the outer Catch.
                    pversion = reader.ReadString

                    ' Only files newer than the current database are refused. For example, a file
                    ' at "5.2" against a database at "5.1" is rejected, while "5.0" or "5.1" is
                    ' accepted, as compared after StrToSng.
                    If StrToSng(pversion) > StrToSng(Vessel.VesselStatus.DBVersion) Then

                        reader.Close()

                        XtraMessageBox.Show("Improper hydrostatic data file version: " & pversion, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Else

                        ' These marker strings must match those written by cbtExport_Click
                        ' character for character.
                        pkey_NewRecord = Chr(135) & Chr(135) & Chr(135)
                        pkey_Begin = Chr(135) & Chr(135) & Chr(135) & Chr(135)
                        pkey_End = Chr(135) & Chr(135)
                        pkey_BeginRecord = Chr(135) & Chr(134)
                        pkey_BeginItem = Chr(134) & Chr(134)
                        pkey_Item = ""

                        ' The upper bound only caps the number of keys read. The loop normally
                        ' ends at the terminator or at a failed read.
                        For i = 1 To 10000000

                            Try

                                pkey = reader.ReadString

                            Catch ex As Exception

                                ' A read failure, such as the end of the stream, is mapped to the
                                ' terminator so the loop exits instead of throwing.
                                pkey = pkey_Begin

                            End Try

                            Select Case pkey

                                Case pkey_Begin

                                    Exit For

                                Case Else

                                    If pkey <> "" Then

                                        ' A key whose first two characters equal pkey_End starts
                                        ' an object. Keys without that prefix are skipped, and an
                                        ' empty key is ignored.
                                        If LeftRemainString(pkey, 2) = pkey_End Then

                                            pkey_Object = LeftTrimString(pkey, 2)
                                            ' The next string after the object header is the
                                            ' record marker and "N", which is read and set aside
                                            ' here.
                                            pkey = reader.ReadString
                                            pkey_Item = LeftTrimString(pkey, 2)

                                            Select Case pkey_Object

                                                Case "Hydrostatics"

                                                    ' Counted before the fields are read, so a record
                                                    ' that later fails still counts. That makes the
                                                    ' count check after the loop fail.
                                                    ImportCount += 1

                                                    HydrostaticImported = New clsHydrostatic(VesselConnectionString)
                                                    ImportStatusFull = True

                                                    ' Each field is read inside its own Try. If a key
                                                    ' doesn't match its expected name, the value is not
                                                    ' read, and the following reads then fall out of
                                                    ' alignment with the stream.
                                                    Try

                                                        pkey_Item = LeftTrimString(reader.ReadString, 2)

                                                        If pkey_Item = "ItemStamp" Then

                                                            HydrostaticImported.ItemStamp = reader.ReadString

                                                        End If

                                                    Catch ex As Exception

                                                        ImportStatusFull = False

                                                    End Try

                                                    Try

                                                        pkey_Item = LeftTrimString(reader.ReadString, 2)

                                                        If pkey_Item = "Comments" Then

                                                            HydrostaticImported.Comments = reader.ReadString

                                                        End If

                                                    Catch ex As Exception

                                                        ImportStatusFull = False

                                                    End Try

                                                    Try

                                                        pkey_Item = LeftTrimString(reader.ReadString, 2)

                                                        If pkey_Item = "Draft" Then

                                                            HydrostaticImported.Draft = reader.ReadSingle

                                                        End If

                                                    Catch ex As Exception

                                                        ImportStatusFull = False

                                                    End Try

                                                    Try

                                                        pkey_Item = LeftTrimString(reader.ReadString, 2)

                                                        If pkey_Item = "Density" Then

                                                            HydrostaticImported.Density = reader.ReadSingle

                                                        End If

                                                    Catch ex As Exception

                                                        ImportStatusFull = False

                                                    End Try

                                                    Try

                                                        pkey_Item = LeftTrimString(reader.ReadString, 2)

                                                        If pkey_Item = "V" Then

                                                            HydrostaticImported.V = reader.ReadSingle

                                                        End If

                                                    Catch ex As Exception

                                                        ImportStatusFull = False

                                                    End Try

                                                    Try

                                                        pkey_Item = LeftTrimString(reader.ReadString, 2)

                                                        If pkey_Item = "D" Then

                                                            HydrostaticImported.D = reader.ReadSingle

                                                        End If

                                                    Catch ex As Exception

                                                        ImportStatusFull = False

                                                    End Try

                                                    ' Consumes the end-of-record marker so the next loop
                                                    ' pass starts at the next object header or at the
                                                    ' terminator.
                                                    pkey_Item = reader.ReadString

                                                    ' A record with any failed field read is left out of
                                                    ' the list, which then makes ImportCount larger than
                                                    ' the list count.
                                                    If ImportStatusFull = True Then

                                                        HydrostaticsListImported.Add(HydrostaticImported)

                                                    End If

                                            End Select

                                        End If

                                    End If

                            End Select

                        Next

                        reader.Close()

                        ' All or nothing: for example, 4 records counted but 3 collected means the
                        ' file is reported as misread and the database is left untouched.
                        If ImportCount = HydrostaticsListImported.Count Then

                            ' Existing records are deleted before any insert. The return values of
                            ' these deletes are not checked.
                            For i = 0 To HydrostaticsList.Count - 1

                                HydrostaticsList.Item(i).UpdateDelete(False, "")

                            Next

                            ImportStatusFull = True

                            ' Each insert must return 1; any other value marks the import as
                            ' partial, but the records already inserted stay.
                            For i = 0 To HydrostaticsListImported.Count - 1

                                If HydrostaticsListImported.Item(i).UpdateNew(False, "") <> 1 Then ImportStatusFull = False

                            Next i

                            ' The list is reloaded from the database rather than taken from the
                            ' imported copies, so the grid shows what was actually stored.
                            HydrostaticsList = New clsHydrostaticList(VesselConnectionString)

                            procGetData()

                            If ImportStatusFull = False Then XtraMessageBox.Show("Hydrostatic data not fully imported.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Else

                            XtraMessageBox.Show("Hydrostatic data file not properly readed.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        End If

                    End If

                Catch ex As Exception

                    If reader IsNot Nothing Then reader.Close()
                    If gzs IsNot Nothing Then gzs.Close()
                    If fs IsNot Nothing Then fs.Close()

                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation and a file name before handing the file to funImportHydrostatics.
    ''' Cancelling at either step shows a message and changes nothing.
    ''' </summary>
    Private Sub cbtImportFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtImportFile.Click

        If XtraMessageBox.Show("Import hydrostatics data?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Dim pfilename As String = ""

            dlgLoadFileHydrostaticsList.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

            If dlgLoadFileHydrostaticsList.ShowDialog = Windows.Forms.DialogResult.OK Then

                pfilename = dlgLoadFileHydrostaticsList.FileName

                funImportHydrostatics(pfilename)

            Else

                XtraMessageBox.Show("Hydrostatics data file not loaded.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Else

            XtraMessageBox.Show("Hydrostatics data not imported.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Returns the first RemainLeftCharsNumber characters of StringToTrim, or the whole string when
    ''' it is that short or shorter. For example, ("abcd", 2) gives "ab" and ("a", 2) gives "a".
    ''' </summary>
    Private Function LeftRemainString(ByVal StringToTrim As String, ByVal RemainLeftCharsNumber As Integer) As String

        Dim sloc_ParsedCharsNumbers As Integer = 0
        Dim sloc_StringToTrimLength As Integer = 0

        sloc_StringToTrimLength = StringToTrim.Length
        sloc_ParsedCharsNumbers = RemainLeftCharsNumber

        If sloc_StringToTrimLength > sloc_ParsedCharsNumbers Then

            LeftRemainString = StringToTrim.Substring(0, sloc_ParsedCharsNumbers)

        ElseIf sloc_StringToTrimLength <= sloc_ParsedCharsNumbers Then

            LeftRemainString = StringToTrim

        End If

    End Function

    ''' <summary>
    ''' Deletes every current record for the vessel, then opens the workbook read-only through COM
    ''' automation. It reads the "HYDROSTATICS" sheet from row 1 down while column A has a value,
    ''' inserts one record per row, and reloads the grid only if every row was inserted.
    ''' </summary>
    Private Function funImportHydrostatics(ByVal strHydrostaticsPathFile As String) As Integer

        Dim sloc_recincount As Integer = 1

        Dim trec As Integer = 0
        Dim deletedcount As Integer = 0
        Dim recimportedcount As Integer = 0

        Dim ErrorInfo As String = "Hydrostatics import results" & vbLf

        Dim objExcelImport As Object
        Dim objWorkBookImport As Object
        Dim objWorkSheetImport As Object

        ' An empty path skips both the delete and the import and returns 0.
        If strHydrostaticsPathFile <> "" Then

            ' A fresh list is loaded just to delete every stored record, before the workbook is
            ' even opened; a later failure leaves the vessel with no records.
            Dim HydrostaticsListToDelete As New clsHydrostaticList(VesselConnectionString)

            For i As Integer = 0 To HydrostaticsListToDelete.Count - 1

                deletedcount += HydrostaticsListToDelete(i).UpdateDelete(False, "")

            Next i

            Try

                ' Late binding through CreateObject needs a registered automation server for
                ' "Excel.Application"; without one this throws and goes to the Catch.
                objExcelImport = CreateObject("Excel.Application")
                ' The third argument opens the workbook read-only, so the source file is never
                ' changed.
                objWorkBookImport = objExcelImport.Workbooks.Open(strHydrostaticsPathFile, Missing.Value, True)
                objWorkSheetImport = objWorkBookImport.Worksheets("HYDROSTATICS")

                ' Row 1 is read as data, not as a header. The first empty cell in column A ends
                ' the import, so rows after a gap are ignored.
                While IsNothing(objWorkSheetImport.Range("A" & sloc_recincount.ToString).Value) = False

                    ' trec counts rows attempted. Each row that fails to insert is recorded in
                    ' ErrorInfo, and trec is compared with the success count at the end.
                    trec = trec + 1

                    If IsNothing(objWorkSheetImport.Range("A" & sloc_recincount.ToString).Value) = False Then

                        Dim pHydrostatics As New clsHydrostatic(VesselConnectionString)

                        ' Columns A to D map in order to Draft, Density, V and D. An empty B, C or
                        ' D cell leaves that field at the value a new clsHydrostatic starts with.
                        If objWorkSheetImport.Range("A" & sloc_recincount.ToString).Value.ToString <> "" Then
                            pHydrostatics.Draft = StrToSng(objWorkSheetImport.Range("A" & sloc_recincount.ToString).Value.ToString)
                        End If
                        If IsNothing(objWorkSheetImport.Range("B" & sloc_recincount.ToString).Value) = False AndAlso objWorkSheetImport.Range("B" & sloc_recincount.ToString).Value.ToString <> "" Then
                            pHydrostatics.Density = StrToSng(objWorkSheetImport.Range("B" & sloc_recincount.ToString).Value.ToString)
                        End If
                        If IsNothing(objWorkSheetImport.Range("C" & sloc_recincount.ToString).Value) = False AndAlso objWorkSheetImport.Range("C" & sloc_recincount.ToString).Value.ToString <> "" Then
                            pHydrostatics.V = StrToSng(objWorkSheetImport.Range("C" & sloc_recincount.ToString).Value.ToString)
                        End If
                        If IsNothing(objWorkSheetImport.Range("D" & sloc_recincount.ToString).Value) = False AndAlso objWorkSheetImport.Range("D" & sloc_recincount.ToString).Value.ToString <> "" Then
                            pHydrostatics.D = StrToSng(objWorkSheetImport.Range("D" & sloc_recincount.ToString).Value.ToString)
                        End If

                        ' Each row is written at once. For example, if rows 1 to 5 are read and
                        ' row 3 returns something other than 1, four rows are stored and the error
                        ' text names row 3.
                        Dim iResult As Integer = pHydrostatics.UpdateNew(False, "")

                        If iResult = 1 Then

                            recimportedcount += iResult

                        Else
                            ErrorInfo = ErrorInfo & "Records: " & sloc_recincount.ToString & " - import error" & vbLf

                        End If

                    End If

                    sloc_recincount = sloc_recincount + 1

                End While

                ' Marking the workbook as saved lets close run without a save prompt; the
                ' automation process is then told to quit.
                objWorkBookImport.saved = True
                objWorkBookImport.close()
                objExcelImport.Quit()
                objExcelImport = Nothing
                GC.Collect()

                ErrorInfo = ErrorInfo & "Records imported: " & recimportedcount.ToString

                ' The grid is reloaded only when every row was stored. After a partial import the
                ' grid keeps the old list, even though the database has changed.
                If trec = recimportedcount Then

                    HydrostaticsList = New clsHydrostaticList(VesselConnectionString)

                    procGetData()

                    XtraMessageBox.Show("Hydrostatics data imported successfully. Imported " & recimportedcount & " records", "Import result", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else

                    XtraMessageBox.Show("Hydrostatics data NOT imported successfully." & vbLf & ErrorInfo, "Import result", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            Catch ex As Exception

                ' On an error the COM references are dropped and the automation process is told to
                ' quit, with its own failure ignored. A forced collection follows so the runtime
                ' releases its COM wrappers.
                objWorkSheetImport = Nothing
                objWorkBookImport = Nothing
                Try
                    objExcelImport.Quit()
                Catch exX As Exception

                End Try
                objExcelImport = Nothing
                GC.Collect()

                XtraMessageBox.Show("Hydrostatics data import error at record: " & sloc_recincount.ToString & vbLf & ex.Message)

            End Try

        Else

            funImportHydrostatics = 0


        End If

    End Function

End Class
