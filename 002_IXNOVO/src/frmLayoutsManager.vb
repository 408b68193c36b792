' Lists one vessel's job layouts in a DevExpress grid bound to a clsMAJobLayoutList read from the
' vessel's database. From that list it opens view, new and edit dialogs, deletes entries, shows a
' popup for a code name, prints the list, opens help and batch-translates titles and descriptions.
' The focused layout's ItemStamp is kept in SelectedJobLayoutItemStamp and copied into the main
' form's frame registry under "JOBLAY" plus the vessel stamp. Public RefreshData takes a stamp
' plus "New", "Edit" or "Delete", patches or reloads the list, rebinds the grid and refocuses a
' row. The constructor shows a wait form that Load closes after procGetData, so the two must run
' in that order.
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports DevExpress.XtraSplashScreen


Public Class frmLayoutsManager

    ''' <summary>
    ''' Supplies the connection string for every list and layout object, the name for the caption,
    ''' and the ItemStamp used to build the frame keys "JOBLAY…" and "JLAYDLG…".
    ''' </summary>
    Private Vessel As clsVessel
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' ItemStamp of the focused layout, or "" when nothing is focused; the empty value is what
    ''' procSetUpButtons uses to disable Edit, Delete and View.
    ''' </summary>
    Public SelectedJobLayoutItemStamp As String = ""
    Public LastSaveLoadFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
    Private tempWaitFormManager As New SplashScreenManager

    ''' <summary>
    ''' Grid data source; handlers map the focused grid row back to an element with
    ''' GetFocusedDataSourceRowIndex, so indexes stay right under grid sorting. RefreshData "New"
    ''' replaces the whole object.
    ''' </summary>
    Private JobLayoutsList As clsMAJobLayoutList

    Public Sub New(ByVal relVessel As clsVessel)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        modCom.GetFormSize(Me, False)
        flagCanClose = True
        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - job layouts manager"

        ' The wait form stays up through the database load below and until Load has bound the
        ' grid; the CloseForm call in Load is the only matching close in this form.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        JobLayoutsList = New clsMAJobLayoutList(Vessel.DatabaseConnectionString)
    End Sub

    Private Sub frmLayoutsManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmLayoutsManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        modCom.SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "JOBLAY" & Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmLayoutsManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.OwnedForms.Count <> 0 Then e.Cancel = True
    End Sub

    Private Sub frmLayoutsManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim graphicsNow As Graphics
        graphicsNow = Me.CreateGraphics

        ' Scales fonts only when the screen is not 96 DPI. The form and popup menu use 96 as the
        ' numerator, the remaining controls use 100; at 120 DPI a 9 pt font becomes 9*96/120 = 7.2
        ' pt with 96 and 9*100/120 = 7.5 pt with 100.
        If graphicsNow.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.popmnuJobLayouts.Font = New Font(Me.popmnuJobLayouts.Font.FontFamily, Me.popmnuJobLayouts.Font.Size * 96 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.gboxJobLayouts.Font = New Font(Me.gboxJobLayouts.Font.FontFamily, Me.gboxJobLayouts.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.cbtView.Font = New Font(Me.cbtView.Font.FontFamily, Me.cbtView.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.cbtClose.Font = New Font(Me.cbtClose.Font.FontFamily, Me.cbtClose.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI

            Me.gridJobLayouts.Font = New Font(Me.gridJobLayouts.Font.FontFamily, Me.gridJobLayouts.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.colLayoutCodeName.AppearanceHeader.Font = New Font(Me.colLayoutCodeName.AppearanceHeader.Font.FontFamily, Me.colLayoutCodeName.AppearanceHeader.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.colLayoutCodeName.AppearanceCell.Font = New Font(Me.colLayoutCodeName.AppearanceCell.Font.FontFamily, Me.colLayoutCodeName.AppearanceCell.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.colLayoutTitle.AppearanceHeader.Font = New Font(Me.colLayoutTitle.AppearanceHeader.Font.FontFamily, Me.colLayoutTitle.AppearanceHeader.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.colLayoutTitle.AppearanceCell.Font = New Font(Me.colLayoutTitle.AppearanceCell.Font.FontFamily, Me.colLayoutTitle.AppearanceCell.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.colDepartment.AppearanceHeader.Font = New Font(Me.colDepartment.AppearanceHeader.Font.FontFamily, Me.colDepartment.AppearanceHeader.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.colDepartment.AppearanceCell.Font = New Font(Me.colDepartment.AppearanceCell.Font.FontFamily, Me.colDepartment.AppearanceCell.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.colIncharged.AppearanceHeader.Font = New Font(Me.colIncharged.AppearanceHeader.Font.FontFamily, Me.colIncharged.AppearanceHeader.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI
            Me.colIncharged.AppearanceCell.Font = New Font(Me.colIncharged.AppearanceCell.Font.FontFamily, Me.colIncharged.AppearanceCell.Font.Size * 100 / graphicsNow.DpiX) ' font size (96 dpi) * 100 / font DPI

        End If

        ' The Graphics from CreateGraphics is needed only for DpiX and is released here.
        graphicsNow.Dispose()

        ' Size is restored again after the font changes, since new fonts can change the layout.
        modCom.GetFormSize(Me, False)

        ' procGetData must run before procSetUpButtons, because the button states depend on the
        ' stamp it picks from the focused row.
        procGetData()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        procSetUpButtons()


    End Sub

    ''' <summary>
    ''' Works in two passes. The first enables items only when a layout is selected, except New,
    ''' which is always enabled. The second asks GetAccessGranted only for items still enabled, so
    ''' access rights can disable an item but never enable one. View has no access check.
    ''' </summary>
    Private Sub procSetUpButtons()
        'Enable uptions - LOCKED

        If SelectedJobLayoutItemStamp = "" Then
            cbtNew.Enabled = True
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False
            popmnuJobLayouts.Items.Item("NewJobLayout").Enabled = True
            popmnuJobLayouts.Items.Item("EditJobLayout").Enabled = False
            popmnuJobLayouts.Items.Item("DeleteJobLayout").Enabled = False
            popmnuJobLayouts.Items.Item("ViewJobLayout").Enabled = False
        Else
            cbtNew.Enabled = True
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtView.Enabled = True
            popmnuJobLayouts.Items.Item("NewJobLayout").Enabled = True
            popmnuJobLayouts.Items.Item("EditJobLayout").Enabled = True
            popmnuJobLayouts.Items.Item("DeleteJobLayout").Enabled = True
            popmnuJobLayouts.Items.Item("ViewJobLayout").Enabled = True
        End If

        'Owner module access

        If cbtNew.Enabled = True Then
            cbtNew.Enabled = GetAccessGranted("JobLayoutsManager", "NewJobLayout", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtEdit.Enabled = True Then
            cbtEdit.Enabled = GetAccessGranted("JobLayoutsManager", "EditJobLayout", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtDelete.Enabled = True Then
            cbtDelete.Enabled = GetAccessGranted("JobLayoutsManager", "DeleteJobLayout", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuJobLayouts.Items.Item("NewJobLayout").Enabled = True Then
            popmnuJobLayouts.Items.Item("NewJobLayout").Enabled = GetAccessGranted("JobLayoutsManager", "NewJobLayout", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuJobLayouts.Items.Item("EditJobLayout").Enabled = True Then
            popmnuJobLayouts.Items.Item("EditJobLayout").Enabled = GetAccessGranted("JobLayoutsManager", "EditJobLayout", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuJobLayouts.Items.Item("DeleteJobLayout").Enabled = True Then
            popmnuJobLayouts.Items.Item("DeleteJobLayout").Enabled = GetAccessGranted("JobLayoutsManager", "DeleteJobLayout", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        ' The translate header button is checked only while visible, so once access hides it,
        ' nothing in this form shows it again.
        If gboxJobLayouts.CustomHeaderButtons(2).Properties.Visible = True Then
            gboxJobLayouts.CustomHeaderButtons(2).Properties.Visible = GetAccessGranted("JobLayoutsManager", "TranslateButton", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

    End Sub

    ''' <summary>
    ''' Binds the list and takes the stamp of the focused row. With an empty list there is no
    ''' focused row, and the stamp keeps its current value ("" on first load). Errors from the index
    ''' lookup are ignored.
    ''' </summary>
    Private Sub procGetData()

        gridJobLayouts.DataSource = JobLayoutsList
        gridJobLayouts.MainView.RefreshData()

        If gviewMainView.FocusedRowHandle = GridControl.InvalidRowHandle Then Exit Sub
        Try
            SelectedJobLayoutItemStamp = JobLayoutsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' "New" reloads the whole list from the database so a new record appears. "Edit" reloads only
    ''' the matching element in place. "Delete" removes the element from the in-memory list, since
    ''' procDeleteJobLayout has already called UpdateDelete on it. Any other mode only rebinds.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedLayout As String, ByVal RefreshMode As String)
        Select Case RefreshMode
            Case "New"
                JobLayoutsList = New clsMAJobLayoutList(Vessel.DatabaseConnectionString)
            Case "Edit"
                ' Linear search by ItemStamp; if nothing matches, the list is left unchanged.
                For i As Integer = 0 To JobLayoutsList.Count - 1
                    If JobLayoutsList(i).ItemStamp = SelectedLayout Then
                        JobLayoutsList(i).LoadByItemStamp(JobLayoutsList(i).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                For i As Integer = 0 To JobLayoutsList.Count - 1
                    If JobLayoutsList(i).ItemStamp = SelectedLayout Then
                        JobLayoutsList.RemoveAt(i)
                        SelectedLayout = ""
                        Exit For
                    End If
                Next
        End Select

        ' Rebinding is needed because "New" replaced the list object the grid was bound to.
        gridJobLayouts.DataSource = JobLayoutsList
        gridJobLayouts.MainView.RefreshData()
        ' After "New" or "Edit" the caller's stamp becomes the selection. After "Delete" the
        ' selection follows whatever row the grid now focuses, or "" when the list is empty.
        If RefreshMode <> "Delete" Then
            SelectedJobLayoutItemStamp = SelectedLayout
        ElseIf gviewMainView.GetFocusedDataSourceRowIndex <> GridControl.InvalidRowHandle Then
            SelectedJobLayoutItemStamp = JobLayoutsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedJobLayoutItemStamp = ""
        End If

        ' Publishes the selection to the main form's frame registry before refocusing the grid.
        frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).ItemSelectedKeys("gridJobLayouts").ItemKey = SelectedJobLayoutItemStamp
        RemoteSelectJobLayout(SelectedJobLayoutItemStamp)

    End Sub

    ''' <summary>
    ''' Stores the stamp first, then searches the ItemStamp column from row 0 by display text. When
    ''' no row matches, LocateByDisplayText gives InvalidRowHandle and focus stays put. If the
    ''' search throws, iRowIndex stays 0 and the first row is focused. A focus change raises
    ''' FocusedRowChanged, which rewrites the stamp from the row actually focused.
    ''' </summary>
    Public Sub RemoteSelectJobLayout(ByVal SelectedJobLayout As String)
        Dim iRowIndex As Integer = 0

        Dim GridColumn As DevExpress.XtraGrid.Columns.GridColumn
        GridColumn = gviewMainView.Columns("ItemStamp")
        Try
            SelectedJobLayoutItemStamp = SelectedJobLayout
            iRowIndex = gviewMainView.LocateByDisplayText(0, GridColumn, SelectedJobLayoutItemStamp)
        Catch ex As Exception
        End Try
        If iRowIndex <> GridControl.InvalidRowHandle Then
            gviewMainView.FocusedRowHandle = iRowIndex
        End If

    End Sub

    ''' <summary>
    ''' Reads the stamp from the focused row and publishes it, then asks ManageFrame to open a
    ''' "JLAYDLG" frame with 2 and "View". Only when that returns True is the layout loaded by stamp
    ''' and shown in a dialog.
    ''' </summary>
    Private Sub procViewJobLayout()
        If gviewMainView.GetFocusedDataSourceRowIndex <> GridControl.InvalidRowHandle Then
            SelectedJobLayoutItemStamp = JobLayoutsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedJobLayoutItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).ItemSelectedKeys("gridJobLayouts").ItemKey = SelectedJobLayoutItemStamp

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JLAYDLG" & Vessel.ItemStamp, 2, "View") = True Then
            'Open form view
            Dim aForm As clsMAJobLayout = New clsMAJobLayout(SelectedJobLayoutItemStamp, Vessel.DatabaseConnectionString, False)
            Dim newDialog As New dlgJobLayoutNewEdit(aForm, Vessel, "View", "JobLayoutsManager")
            ' Show(Me) makes the dialog an owned form, which blocks closing this manager until it
            ' is gone.
            newDialog.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Needs no selection; the layout object gets only the connection string, and ManageFrame is
    ''' called with 1 and "New".
    ''' </summary>
    Private Sub procNewJobLayout()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JLAYDLG" & Vessel.ItemStamp, 1, "New") = True Then
            'Open form New
            Dim aForm As clsMAJobLayout = New clsMAJobLayout(Vessel.DatabaseConnectionString)
            Dim newDialog As New dlgJobLayoutNewEdit(aForm, Vessel, "New", "JobLayoutsManager")
            newDialog.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as procViewJobLayout, but the dialog is opened in "Edit" mode.
    ''' </summary>
    Private Sub procEditJobLayout()
        If gviewMainView.GetFocusedDataSourceRowIndex <> GridControl.InvalidRowHandle Then
            SelectedJobLayoutItemStamp = JobLayoutsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedJobLayoutItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).ItemSelectedKeys("gridJobLayouts").ItemKey = SelectedJobLayoutItemStamp

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JLAYDLG" & Vessel.ItemStamp, 2, "Edit") = True Then
            'Open form edit
            Dim aForm As clsMAJobLayout = New clsMAJobLayout(SelectedJobLayoutItemStamp, Vessel.DatabaseConnectionString, False)
            Dim newDialog As New dlgJobLayoutNewEdit(aForm, Vessel, "Edit", "JobLayoutsManager")
            newDialog.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then calls UpdateDelete on the focused element; only a return of 1
    ''' counts as success. On success RefreshData removes the element locally and procSetUpButtons
    ''' recomputes the states, because the selection may now be empty. A declined prompt and a
    ''' failed delete show the same message.
    ''' </summary>
    Private Sub procDeleteJobLayout()
        Dim answer_ As New DialogResult

        If gviewMainView.GetFocusedDataSourceRowIndex <> GridControl.InvalidRowHandle Then
            SelectedJobLayoutItemStamp = JobLayoutsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedJobLayoutItemStamp = ""
        End If

        answer_ = XtraMessageBox.Show("Delete selected job layout?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If answer_ = Windows.Forms.DialogResult.Yes Then
            ' Uses the focused row again to pick the element to delete from the database.
            If JobLayoutsList(gviewMainView.GetFocusedDataSourceRowIndex).UpdateDelete(False, "") = 1 Then
                'OK
                RefreshData(SelectedJobLayoutItemStamp, "Delete")
                procSetUpButtons()
            Else
                XtraMessageBox.Show("Job layout not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Job layout not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Fills the unbound column "myIsAdvancedReport" with an image from imlIML: index 4 when
    ''' AdvancedReportItemStamp is non-empty, otherwise index 3. ListSourceRowIndex addresses the
    ''' list directly, not the sorted grid position.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        If e.Column.FieldName = "myIsAdvancedReport" And e.IsGetData = True Then
            If JobLayoutsList(e.ListSourceRowIndex).AdvancedReportItemStamp <> "" Then
                e.Value = imlIML.Images(4)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Double-click prefers Edit when the user may edit, falls back to View, and does nothing when
    ''' neither button is enabled (for example, with no selection).
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles gviewMainView.DoubleClick
        If cbtEdit.Enabled = True Then
            procEditJobLayout()
        Else
            If cbtView.Enabled = True Then
                procViewJobLayout()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the stored stamp and the registry entry in step with the focused row, then recomputes
    ''' button access. This also fires after RemoteSelectJobLayout moves the focus.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If gviewMainView.GetFocusedDataSourceRowIndex <> GridControl.InvalidRowHandle Then
            SelectedJobLayoutItemStamp = JobLayoutsList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedJobLayoutItemStamp = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).ItemSelectedKeys("gridJobLayouts").ItemKey = SelectedJobLayoutItemStamp

        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Header buttons are told apart by visible position: 0 is help, 1 is print and 2 is translate.
    ''' </summary>
    Private Sub gboxJobLayouts_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxJobLayouts.CustomButtonClick
        Dim CurrentIndex As Integer = e.Button.Properties.VisibleIndex
        Select Case CurrentIndex
            Case 0
                'Click help
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                            Dim HelpForm As New frmHelp()
                            HelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            HelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' An on-line setting falls back to the local server when
                                    ' TestInternetConnection reports no connection.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        HelpForm.HelpFilesLocation = "Local server"
                                    Else
                                        HelpForm.HelpFilesLocation = "On-line"
                                    End If
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "9070_JobLayouts.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "9070_JobLayoutsPOL.html"
                                    End Select
                                Case "Local server"
                                    HelpForm.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "9070_JobLayouts.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "9070_JobLayoutsPOL.html"
                                    End Select
                            End Select

                            HelpForm.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' Process.Start with a URL lets the shell open it in the
                                        ' default browser.
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9070_JobLayouts.html")
                                    Case "Polish"
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9070_JobLayoutsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9070_JobLayouts.html")
                                    Case "Polish"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9070_JobLayoutsPOL.html")
                                End Select
                        End Select
                End Select
            Case 1
                'Print List
                Dim SaveCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                PrintableComponentLinkJobLayoutsList.CreateDocument()
                ' Fits the printed grid to one page wide.
                PrintableComponentLinkJobLayoutsList.PrintingSystem.Document.AutoFitToPagesWidth = 1
                PrintableComponentLinkJobLayoutsList.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

                System.Windows.Forms.Cursor.Current = SaveCursor
            ' Works on a fresh list read from the database, not on the grid's list, so the grid
            ' shows the old text until it is reloaded. Each layout's title and description are
            ' translated from "pl" to "en". A layout is saved only when both succeed.
            Case 2
                'Translate
                Dim JobLayoutsChecklListTmp As clsMAJobLayoutList = New clsMAJobLayoutList(Vessel.DatabaseConnectionString)
                Dim iiCount As Integer = 0
                Dim PerformedTranslations As Integer = 0
                Dim aTranslator As clsGTranslator
                Dim TranslationResult As String = ""
                Dim AllTranslationOK As Boolean = True

                For i As Integer = 0 To JobLayoutsChecklListTmp.Count - 1
                    AllTranslationOK = True
                    '---TITLE---
                    aTranslator = New clsGTranslator
                    aTranslator.InputLanguage = "pl"
                    aTranslator.OutputLanguage = "en"
                    aTranslator.InputString = JobLayoutsChecklListTmp(i).LayoutTitle
                    TranslationResult = aTranslator.TranslateSingle
                    ' TranslateSingle signals a refused translation with this exact text; any
                    ' other result, including an empty string, is accepted. If the title succeeds
                    ' but the description fails, the changed title stays in memory and is not
                    ' saved.
                    If TranslationResult <> "To many translations" Then
                        JobLayoutsChecklListTmp(i).LayoutTitle = TranslationResult
                    Else
                        AllTranslationOK = False
                    End If

                    '----------

                    '---DESCRIPTION---
                    aTranslator.InputLanguage = "pl"
                    aTranslator.OutputLanguage = "en"
                    aTranslator.InputString = JobLayoutsChecklListTmp(i).Description
                    TranslationResult = aTranslator.TranslateSingle
                    If TranslationResult <> "To many translations" Then
                        ' The stored description is a marker line, then the English text after
                        ' "---ENG---", then the original after "---POL---".
                        JobLayoutsChecklListTmp(i).Description = "(MACHINE AUTOMATIC TRANSLATION - verification required)" & vbNewLine & "---ENG---" & vbNewLine & TranslationResult & vbNewLine & "---POL---" & vbNewLine & aTranslator.InputString
                    Else
                        AllTranslationOK = False
                    End If
                    '-----------------
                    If AllTranslationOK = True Then
                        ' The return value of UpdateEdit is not checked; every attempt counts as
                        ' done.
                        JobLayoutsChecklListTmp(i).UpdateEdit(False, "")
                        iiCount += 1
                        ' Every 80 saved layouts the batch is added to PerformedTranslations and a
                        ' message box pauses the loop. iiCount resets only when the box returns
                        ' OK. For 200 layouts that all succeed, it pauses at 80 and 160, and the
                        ' final step adds the last 40 for a total of 200.
                        If iiCount = 80 Then
                            PerformedTranslations += iiCount
                            If XtraMessageBox.Show("Get new IP number before continue" & vbLf & "Present translations: " & PerformedTranslations.ToString & vbLf & "Total job layouts to translate: " & JobLayoutsChecklListTmp.Count.ToString, "Translate Job layout") = Windows.Forms.DialogResult.OK Then
                                iiCount = 0
                            End If

                        End If
                    Else
                        ' Shown once for each failing layout; the loop carries on with the next
                        ' one.
                        XtraMessageBox.Show("Not all translations done" & vbLf & "Present translations: " & PerformedTranslations.ToString & vbLf & "Total job layouts to translate: " & JobLayoutsChecklListTmp.Count.ToString, "Translate Job layout")
                    End If
                Next
                ' Adds the last partial batch, which never reached 80.
                PerformedTranslations += iiCount
                XtraMessageBox.Show("Translation completed" & vbLf & "Total job layouts translated: " & PerformedTranslations.ToString & vbLf & "Total job layouts to translate: " & JobLayoutsChecklListTmp.Count.ToString, "Translate Job layout")
        End Select
    End Sub

    ''' <summary>
    ''' Each button and its popup menu item call the same procedure, so both paths get the same
    ''' selection refresh and frame check.
    ''' </summary>
    Private Sub cbtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtView.Click
        procViewJobLayout()
    End Sub

    Private Sub ViewJobLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewJobLayout.Click
        procViewJobLayout()
    End Sub

    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        procNewJobLayout()
    End Sub

    Private Sub NewJobLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewJobLayout.Click
        procNewJobLayout()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditJobLayout()
    End Sub
    Private Sub EditJobLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditJobLayout.Click
        procEditJobLayout()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteJobLayout()
    End Sub
    Private Sub DeleteJobLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteJobLayout.Click
        procDeleteJobLayout()
    End Sub


    ''' <summary>
    ''' Goes through FormClosing, which cancels the close while any dialog or popup is still owned
    ''' by this form.
    ''' </summary>
    Private Sub cbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A click in the code-name cell first closes any popup tagged "POPUP", then opens a new
    ''' popJobLayout at the click position, loaded by the current stamp. A click in any other cell
    ''' only closes existing popups.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles gviewMainView.RowCellClick

        If e.Column.FieldName = "LayoutCodeName" Then
            For Each OwnedForm In Me.OwnedForms
                ' Is compares references; it matches because the tag is assigned from the same
                ' string literal, which .NET interns.
                If OwnedForm.Tag Is "POPUP" Then
                    Try
                        ' Errors while closing a popup are ignored, so the remaining owned forms
                        ' are still checked.
                        CType(OwnedForm, popJobLayout).Close()
                    Catch ex As Exception
                    End Try

                End If
            Next

            Dim clsLayout As clsMAJobLayout
            clsLayout = New clsMAJobLayout(Vessel.DatabaseConnectionString)
            clsLayout.LoadByItemStamp(SelectedJobLayoutItemStamp)

            Dim NewInfo As popJobLayout
            NewInfo = New popJobLayout(clsLayout, Vessel, "View", "JOBLAY" & Vessel.ItemStamp, e.X, e.Y)
            NewInfo.Tag = "POPUP"
            NewInfo.Show(Me)
        Else
            For Each OwnedForm In Me.OwnedForms
                If OwnedForm.Tag Is "POPUP" Then
                    Try
                        CType(OwnedForm, popJobLayout).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next
        End If
    End Sub

End Class
