' Lists a vessel's drawings in a DevExpress grid with a thumbnail column, lets the user view, edit
' or delete them, and opens help or a print preview. On Load the form builds the drawing list from
' the vessel's database connection, binds it to the grid and sets button state from the selected
' stamp. FocusedRowChanged, the view, edit and delete procedures and RefreshData each keep
' SelectedDrawingItemStamp and the main form's "DrawingsManager" frame key in step with the
' focused row. RefreshData is public and takes a mode of "New", "Edit" or "Delete" to reload the
' whole list, reload one row or remove one row. Thumbnails are cached by file path and disposed
' whenever RefreshData runs or the form closes.
Imports System.Collections.Generic
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraSplashScreen

Public Class frmDrawingsManager
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the start of the constructor until the end of Load, so it marks the whole setup
    ''' phase.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' ItemStamp of the focused drawing, or empty when no row has focus. procSetUpButtons enables
    ''' the edit, delete and view controls only when it is non-empty, and the same value is mirrored
    ''' into the main form's frame key for the grid.
    ''' </summary>
    Public SelectedDrawingItemStamp As String = ""
    Private Vessel As clsVessel
    ''' <summary>
    ''' Bound directly as the grid's DataSource, so a grid row maps to a list position through
    ''' GetFocusedDataSourceRowIndex and ListSourceRowIndex rather than through its row handle.
    ''' </summary>
    Private DrawingsList As clsMADrawingList
    ' Thumbnails already read from disk, by full file path.
    Private DrawingThumbnails As New Dictionary(Of String, Image)
    Dim tempWaitFormManager As New SplashScreenManager

    ''' <summary>
    ''' Size is restored here and again in Load; the vessel passed in supplies both the database
    ''' connection and the folder that holds the drawing files.
    ''' </summary>
    Public Sub New(ByVal relVessel As clsVessel)

        ' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()
        ' Setup form size
        Call GetFormSize(Me, False)
        Me.flagCanClose = True
        ' Add any initialization after the InitializeComponent() call.
        ' Get passed values
        Me.Vessel = relVessel
        ' Setup form
        Me.Text = "Drawings manager"
    End Sub
    ''' <summary>
    ''' Process when form is Deactivated
    ''' </summary>
    Private Sub frmDrawingsManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Repaints the main window each time focus leaves this form.
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Process when form is closed
    ''' </summary>
    Private Sub frmDrawingsManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Save size and position
        Call SaveFormSize(Me, Nothing)
        ' The cached thumbnails are bitmaps owned by this form, so they are disposed here to free
        ' their GDI handles.
        Call ClearDrawingThumbnails()
        ' Releases the frame slot that the main form tracks for this window, so a new Drawings
        ' manager can be opened later.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "DrawingsManager", 1, "View")
    End Sub
    ''' <summary>
    ''' Process when form is closing
    ''' </summary>
    Private Sub frmDrawingsManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Check for other owned forms
        If Me.OwnedForms.Count <> 0 Then e.Cancel = True
        ' While any owned form is open (a view or edit dialog, or a drawing popup), closing is
        ' cancelled, so the user has to close those first; the Close button goes through this
        ' check too.
        Exit Sub
    End Sub

    Private Sub frmDrawingsManager_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' On a screen other than 96 DPI the fonts are scaled down by the DPI ratio. For example,
        ' at 144 DPI a 9 pt form font becomes 9*96/144 = 6 pt, while the controls below use 100 as
        ' the numerator, so 9 pt becomes 6.25 pt.
        Dim grfx As Graphics = Me.CreateGraphics()
        ' Check DPI and adjust fonts of controls
        ' (Otherwise forms when moved between screens with different scaling get wrong text sizes)
        If grfx.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96 / grfx.DpiX)
            Me.popmnuDrawings.Font = New Font(Me.popmnuDrawings.Font.FontFamily, Me.popmnuDrawings.Font.Size * 96 / grfx.DpiX)
            Me.gboxDevices.AppearanceCaption.Font = New Font(Me.gboxDevices.AppearanceCaption.Font.FontFamily, Me.gboxDevices.AppearanceCaption.Font.Size * 100 / grfx.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / grfx.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / grfx.DpiX)
            Me.cbtView.Font = New Font(Me.cbtView.Font.FontFamily, Me.cbtView.Font.Size * 100 / grfx.DpiX)
            Me.cbtClose.Font = New Font(Me.cbtClose.Font.FontFamily, Me.cbtClose.Font.Size * 100 / grfx.DpiX)
            Me.gridDrawings.Font = New Font(Me.gridDrawings.Font.FontFamily, Me.gridDrawings.Font.Size * 100 / grfx.DpiX)
            Me.colDrawingTitle.AppearanceHeader.Font = New Font(Me.colDrawingTitle.AppearanceHeader.Font.FontFamily, Me.colDrawingTitle.AppearanceHeader.Font.Size * 100 / grfx.DpiX)
            Me.colDrawingTitle.AppearanceCell.Font = New Font(Me.colDrawingTitle.AppearanceCell.Font.FontFamily, Me.colDrawingTitle.AppearanceCell.Font.Size * 100 / grfx.DpiX)
            Me.colDrawingDescription.AppearanceHeader.Font = New Font(Me.colDrawingDescription.AppearanceHeader.Font.FontFamily, Me.colDrawingDescription.AppearanceHeader.Font.Size * 100 / grfx.DpiX)
            Me.colDrawingDescription.AppearanceCell.Font = New Font(Me.colDrawingDescription.AppearanceCell.Font.FontFamily, Me.colDrawingDescription.AppearanceCell.Font.Size * 100 / grfx.DpiX)
            Me.mycolDrawing.AppearanceHeader.Font = New Font(Me.mycolDrawing.AppearanceHeader.Font.FontFamily, Me.mycolDrawing.AppearanceHeader.Font.Size * 100 / grfx.DpiX)
            Me.mycolDrawing.AppearanceCell.Font = New Font(Me.mycolDrawing.AppearanceCell.Font.FontFamily, Me.mycolDrawing.AppearanceCell.Font.Size * 100 / grfx.DpiX)
        End If
        ' The Graphics object is needed only to read the DPI and is released once the fonts are
        ' set.
        grfx.Dispose()
        ' Setup form
        Call GetFormSize(Me, False)
        ' Show wait form
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        ' Get data
        Call procGetData()
        ' Hide wait form
        SplashScreenManager.CloseForm()
        ' Setup buttons
        Call procSetUpButtons()
        ' procGetData must run before procSetUpButtons, because the buttons depend on the stamp
        ' that the first refresh records.
        Me.flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Builds a fresh drawing list from the vessel's database and binds it without restoring any
    ''' earlier selection.
    ''' </summary>
    Private Sub procGetData()
        ' Create datatable
        Me.DrawingsList = New clsMADrawingList(Me.Vessel.DatabaseConnectionString)
        Call procRefreshDataDrawings(False)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Binds the list and refreshes the view. If the grid has a valid focused row (Integer.MinValue
    ''' is the grid's invalid row handle), its stamp becomes the selection. Any failure while
    ''' reading it, such as an index outside the list, is ignored and the previous stamp is kept.
    ''' </summary>
    Private Sub procRefreshDataDrawings(ByVal RemainSelection As Boolean)
        ' Get data
        Me.gridDrawings.DataSource = Me.DrawingsList
        Me.gridDrawings.MainView.RefreshData()
        ' Select passed item
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                Me.SelectedDrawingItemStamp = Me.DrawingsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("DrawingsManager").ItemSelectedKeys("gridDrawings").ItemKey = Me.SelectedDrawingItemStamp
            Catch ex As Exception
                Exit Try
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Refresh data
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedDrawing As String, ByVal RefreshMode As String)
        ' "New" reloads the whole list from the database, so added rows appear. "Edit" reloads
        ' only the first row whose stamp matches, in place. "Delete" removes that row from the
        ' list only and blanks the stamp. Any other mode leaves the list as it is, but the grid is
        ' still rebound and the selection is still reapplied.
        Select Case RefreshMode
            Case "New"
                ' Create datatable
                Me.DrawingsList = New clsMADrawingList(Me.Vessel.DatabaseConnectionString)
            Case "Edit"
                ' Edit row
                For i = 0 To Me.DrawingsList.Count - 1
                    If Me.DrawingsList(i).ItemStamp = SelectedDrawing Then
                        Me.DrawingsList(i).LoadByItemStamp(Me.DrawingsList(i).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                ' Remove row and dispose object
                For i = 0 To Me.DrawingsList.Count - 1
                    If Me.DrawingsList(i).ItemStamp = SelectedDrawing Then
                        Me.DrawingsList.RemoveAt(i)
                        SelectedDrawing = ""
                        Exit For
                    End If
                Next
        End Select
        ' Get data
        Me.gridDrawings.DataSource = Me.DrawingsList
        ' The cache is emptied because an edited drawing may now point to another file;
        ' CustomUnboundColumnData reloads each thumbnail from disk as rows are drawn again.
        Call ClearDrawingThumbnails()
        Me.gridDrawings.MainView.RefreshData()
        ' Select passed item
        If RefreshMode <> "Delete" Then
            Me.SelectedDrawingItemStamp = SelectedDrawing
        ElseIf gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            ' In Delete mode SelectedDrawing has just been blanked. The stamp of the row that now
            ' has focus is taken instead, and that is what gets stored and searched for below.
            Me.SelectedDrawingItemStamp = Me.DrawingsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            Me.SelectedDrawingItemStamp = ""
        End If
        ' The stamp is stored in the frame key, and then the grid is asked to find that row and
        ' focus it. Moving focus raises FocusedRowChanged, which derives the stamp again from the
        ' row that is actually focused.
        frmZALVINIA.ZALVINIA.Frames("DrawingsManager").ItemSelectedKeys("gridDrawings").ItemKey = Me.SelectedDrawingItemStamp
        Call RemoteSelectDrawing(Me.SelectedDrawingItemStamp)
        ' Setup buttons
        Call procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Try to look for a passed device and select it
    ''' </summary>
    ''' <param name="SelectedDevice">The itemstamp of the device to look for</param>
    Public Sub RemoteSelectDrawing(ByVal SelectedDevice As String)
        ' Searches the ItemStamp column, starting at row handle 0, for a matching display text.
        ' When nothing matches, the grid's invalid handle is returned and focus stays where it
        ' was. If the search throws, rowHandlePos keeps its initial 0 and the first row gets
        ' focus. The passed stamp is stored in every case, found or not.
        Dim rowHandlePos As Integer = 0
        Dim columnLookFor As GridColumn

        columnLookFor = gviewMainView.Columns("ItemStamp")
        ' Select passed item
        Try
            Me.SelectedDrawingItemStamp = SelectedDevice
            rowHandlePos = gviewMainView.LocateByDisplayText(0, columnLookFor, Me.SelectedDrawingItemStamp)
        Catch ex As Exception
            Exit Try
        End Try
        ' Set focusrowhanle
        If rowHandlePos <> Integer.MinValue Then gviewMainView.FocusedRowHandle = rowHandlePos
    End Sub

    ''' <summary>
    ''' Setup buttons
    ''' </summary>
    Private Sub procSetUpButtons()
        ' Setup buttons
        If Me.SelectedDrawingItemStamp = "" Then
            ' With no selection, all three buttons and all three context-menu items are turned
            ' off.
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False
            popmnuDrawings.Items("EditDrawing").Enabled = False
            popmnuDrawings.Items("DeleteDrawing").Enabled = False
            popmnuDrawings.Items("ViewDrawing").Enabled = False
            ' Check is level allowed
            If cbtEdit.Enabled Then cbtEdit.Enabled = GetAccessGranted("DrawingsManager", "EditDrawing", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled Then cbtDelete.Enabled = GetAccessGranted("DrawingsManager", "DeleteDrawing", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuDrawings.Items("EditDrawing").Enabled Then popmnuDrawings.Items("EditDrawing").Enabled = GetAccessGranted("DrawingsManager", "EditDrawing", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuDrawings.Items("DeleteDrawing").Enabled Then popmnuDrawings.Items("DeleteDrawing").Enabled = GetAccessGranted("DrawingsManager", "DeleteDrawing", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        Else
            ' With a selection, everything is enabled first, and then the edit and delete controls
            ' are narrowed by GetAccessGranted for the current user's access level. View and its
            ' menu item have no access check.
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtView.Enabled = True
            popmnuDrawings.Items("EditDrawing").Enabled = True
            popmnuDrawings.Items("DeleteDrawing").Enabled = True
            popmnuDrawings.Items("ViewDrawing").Enabled = True
            ' Check is level allowed
            If cbtEdit.Enabled Then cbtEdit.Enabled = GetAccessGranted("DrawingsManager", "EditDrawing", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If cbtDelete.Enabled Then cbtDelete.Enabled = GetAccessGranted("DrawingsManager", "DeleteDrawing", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuDrawings.Items("EditDrawing").Enabled Then popmnuDrawings.Items("EditDrawing").Enabled = GetAccessGranted("DrawingsManager", "EditDrawing", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            If popmnuDrawings.Items("DeleteDrawing").Enabled Then popmnuDrawings.Items("DeleteDrawing").Enabled = GetAccessGranted("DrawingsManager", "DeleteDrawing", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

    Private Sub procViewDrawing()
        Dim dlgUnit As dlgDrawingNewEdit
        Dim drawingLoaded As clsMADrawing

        ' The stamp is read again from the focused row when the action runs, instead of trusting
        ' the stored value.
        If Me.gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            Me.SelectedDrawingItemStamp = Me.DrawingsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            Me.SelectedDrawingItemStamp = ""
        End If

        ' ManageFrame "Open" returns False when no further dialog window may be opened, and the
        ' user is told so. The dialog receives its own clsMADrawing, loaded fresh by stamp, which
        ' is a separate object from the item in the grid's list.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "DRAWDLG", 1, "View") Then
            'Create a form object
            drawingLoaded = New clsMADrawing(Vessel.DatabaseConnectionString)
            drawingLoaded.LoadByItemStamp(Me.SelectedDrawingItemStamp)
            dlgUnit = New dlgDrawingNewEdit(drawingLoaded, Vessel, "View", "DrawingsManager")
            ' Shown modeless but owned by this form, which is what keeps FormClosing from closing
            ' the manager while the dialog is open.
            dlgUnit.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub procEditDrawing()
        Dim dlgUnit As dlgDrawingNewEdit
        Dim drawingLoaded As clsMADrawing

        If Me.gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            Me.SelectedDrawingItemStamp = Me.DrawingsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            Me.SelectedDrawingItemStamp = ""
        End If

        ' Same flow as procViewDrawing, except that the frame is opened and the dialog is created
        ' in "Edit" mode.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "DRAWDLG", 1, "Edit") Then
            'Create a form object
            drawingLoaded = New clsMADrawing(Vessel.DatabaseConnectionString)
            drawingLoaded.LoadByItemStamp(Me.SelectedDrawingItemStamp)
            dlgUnit = New dlgDrawingNewEdit(drawingLoaded, Vessel, "Edit", "DrawingsManager")
            dlgUnit.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub procDeleteDevice()
        Dim drawingLoaded As clsMADrawing

        ' Nothing is read or deleted unless the user confirms. Declining shows the same "not
        ' deleted" message as a failed delete.
        If XtraMessageBox.Show("Delete selected drawing?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If Me.gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
                Me.SelectedDrawingItemStamp = Me.DrawingsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
            Else
                Me.SelectedDrawingItemStamp = ""
            End If
            drawingLoaded = New clsMADrawing(Vessel.DatabaseConnectionString)
            drawingLoaded.LoadByItemStamp(Me.SelectedDrawingItemStamp)
            ' Only a return value of 1 from UpdateDelete counts as success. The list and grid are
            ' then updated through RefreshData in "Delete" mode. Any other value leaves the list
            ' untouched.
            If drawingLoaded.UpdateDelete(False, "") = 1 Then
                Call RefreshData(Me.SelectedDrawingItemStamp, "Delete")
                ' Setup buttons
                Call procSetUpButtons()
            Else
                XtraMessageBox.Show("Drawing not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Drawing not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Each image is disposed before the dictionary is cleared, because removing the entries alone
    ''' would not release the bitmaps.
    ''' </summary>
    Private Sub ClearDrawingThumbnails()
        For Each thumbnail As Image In Me.DrawingThumbnails.Values
            thumbnail.Dispose()
        Next
        Me.DrawingThumbnails.Clear()
    End Sub

    Private Sub gviewMainView_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        Dim drawingLoaded As clsMADrawing

        ' Fills the unbound thumbnail column when the grid requests a value. The row's drawing is
        ' found by its position in the source list, so it does not depend on sorting or filtering.
        If e.Column.FieldName = "mycolDrawing" And e.IsGetData Then
            drawingLoaded = Me.DrawingsList(e.ListSourceRowIndex)
            Try
                ' The file name is appended directly to the vessel's third path entry, so that
                ' path has to end with a directory separator for the file to be found.
                If (New IO.FileInfo(Me.Vessel.VesselPaths.VesselPathCollection(2).Path + drawingLoaded.DrawingFileName)).Exists Then
                    Dim thumbPath As String = Me.Vessel.VesselPaths.VesselPathCollection(2).Path + drawingLoaded.DrawingFileName
                    If Not Me.DrawingThumbnails.ContainsKey(thumbPath) Then
                        ' Image.FromFile keeps the file locked until the image is disposed.
                        ' Copying it into a new Bitmap and disposing the original at once leaves
                        ' the file free to be replaced or deleted while its thumbnail is shown.
                        Using fileImage As Image = Image.FromFile(thumbPath)
                            Me.DrawingThumbnails(thumbPath) = New Bitmap(fileImage)
                        End Using
                    End If
                    ' When the file does not exist, e.Value is never set and the cell stays empty.
                    ' The placeholder image appears only when reading or decoding the file throws.
                    e.Value = Me.DrawingThumbnails(thumbPath)
                End If
            Catch ex As Exception
                e.Value = My.Resources.No_preview_128
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Double-click opens the editor when the user is allowed to edit, otherwise the viewer, and
    ''' does nothing when neither button is enabled.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick
        If cbtEdit.Enabled Then
            Call procEditDrawing()
        Else
            If cbtView.Enabled Then Call procViewDrawing()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every focus change, including the ones caused by RemoteSelectDrawing and by data
    ''' refreshes, and keeps the stamp, the frame key and the buttons consistent with the focused
    ''' row.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        ' Setup selected item
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            Me.SelectedDrawingItemStamp = Me.DrawingsList(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            Me.SelectedDrawingItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("DrawingsManager").ItemSelectedKeys("gridDrawings").ItemKey = Me.SelectedDrawingItemStamp
        ' Setup buttons
        Call procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Process button click event
    ''' </summary>
    Private Sub gboxDevices_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxDevices.CustomButtonClick
        ' Buttons are told apart by their visible position: 0 is help and 1 is print. Reordering
        ' or hiding a caption button changes which action runs.
        Dim selectedButtonIndex As Integer = e.Button.Properties.VisibleIndex

        Select Case selectedButtonIndex
            Case 0
                ' The help viewer setting chooses between the program's own help form and the
                ' system's default browser. An unrecognised viewer, location or language does
                ' nothing.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            'Create a form object
                            Dim newHelp As New frmHelp
                            newHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                            newHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' Test if internet is on
                                    If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                        newHelp.HelpFilesLocation = "Local server"
                                    Else
                                        newHelp.HelpFilesLocation = "On-line"
                                    End If

                                    ' Only English and Polish are mapped; any other language
                                    ' leaves HelpFile unset on the help form.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            newHelp.HelpFile = "14000_Drawings.html"
                                        Case "Polish"
                                            newHelp.HelpFile = "14000_DrawingsPOL.html"
                                    End Select
                                Case "Local server"
                                    newHelp.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            newHelp.HelpFile = "14000_Drawings.html"
                                        Case "Polish"
                                            newHelp.HelpFile = "14000_DrawingsPOL.html"
                                    End Select
                            End Select

                            newHelp.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    ' Browser mode opens the page through the shell and has no connectivity
                    ' fallback, unlike the help form above.
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/14000_Drawings.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/14000_DrawingsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "14000_Drawings.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "14000_DrawingsPOL.html")
                                End Select
                        End Select
                End Select
            Case 1
                ' Print dialog
                Dim saveCursor As Cursor = Cursor.Current
                ' The wait cursor covers document creation, which can take time for a long list.
                ' It is restored after the preview call returns.
                Cursor.Current = Cursors.WaitCursor
                ' This creates the document if it does not already exist.
                ' Most commands imply the document existence.
                PrintableComponentLinkDrawings.CreateDocument()
                ' This displays the document in preview.
                PrintableComponentLinkDrawings.PrintingSystem.Document.AutoFitToPagesWidth = 1
                ' Fitting to one page width keeps every grid column on a single printed page.
                PrintableComponentLinkDrawings.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                Cursor.Current = saveCursor
        End Select
    End Sub

    ''' <summary>
    ''' The buttons and the context-menu items share the same procedures, so both paths follow the
    ''' same selection and frame rules.
    ''' </summary>
    Private Sub cbtView_Click(sender As Object, e As EventArgs) Handles cbtView.Click
        Call procViewDrawing()
    End Sub

    Private Sub ViewDrawing_Click(sender As Object, e As EventArgs) Handles ViewDrawing.Click
        Call procViewDrawing()
    End Sub

    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
        Call procEditDrawing()
    End Sub

    Private Sub EditDrawing_Click(sender As Object, e As EventArgs) Handles EditDrawing.Click
        Call procEditDrawing()
    End Sub

    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click
        Call procDeleteDevice()
    End Sub

    Private Sub DeleteDrawing_Click(sender As Object, e As EventArgs) Handles DeleteDrawing.Click
        Call procDeleteDevice()
    End Sub

    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click
        ' Goes through FormClosing, so it does nothing while any owned dialog or popup is still
        ' open.
        Me.Close()
    End Sub

    Private Sub gviewMainView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        Dim System_Windows_Form As System.Windows.Forms.Form
        Dim tempDevice As clsMADrawing

        ' Clicking a title cell replaces any open popup with a new one for the selected drawing. A
        ' click on any other column only closes the popups. Popups are recognised by their "POPUP"
        ' tag.
        If e.Column.FieldName = "DrawingTitle" Then
            ' Close any popup info frames
            For Each System_Windows_Form In Me.OwnedForms
                If CType(System_Windows_Form, System.Windows.Forms.Form).Tag Is "POPUP" Then
                    Try
                        ' A close that fails, such as a cast error when a tagged form is not a
                        ' popDrawing, is ignored so that the remaining owned forms are still
                        ' checked.
                        CType(System_Windows_Form, IXNOVO.popDrawing).Close()
                    Catch ex As Exception
                        Exit Try
                    End Try
                End If
            Next

            tempDevice = New clsMADrawing(Me.Vessel.DatabaseConnectionString)
            ' The popup loads the stored selection rather than the clicked row, so it shows the
            ' drawing whose stamp FocusedRowChanged last recorded. The click position is passed so
            ' the popup can be placed near the cell.
            tempDevice.LoadByItemStamp(Me.SelectedDrawingItemStamp)
            Dim newPopUp As New popDrawing(tempDevice, Me.Vessel, "View", "DrawingsManager", e.X, e.Y)
            newPopUp.Tag = "POPUP"
            newPopUp.Show(Me)
        Else
            ' Close any popup info frames
            For Each System_Windows_Form In Me.OwnedForms
                If CType(System_Windows_Form, System.Windows.Forms.Form).Tag Is "POPUP" Then
                    Try
                        CType(System_Windows_Form, IXNOVO.popDrawing).Close()
                    Catch ex As Exception
                        Exit Try
                    End Try
                End If
            Next
        End If
    End Sub
End Class
