' Lists a vessel's ETS phase-in records in a DevExpress grid, and lets the user view, create or
' edit one in a shared dialog or delete the selected one. The constructor loads the record list
' from the vessel database while a wait form is shown. The Load handler then scales fonts, loads
' the vessel, binds the list and enables the buttons from the selection stored in the frame
' registry of frmZALVINIA.ZALVINIA, under the key VesselIMONo & "ETSPhaseInDataManager". The grid
' focus and click handlers keep SelectedETSPhaseInDataItemStamp and that frame's ItemKey equal,
' and re-run the button setup. After a dialog closes, the frame's MustRefresh flag decides whether
' procRefreshData reloads the list, patches an entry or removes one, and then refocuses the stored
' row.
Imports DevExpress.XtraSplashScreen

Public Class frmETSPhaseInDataManager

    Public flagLoadingData As Boolean = False

    ''' <summary>
    ''' Stamp of the record that the view, edit and delete procedures act on. An empty string means
    ''' no row is selected, and the button setup then leaves only New available.
    ''' </summary>
    Public SelectedETSPhaseInDataItemStamp As String = ""

    Private VesselConnectionString As String
    Private VesselIMONo As String

    ''' <summary>
    ''' Filled from the IMO number in the Load handler. The dialog procedures use its VesselIMONo
    ''' both for the dialog and to build the frame key.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection)
    ''' <summary>
    ''' Bound as the grid's data source. Row indexes taken from the view are used directly as
    ''' indexes into this list, which is why procRefreshData rebinds the grid whenever it replaces
    ''' the instance.
    ''' </summary>
    Private ETSPhaseInDataList As clsDRETSPhaseInDataList

    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    '
    '   Form open / close events
    '
    Public Sub New(ByVal nVesselIMONo As String, ByVal nConnectionString As String)

        ' To jest wywoływane przez projektanta formularzy.
        InitializeComponent()

        ' Dodaj wszelkie elementy inicjujące po wywołaniu funkcji InitializeComponent().
        modCom.GetFormSize(Me, False)

        ' Kept for the reloads in procRefreshData, the dialogs and the delete call. The list load
        ' below runs inside the constructor, between showing and closing the wait form, so the
        ' query finishes before the form is displayed.
        VesselConnectionString = nConnectionString
        VesselIMONo = nVesselIMONo

        ' Provisional title. The Load handler replaces it once the vessel name is known.
        Me.Text = "ETS phase-in data manager"

        ' Show splash screen
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' Get ETS Phase-In data
        ETSPhaseInDataList = New clsDRETSPhaseInDataList(VesselConnectionString)

        ' Close splash screen
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

    End Sub

    ''' <summary>
    ''' Each time this form loses activation, the main form is repainted.
    ''' </summary>
    Private Sub frmETSPhaseInDataManager_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate

        frmZALVINIA.Refresh()

    End Sub

    Private Sub frmETSPhaseInDataManager_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed

        ' Save form size
        modCom.SaveFormSize(Me, Nothing)

        ' Releases this vessel's frame entry after the size is stored. For IMO 9876543 the key is
        ' "9876543ETSPhaseInDataManager", so each vessel has its own frame.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", VesselIMONo & "ETSPhaseInDataManager", 1, "View")

    End Sub

    ''' <summary>
    ''' Refuses to close while this form still owns other windows, so Closed, and with it the frame
    ''' release, only runs once they are gone.
    ''' </summary>
    Private Sub frmETSPhaseInDataManager_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If

    End Sub

    Private Sub frmETSPhaseInDataManager_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        'Adjust sizes
        Dim graph As Graphics = Me.CreateGraphics()
        ' Fonts are scaled only when the screen is not at 96 DPI. At 120 DPI a 10 pt font becomes
        ' 10 * 100 / 120 ≈ 8.33 pt, while the popup menu uses 96 as numerator and becomes 8 pt.
        If graph.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / graph.DpiX)
            Me.popmnuETSPhaseInData.Font = New Font(Me.popmnuETSPhaseInData.Font.FontFamily, Me.popmnuETSPhaseInData.Font.Size * 96 / graph.DpiX)
            Me.gboxX.Font = New Font(Me.gboxX.Font.FontFamily, Me.gboxX.Font.Size * 100 / graph.DpiX)
            Me.cbtClose.Font = New Font(Me.cbtClose.Font.FontFamily, Me.cbtClose.Font.Size * 100 / graph.DpiX)
            Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / graph.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / graph.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / graph.DpiX)
            Me.cbtView.Font = New Font(Me.cbtView.Font.FontFamily, Me.cbtView.Font.Size * 100 / graph.DpiX)
            'Grid
            Me.gridETSPhaseInData.Font = New Font(Me.gridETSPhaseInData.Font.FontFamily, Me.gridETSPhaseInData.Font.Size * 100 / graph.DpiX)
            'Columns
            Me.colItemStamp.AppearanceHeader.Font = New Font(Me.colItemStamp.AppearanceHeader.Font.FontFamily, Me.colItemStamp.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colItemStamp.AppearanceCell.Font = New Font(Me.colItemStamp.AppearanceCell.Font.FontFamily, Me.colItemStamp.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colIsDeleted.AppearanceHeader.Font = New Font(Me.colIsDeleted.AppearanceHeader.Font.FontFamily, Me.colIsDeleted.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colIsDeleted.AppearanceCell.Font = New Font(Me.colIsDeleted.AppearanceCell.Font.FontFamily, Me.colIsDeleted.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colETSPhaseInYear.AppearanceHeader.Font = New Font(Me.colETSPhaseInYear.AppearanceHeader.Font.FontFamily, Me.colETSPhaseInYear.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colETSPhaseInYear.AppearanceCell.Font = New Font(Me.colETSPhaseInYear.AppearanceCell.Font.FontFamily, Me.colETSPhaseInYear.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.mycolETSPhaseInScope.AppearanceHeader.Font = New Font(Me.mycolETSPhaseInScope.AppearanceHeader.Font.FontFamily, Me.mycolETSPhaseInScope.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.mycolETSPhaseInScope.AppearanceCell.Font = New Font(Me.mycolETSPhaseInScope.AppearanceCell.Font.FontFamily, Me.mycolETSPhaseInScope.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colETSPhaseInScope.AppearanceHeader.Font = New Font(Me.colETSPhaseInScope.AppearanceHeader.Font.FontFamily, Me.colETSPhaseInScope.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colETSPhaseInScope.AppearanceCell.Font = New Font(Me.colETSPhaseInScope.AppearanceCell.Font.FontFamily, Me.colETSPhaseInScope.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colETSPhaseInComments.AppearanceHeader.Font = New Font(Me.colETSPhaseInComments.AppearanceHeader.Font.FontFamily, Me.colETSPhaseInComments.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colETSPhaseInComments.AppearanceCell.Font = New Font(Me.colETSPhaseInComments.AppearanceCell.Font.FontFamily, Me.colETSPhaseInComments.AppearanceCell.Font.Size * 100 / graph.DpiX)
        End If
        ' The Graphics object is only needed for DpiX, so it is released before the rest of the
        ' load runs.
        graph.Dispose()

        'Load form size
        modCom.GetFormSize(Me, False)

        'Vessel information
        Vessel.LoadByIMONumber(VesselIMONo)

        ' Needs LoadByIMONumber from the line above for the vessel name. The list is bound next,
        ' and the buttons are then set from the frame's stored ItemKey rather than from the grid
        ' focus.
        Me.Text = Vessel.VesselName & " - ETS Phase-In data manager"

        'Get list
        procGetData()

        'SetupButtons
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey)

    End Sub

    '
    '   Refresh data
    '
    Private Sub procGetData()

        'Set list as data source
        gridETSPhaseInData.DataSource = ETSPhaseInDataList

        'Refresh data view
        gridETSPhaseInData.MainView.RefreshData()

        'Set SelectedETSPhaseInDataItemStamp
        If gviewMainViewETSPhaseInData.FocusedRowHandle <> Integer.MinValue Then
            ' Any failure while reading the focused row is swallowed and leaves the previous stamp
            ' in place.
            Try
                ' The view's data-source row index maps the focused row, after any sorting, back
                ' to its position in the list.
                SelectedETSPhaseInDataItemStamp = ETSPhaseInDataList(gviewMainViewETSPhaseInData.GetFocusedDataSourceRowIndex).ItemStamp
            Catch ex As Exception

            End Try
        End If

        'Focus
        gridETSPhaseInData.Focus()

    End Sub

    '
    '   Setup buttons
    '
    Private Sub procSetUpButtons(ByVal SelectedItem As String)

        'Set buttons
        If SelectedItem = "" Then
            ' With no selection only New stays available. These values are provisional, and the
            ' access checks below may still turn items off.
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtNew.Enabled = True
            cbtView.Enabled = False
            popmnuETSPhaseInData.Items("NewETSPhaseInData").Enabled = True
            popmnuETSPhaseInData.Items("EditETSPhaseInData").Enabled = False
            popmnuETSPhaseInData.Items("DeleteETSPhaseInData").Enabled = False
            popmnuETSPhaseInData.Items("ViewETSPhaseInData").Enabled = False
        Else
            ' Any non-empty stamp enables all four actions, whether or not it still matches a row
            ' in the list.
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtNew.Enabled = True
            cbtView.Enabled = True
            popmnuETSPhaseInData.Items("NewETSPhaseInData").Enabled = True
            popmnuETSPhaseInData.Items("EditETSPhaseInData").Enabled = True
            popmnuETSPhaseInData.Items("DeleteETSPhaseInData").Enabled = True
            popmnuETSPhaseInData.Items("ViewETSPhaseInData").Enabled = True
        End If

        'ETSPhaseInData access
        If cbtNew.Enabled = True Then cbtNew.Enabled = modCom.GetAccessGranted("frmETSPhaseInDataManager", "NewETSPhaseInData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        ' Each access check runs only for a control the selection left enabled, so a granted right
        ' never re-enables an action that needs a selection. View has no access check and follows
        ' the selection alone.
        If cbtEdit.Enabled = True Then cbtEdit.Enabled = modCom.GetAccessGranted("frmETSPhaseInDataManager", "EditETSPhaseInData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtDelete.Enabled = True Then cbtDelete.Enabled = modCom.GetAccessGranted("frmETSPhaseInDataManager", "DeleteETSPhaseInData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        ' The popup menu items are checked separately with the same action keys as the buttons, so
        ' menu and buttons agree for the same user level.
        If popmnuETSPhaseInData.Items("NewETSPhaseInData").Enabled = True Then popmnuETSPhaseInData.Items("NewETSPhaseInData").Enabled = modCom.GetAccessGranted("frmETSPhaseInDataManager", "NewETSPhaseInData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuETSPhaseInData.Items("EditETSPhaseInData").Enabled = True Then popmnuETSPhaseInData.Items("EditETSPhaseInData").Enabled = modCom.GetAccessGranted("frmETSPhaseInDataManager", "EditETSPhaseInData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuETSPhaseInData.Items("DeleteETSPhaseInData").Enabled = True Then popmnuETSPhaseInData.Items("DeleteETSPhaseInData").Enabled = modCom.GetAccessGranted("frmETSPhaseInDataManager", "DeleteETSPhaseInData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub

    '
    '   Setup custom columns
    '
    Private Sub gviewMainViewETSPhaseInData_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewETSPhaseInData.CustomUnboundColumnData

        Dim SelectedETSPhaseInData As clsDRETSPhaseInData

        ' Fills only the unbound percentage column, and only on reads; values the grid tries to
        ' write back are ignored.
        If e.Column.FieldName = "mycolETSPhaseInScope" And e.IsGetData = True Then

            ' ListSourceRowIndex is the position in the list, not the visible row, so sorting or
            ' filtering the grid does not pair a cell with the wrong record.
            SelectedETSPhaseInData = ETSPhaseInDataList.Item(e.ListSourceRowIndex)
            ' Scope is held as a fraction, so 0.25 is shown as "25 %".
            e.Value = SelectedETSPhaseInData.ETSPhaseInScope * 100 & " %"

        End If

    End Sub

    '
    '   Refresh selection
    '
    Private Sub gviewMainViewETSPhaseInData_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewETSPhaseInData.FocusedRowChanged

        ' Integer.MinValue is treated as no focused row, which clears the selection.
        If gviewMainViewETSPhaseInData.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedETSPhaseInDataItemStamp = ETSPhaseInDataList(gviewMainViewETSPhaseInData.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedETSPhaseInDataItemStamp = ""
        End If

        'Set SelectedETSPhaseInDataItemStamp for the current frame
        frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey = SelectedETSPhaseInDataItemStamp

        'SetUpButtons
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey)

    End Sub

    '
    '   Row click
    '
    Private Sub gviewMainViewETSPhaseInData_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles gviewMainViewETSPhaseInData.RowClick

        ' Repeats the focus handler's work, so a click on the row that already has focus, which
        ' raises no focus change, still refreshes the stored key and the buttons.
        If gviewMainViewETSPhaseInData.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedETSPhaseInDataItemStamp = ETSPhaseInDataList(gviewMainViewETSPhaseInData.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedETSPhaseInDataItemStamp = ""
        End If

        'Set SelectedETSPhaseInDataItemStamp for the current frame
        frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey = SelectedETSPhaseInDataItemStamp

        'SetUpButtons
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey)

    End Sub

    '
    '   Double click
    '
    Private Sub gviewMainViewETSPhaseInData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gviewMainViewETSPhaseInData.DoubleClick

        'Open
        If cbtEdit.Enabled Then
            ' Double-click prefers Edit and falls back to View; with neither enabled it does
            ' nothing.
            procEditETSPhaseInData()
        ElseIf cbtView.Enabled Then
            procViewETSPhaseInData()
        End If

    End Sub

    '
    '   Help button
    '
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick

        ' Only the custom button at visible index 0 is handled; any other index does nothing.
        Dim Item As Integer = e.Button.Properties.VisibleIndex
        Dim Form As frmHelp

        Select Case Item

            Case 0

                ' HelpFilesViewer chooses between the built-in help form and the system browser;
                ' any other value does nothing.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"

                        ' ManageFrame returning False means no further help window may be opened,
                        ' and the info box is shown instead.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Form = New frmHelp
                            Form.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            Form.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' On-line help falls back to the local server when the
                                    ' internet test fails, but picks the same file name.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        Form.HelpFilesLocation = "Local server"
                                    Else
                                        Form.HelpFilesLocation = "On-line"
                                    End If
                                    ' A language other than English or Polish leaves HelpFile
                                    ' unset before the form is shown.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            Form.HelpFile = "3930_ETSData.html"
                                        Case "Polish"
                                            Form.HelpFile = "3930_ETSDataPOL.html"
                                    End Select
                                Case "Local server"
                                    Form.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            Form.HelpFile = "3930_ETSData.html"
                                        Case "Polish"
                                            Form.HelpFile = "3930_ETSDataPOL.html"
                                    End Select
                            End Select
                            Form.Show()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Case "Web browser"

                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The browser path runs no connection test; Process.Start
                                        ' passes the address or local file path to the shell's
                                        ' default handler.
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3930_ETSData.html")
                                    Case "Polish"
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3930_ETSDataPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3930_ETSData.html")
                                    Case "Polish"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3930_ETSDataPOL.html")
                                End Select
                        End Select

                End Select

        End Select

    End Sub

    '
    '   Buttons
    '
    Private Sub cbtClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtClose.Click

        ' Close goes through the Closing handler, so it is refused while owned forms remain.
        Me.Close()

    End Sub

    '
    '   Refresh ETS Phase-In data after change
    '
    Public Sub procRefreshData(ByVal SelectedETSPhaseInData As String, ByVal RefreshMode As String)

        'Update ETS Phase-In data
        Select Case RefreshMode
            ' New reloads the whole list from the database into a new instance, which is why the
            ' grid is rebound below. "View" and any other mode match no case, so the list is only
            ' rebound and refocused.
            Case "New"
                ETSPhaseInDataList = New clsDRETSPhaseInDataList(VesselConnectionString)
            Case "Edit"
                ' Edit reloads only the matching record in place. No match leaves the list as it
                ' is, and with duplicate stamps only the first one is reloaded.
                For Counter As Integer = 0 To ETSPhaseInDataList.Count - 1

                    If ETSPhaseInDataList(Counter).ItemStamp = SelectedETSPhaseInData Then
                        ETSPhaseInDataList(Counter).Load(ETSPhaseInDataList(Counter).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                ' Delete removes the first matching entry from the in-memory list only; the caller
                ' has already deleted it in the database.
                For Counter As Integer = 0 To ETSPhaseInDataList.Count - 1
                    If ETSPhaseInDataList(Counter).ItemStamp = SelectedETSPhaseInData Then
                        ETSPhaseInDataList.RemoveAt(Counter)
                        SelectedETSPhaseInData = ""
                        Exit For
                    End If
                Next
        End Select

        'Set list as data source
        gridETSPhaseInData.DataSource = ETSPhaseInDataList

        'Refresh data view
        gridETSPhaseInData.MainView.RefreshData()

        'Set ItemStamp
        If RefreshMode <> "Delete" Then
            ' In Delete mode the stamp is not taken from the argument, so the old value stays
            ' until procDeleteETSPhaseInData reads the newly focused row.
            SelectedETSPhaseInDataItemStamp = SelectedETSPhaseInData
        End If

        'Set SelectedETSPhaseInDataItemStamp for current frame
        frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey = SelectedETSPhaseInDataItemStamp

        'SelecectETSPhaseInData
        RemoteSelectETSPhaseInData(SelectedETSPhaseInDataItemStamp)

        'SetUpButtons
        procSetUpButtons(SelectedETSPhaseInDataItemStamp)

    End Sub

    '
    '   Remote locating ETSPhaseInData
    '
    Public Sub RemoteSelectETSPhaseInData(ByVal SelectedETSPhaseInData As String)

        ' If the lookup throws, the handle stays 0 and row handle 0 receives focus.
        Dim intRowHandle As Integer = 0
        ' The search matches the ItemStamp column's display text, starting from row handle 0.
        Dim colUnit As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewETSPhaseInData.Columns("ItemStamp")

        Try
            SelectedETSPhaseInDataItemStamp = SelectedETSPhaseInData
            intRowHandle = gviewMainViewETSPhaseInData.LocateByDisplayText(0, colUnit, SelectedETSPhaseInDataItemStamp)
        Catch ex As Exception
        End Try

        ' A stamp that matches no row leaves focus where it was. Moving focus raises
        ' FocusedRowChanged, which stores the stamp in the frame and resets the buttons.
        If intRowHandle <> Integer.MinValue Then
            gviewMainViewETSPhaseInData.FocusedRowHandle = intRowHandle
        End If

    End Sub

    '
    '   Buttons events
    '
    Private Sub cbtView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtView.Click

        procViewETSPhaseInData()

    End Sub

    ''' <summary>
    ''' Buttons and popup menu items call the same four procedures, so the only difference between
    ''' them is how procSetUpButtons enables them.
    ''' </summary>
    Private Sub cbtNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtNew.Click

        procNewETSPhaseInData()

    End Sub

    Private Sub cbtEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtEdit.Click

        procEditETSPhaseInData()

    End Sub

    Private Sub cbtDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtDelete.Click

        procDeleteETSPhaseInData()

    End Sub

    '
    '   Menu events
    '
    Private Sub ViewETSPhaseInData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewETSPhaseInData.Click

        ' Each menu item routes to the same procedure as its matching button.
        procViewETSPhaseInData()

    End Sub

    Private Sub NewETSPhaseInData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewETSPhaseInData.Click

        procNewETSPhaseInData()

    End Sub

    Private Sub EditETSPhaseInData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditETSPhaseInData.Click

        procEditETSPhaseInData()

    End Sub

    Private Sub DeleteETSPhaseInData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteETSPhaseInData.Click

        procDeleteETSPhaseInData()

    End Sub

    '
    '   Open procedures
    '
    Private Sub procViewETSPhaseInData()

        ' View, New and Edit share one dialog class, and flagOpenMode selects the mode.
        Dim Dialog As New dlgETSPhaseInNewEdit(Vessel.VesselIMONo, VesselConnectionString)
        Dialog.flagOpenMode = "View"

        'Edited ETSPhaseInData
        Dialog.ETSPhaseInDataEdited.Load(SelectedETSPhaseInDataItemStamp)

        'Dialog
        Dialog.ShowDialog()
        ' The dialog is disposed as soon as the modal call returns. The refresh decision below
        ' reads only this vessel's frame entry, not the dialog.
        Dialog.Dispose()

        'Refresh if needed
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").MustRefresh Then
            ' MustRefresh and ItemKey are read from the frame entry after the dialog. Because
            ' "View" matches no branch in procRefreshData, the list is only rebound and the stored
            ' row refocused.
            Me.procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey, "View")
        End If

    End Sub

    Private Sub procNewETSPhaseInData()

        Dim Dialog As New dlgETSPhaseInNewEdit(Vessel.VesselIMONo, VesselConnectionString)
        ' No record is loaded into the dialog for New.
        Dialog.flagOpenMode = "New"

        'Dialog
        Dialog.ShowDialog()
        Dialog.Dispose()

        'Refresh if needed
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").MustRefresh Then
            ' After the full reload, procRefreshData refocuses whatever stamp the frame's ItemKey
            ' holds.
            Me.procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey, "New")
        End If

    End Sub

    Private Sub procEditETSPhaseInData()

        Dim Dialog As New dlgETSPhaseInNewEdit(Vessel.VesselIMONo, VesselConnectionString)
        ' Edit loads the selected record by its stamp before the dialog is shown, as View does.
        Dialog.flagOpenMode = "Edit"

        'Edited ETSPhaseInData
        Dialog.ETSPhaseInDataEdited.Load(SelectedETSPhaseInDataItemStamp)

        'Dialog
        Dialog.ShowDialog()
        Dialog.Dispose()

        'Refresh if needed
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").MustRefresh Then
            ' Edit mode reloads only the matching list entry rather than the whole list.
            Me.procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey, "Edit")
        End If

    End Sub

    Private Sub procDeleteETSPhaseInData()

        ' Declining the prompt shows the same not-deleted message as a failed delete.
        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected ETS Phase-In data?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            'Delete data
            Dim DeleteETSPhaseInData As New clsDRETSPhaseInData(SelectedETSPhaseInDataItemStamp, VesselConnectionString)

            ' A return value of 1 is taken as success; any other value leaves the list unchanged
            ' and reports that nothing was deleted.
            If DeleteETSPhaseInData.UpdateDelete(False, "") = 1 Then

                'Refresh data
                Me.procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey, "Delete")

                'Set new ItemStamp
                If gviewMainViewETSPhaseInData.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                    ' The new selection comes from whichever row has focus once the list has been
                    ' trimmed, or is empty when no row does.
                    SelectedETSPhaseInDataItemStamp = ETSPhaseInDataList(gviewMainViewETSPhaseInData.GetFocusedDataSourceRowIndex).ItemStamp
                Else
                    SelectedETSPhaseInDataItemStamp = ""
                End If

                'Set SelectedETSPhaseInDataItemStamp for the current frame
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey = SelectedETSPhaseInDataItemStamp

                'SetUpButtons
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey)

            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("ETS Phase-In data not deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("ETS Phase-In data not deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If


    End Sub

 End Class
