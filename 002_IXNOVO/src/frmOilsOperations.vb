' Shows a vessel's oil operations from the DROilOperation table in a grid, filters them, opens
' survey or delivery records for editing or deletion, starts a totals report and opens help. Load
' reads the vessel, then procRefreshData fills the combo boxes and calls procRefreshGrid, which
' also fixes the date range. Each search button calls procFilterBy with its own mix of criteria
' and stores its name in flagLastFilter, so procReFilter can replay it after an edit or delete.
' The selected row's ItemStamp lives in the main window's frame for this vessel, and
' flagLoadingData keeps SelectionChanged from rewriting it while code rebuilds the grid.
Imports DevExpress.XtraEditors

''' <summary>
''' Every lookup of the selected operation goes through frmZALVINIA.ZALVINIA.Frames, keyed by
''' Vessel.VesselIMONo followed by "OilsOperations", with the item "dbgOperations". That stored
''' ItemKey, not the grid's own selection, is what the edit, delete and refresh code reads. So a
''' change to the key format has to be made in every one of those places at once.
''' </summary>
Public Class frmOilsOperations

#Region "=== Declarations ================================================================"

#Region "=== Oils operation general declarations ==========================================="

    ''' <summary>
    ''' Must be set by the caller before the form is shown, because Load passes it to
    ''' Vessel.LoadByItemStamp before anything else reads the vessel.
    ''' </summary>
    Public flgVesselItemStamp As String     'vessel item stamp for which form is called
    ''' <summary>
    ''' While True, dbgOperations_SelectionChanged does nothing, so rows that code adds, clears or
    ''' selects do not overwrite the stored ItemKey or the button states. procRefreshData sets it
    ''' back to False on return, even when its caller had set it to True.
    ''' </summary>
    Dim flagLoadingData As Boolean = False  'flag saying that the form is loading its data
    ''' <summary>
    ''' Holds one of "Refresh", "None", "All", "OilName", "OperationKind", "OperationDate",
    ''' "OwnerVoyageNumber", "ChartererVoyageNumber" or "DRNumber". procReFilter uses it to rerun
    ''' the last search, and cbtSelectedTotals_Click passes it to the report dialog. Load leaves it
    ''' at "Refresh".
    ''' </summary>
    Dim flagLastFilter As String            'name of last used filter for search by criteria

    ' Vessel information
    Dim Vessel As New clsVessel(New clsVesselPathCollection)    'Vessel object which is currently viewed

    ' Initial and final date on current selection
    Dim datInitialDateTime As Date = Date.Now
    ''' <summary>
    ''' With the line above, holds the earliest and latest OperationDate seen by the last
    ''' procRefreshGrid. Every search except the date and all-criteria ones uses this pair as its
    ''' date range, so those searches cover the whole loaded span. With no dated rows, both keep
    ''' their previous values, which is the form's creation time on a first load.
    ''' </summary>
    Dim datFinalDateTime As Date = Date.Now

    ' For total report placement
    Dim datInitialDateTimeForReport As Date = Date.Now
    ''' <summary>
    ''' Date range given to the totals report. procRefreshGrid and any procFilterBy call that
    ''' returns rows overwrite it; the start is always one minute before the oldest operation it
    ''' covers.
    ''' </summary>
    Dim datFinalDateTimeForReport As Date = Date.Now

    ' Initial and final date current selection expiry
    Dim datInitialExpiryDateTime As Date = Date.Now
    Dim datFinalExpiryDateTime As Date = Date.Now

#End Region

#Region "=== tempWaitFormManager for WaitForm ==================================================="

    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

#End Region

#End Region

#Region "=== Methods implementing DevExpress components/functions =============================="

#Region "=== frmOilsOperations_Deactivate =================================================="

    ''' <summary>
    ''' Repaints the main window whenever this form loses focus.
    ''' </summary>
    Private Sub frmOilsOperations_Deactivate(sender As Object, _
                                             e As EventArgs) Handles Me.Deactivate

        frmZALVINIA.Refresh()

    End Sub

#End Region

#Region "=== frmOilsOperations_FormClosing ================================================"

    ''' <summary>
    ''' Setting flagLoadingData makes SelectionChanged skip its body, so it does not touch the
    ''' frame's stored keys while the window closes.
    ''' </summary>
    Private Sub frmOilsOperations_FormClosing(sender As Object, _
                                              e As FormClosingEventArgs) Handles Me.FormClosing
        ' The grid clears its selection when the window is disposed, after its frame is closed below.
        flagLoadingData = True

        ' Stores the window size that GetFormSize restores in Load.
        SaveFormSize(Me, Nothing)
        ' The frame name here must match the one built everywhere else from Vessel.VesselIMONo and
        ' "OilsOperations".
        frmZALVINIA.ZALVINIA.ManageFrame("Close", Vessel.VesselIMONo & "OilsOperations", 1, "View")

    End Sub

#End Region

#Region "=== frmOilsOperations_Load ========================================================"

    ''' <summary>
    ''' Order matters. Fonts are scaled and the size restored first, then the vessel is loaded
    ''' because every later step reads Vessel. The data is then refreshed behind a wait form, and
    ''' the buttons are set last from the stored frame key.
    ''' </summary>
    Private Sub frmOilsOperations_Load(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) Handles Me.Load

        ' fullscreen adjust
        Dim TemporaryGraphics As Graphics = CreateGraphics()
        ' On a screen whose DPI is not 96, each listed font is scaled by 100/DpiX. At 120 DPI a 9
        ' pt font becomes 9*100/120 = 7.5 pt. The popup menu is scaled by 96/DpiX instead, so a 9
        ' pt menu font becomes 7.2 pt. Each control is listed by name, so a newly added control
        ' keeps its designer font unless a line is added here.
        If TemporaryGraphics.DpiX <> 96 Then
            Font = New Font(Font.FontFamily,
                        Font.Size * 100 / TemporaryGraphics.DpiX)
            popmnuSurveys.Font = New Font(popmnuSurveys.Font.FontFamily,
                        popmnuSurveys.Font.Size * 96 / TemporaryGraphics.DpiX)

            gboxCommands.AppearanceCaption.Font = New Font(gboxCommands.AppearanceCaption.Font.FontFamily,
                        gboxCommands.AppearanceCaption.Font.Size * 100 / TemporaryGraphics.DpiX)
            gboxSearch.AppearanceCaption.Font = New Font(gboxSearch.AppearanceCaption.Font.FontFamily,
                        gboxSearch.AppearanceCaption.Font.Size * 100 / TemporaryGraphics.DpiX)
            gboxX.AppearanceCaption.Font = New Font(gboxX.AppearanceCaption.Font.FontFamily,
                        gboxX.AppearanceCaption.Font.Size * 100 / TemporaryGraphics.DpiX)

            cbtSelectedTotals.Font = New Font(cbtSelectedTotals.Font.FontFamily,
                            cbtSelectedTotals.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtEditDelivery.Font = New Font(cbtEditDelivery.Font.FontFamily,
                            cbtEditDelivery.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtEditSC.Font = New Font(cbtEditSC.Font.FontFamily,
                            cbtEditSC.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtDeleteDelivery.Font = New Font(cbtDeleteDelivery.Font.FontFamily,
                            cbtDeleteDelivery.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtDeleteSC.Font = New Font(cbtDeleteSC.Font.FontFamily,
                            cbtDeleteSC.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtSearchByOil.Font = New Font(cbtSearchByOil.Font.FontFamily,
                            cbtSearchByOil.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtSearchByOperation.Font = New Font(cbtSearchByOperation.Font.FontFamily,
                           cbtSearchByOperation.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtSearchByDate.Font = New Font(cbtSearchByDate.Font.FontFamily,
                            cbtSearchByDate.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtSerachByOwnerVoyNo.Font = New Font(cbtSerachByOwnerVoyNo.Font.FontFamily,
                            cbtSerachByOwnerVoyNo.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtSearchByChartererVoyNo.Font = New Font(cbtSearchByChartererVoyNo.Font.FontFamily,
                            cbtSearchByChartererVoyNo.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtSearchByDRNumber.Font = New Font(cbtSearchByDRNumber.Font.FontFamily,
                            cbtSearchByDRNumber.Font.Size * 100 / TemporaryGraphics.DpiX)

            cbtClearAllOperations.Font = New Font(cbtClearAllOperations.Font.FontFamily,
                            cbtClearAllOperations.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtShowAllOperations.Font = New Font(cbtShowAllOperations.Font.FontFamily,
                            cbtShowAllOperations.Font.Size * 100 / TemporaryGraphics.DpiX)
            cbtSearchByAll.Font = New Font(cbtSearchByAll.Font.FontFamily,
                        cbtSearchByAll.Font.Size * 100 / TemporaryGraphics.DpiX)

            cmbOils.Font = New Font(cmbOils.Font.FontFamily,
                        cmbOils.Font.Size * 100 / TemporaryGraphics.DpiX)
            cmbOwnerVoyageNo.Font = New Font(cmbOwnerVoyageNo.Font.FontFamily,
                        cmbOwnerVoyageNo.Font.Size * 100 / TemporaryGraphics.DpiX)
            cmbChartererVoyageNo.Font = New Font(cmbChartererVoyageNo.Font.FontFamily,
                        cmbChartererVoyageNo.Font.Size * 100 / TemporaryGraphics.DpiX)
        End If
        ' The Graphics object from CreateGraphics holds a device context and is released as soon
        ' as its DpiX has been read.
        TemporaryGraphics.Dispose()

        ' Restores the size that SaveFormSize stored when the form last closed.
        GetFormSize(Me, False)

        ' Load currently selected vessel
        Vessel.LoadByItemStamp(flgVesselItemStamp)

        ' Set caption
        Me.Text = Vessel.VesselName & " - oil's operations"

        ' The wait form stays up only while procRefreshData reads the database. It is closed
        ' before the buttons are set, so an error message shown inside the refresh appears while
        ' the wait form is still open.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' Refresh data and setup controls
        procRefreshData(False)

        ' After the wait form closes, procSetUpButtons is called with an empty operation kind.
        ' Whether or not a key is stored, that leaves every edit and delete control disabled until
        ' the user selects a row.
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        ' Setup proper buttons availability
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")

    End Sub

#End Region

#End Region

#Region "=== Oils operations methods ============================================================"

#Region "=== procRefreshData ========================================================================"

    ''' <summary>
    ''' Rebuilds everything from the database. It reloads the oil and voyage lists, checks all three
    ''' kind boxes, reloads the grid, and clears the DR number box. With Display False,
    ''' procRefreshGrid only gathers the date range and leaves the grid empty; with True it also
    ''' fills the rows.
    ''' </summary>
    Sub procRefreshData(Display As Boolean)

        ' Set first because the combo, checkbox and grid changes below can raise control events.
        flagLoadingData = True

        ' Refresh Oils comboboxes
        procRefreshCmbOils()

        ' Refresh voyages comboboxes
        procRefreshCmbVoyages()

        ' Initialize oil consumption checkboxes
        chkConsumptions.Checked = True
        ' With all three boxes checked, a following search by operation kind includes
        ' consumptions, deliveries and surveys alike.
        chkDeliveries.Checked = True
        chkSurveys.Checked = True

        ' Refresh grid view
        procRefreshGrid(Display)

        ' Clear DRNumber textbox
        txtDRNumber.Text = ""

        ' Cleared unconditionally, so callers that set the flag before calling here cannot rely on
        ' it still being True afterwards.
        flagLoadingData = False

        ' Stored as "Refresh" even when Display is False, so a later procReFilter calls
        ' procRefreshData(True) and shows every row. cbtClearAllOperations_Click overwrites this
        ' with "None" right after the call.
        flagLastFilter = "Refresh"

    End Sub

#End Region

#Region "=== procSetUpButtons ====================================================================="

    ''' <summary>
    ''' Works in two stages. The operation kind picks which of the four buttons and the four
    ''' matching popup menu items may be enabled: "D" gives the delivery pair, "S" the survey pair,
    ''' and any other kind, including "C" or empty, disables all of them. Each control still enabled
    ''' is then checked with GetAccessGranted under its own name and the user's access level. An
    ''' empty SelectedItem disables everything, whatever the kind.
    ''' </summary>
    Private Sub procSetUpButtons(SelectedItem As String, OperationKind As String)

        ' Setup proper buttons and menu availability
        If SelectedItem = "" Then
            ' None selected -> disable everything
            cbtEditSC.Enabled = False
            cbtDeleteSC.Enabled = False
            cbtEditDelivery.Enabled = False
            cbtDeleteDelivery.Enabled = False

            popmnuSurveys.Items.Item("EditSurvey").Enabled = False
            popmnuSurveys.Items.Item("DeleteSurvey").Enabled = False
            popmnuSurveys.Items.Item("EditDelivery").Enabled = False
            popmnuSurveys.Items.Item("DeleteDelivery").Enabled = False
        Else
            ' OperationKind is the text of the selected row's Operation cell, which
            ' procRefreshGrid and procFilterBy copy from the OperationKind column.
            Select Case OperationKind
                Case "D"
                    ' Delivery
                    cbtEditSC.Enabled = False
                    cbtDeleteSC.Enabled = False
                    cbtEditDelivery.Enabled = True
                    cbtDeleteDelivery.Enabled = True

                    popmnuSurveys.Items.Item("EditSurvey").Enabled = False
                    popmnuSurveys.Items.Item("DeleteSurvey").Enabled = False
                    popmnuSurveys.Items.Item("EditDelivery").Enabled = True
                    popmnuSurveys.Items.Item("DeleteDelivery").Enabled = True
                Case "S"
                    ' Survey
                    cbtEditSC.Enabled = True
                    cbtDeleteSC.Enabled = True
                    cbtEditDelivery.Enabled = False
                    cbtDeleteDelivery.Enabled = False

                    popmnuSurveys.Items.Item("EditSurvey").Enabled = True
                    popmnuSurveys.Items.Item("DeleteSurvey").Enabled = True
                    popmnuSurveys.Items.Item("EditDelivery").Enabled = False
                    popmnuSurveys.Items.Item("DeleteDelivery").Enabled = False
                ' Consumption rows, kind "C", land here, so they can be viewed but not edited or
                ' deleted from this form.
                Case Else
                    cbtEditSC.Enabled = False
                    cbtDeleteSC.Enabled = False
                    cbtEditDelivery.Enabled = False
                    cbtDeleteDelivery.Enabled = False

                    popmnuSurveys.Items.Item("EditSurvey").Enabled = False
                    popmnuSurveys.Items.Item("DeleteSurvey").Enabled = False
                    popmnuSurveys.Items.Item("EditDelivery").Enabled = False
                    popmnuSurveys.Items.Item("DeleteDelivery").Enabled = False
            End Select
        End If

        ' Access is only asked for controls the kind left enabled. A disabled control is never
        ' turned back on, and no access lookup is made for it.
        If cbtEditSC.Enabled Then _
                cbtEditSC.Enabled = GetAccessGranted("OilsOperations", _
                                                     "cbtEditSC", _
                                                     frmZALVINIA.ZALVINIA.User.AccessLevel, _
                                                     frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If cbtDeleteSC.Enabled Then _
                cbtDeleteSC.Enabled = GetAccessGranted("OilsOperations", _
                                               "cbtDeleteSC", _
                                               frmZALVINIA.ZALVINIA.User.AccessLevel, _
                                               frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If cbtEditDelivery.Enabled Then _
                cbtEditDelivery.Enabled = GetAccessGranted("OilsOperations", _
                                                   "cbtEditDelivery", _
                                                   frmZALVINIA.ZALVINIA.User.AccessLevel, _
                                                   frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If cbtDeleteDelivery.Enabled Then _
                cbtDeleteDelivery.Enabled = GetAccessGranted("OilsOperations", _
                                                   "cbtDeleteDelivery", _
                                                   frmZALVINIA.ZALVINIA.User.AccessLevel, _
                                                   frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' The popup items are found by the same names that are passed to GetAccessGranted.
        ' Renaming a menu item in the designer therefore needs both strings changed.
        If popmnuSurveys.Items.Item("EditSurvey").Enabled Then _
                popmnuSurveys.Items.Item("EditSurvey").Enabled = GetAccessGranted("OilsOperations", _
                                                   "EditSurvey", _
                                                   frmZALVINIA.ZALVINIA.User.AccessLevel, _
                                                   frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If popmnuSurveys.Items.Item("DeleteSurvey").Enabled Then _
                popmnuSurveys.Items.Item("DeleteSurvey").Enabled = GetAccessGranted("OilsOperations", _
                                                   "DeleteSurvey", _
                                                   frmZALVINIA.ZALVINIA.User.AccessLevel, _
                                                   frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If popmnuSurveys.Items.Item("EditDelivery").Enabled Then _
                popmnuSurveys.Items.Item("EditDelivery").Enabled = GetAccessGranted("OilsOperations", _
                                                   "EditDelivery", _
                                                   frmZALVINIA.ZALVINIA.User.AccessLevel, _
                                                   frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If popmnuSurveys.Items.Item("DeleteDelivery").Enabled Then _
                popmnuSurveys.Items.Item("DeleteDelivery").Enabled = GetAccessGranted("OilsOperations", _
                                                   "DeleteDelivery", _
                                                   frmZALVINIA.ZALVINIA.User.AccessLevel, _
                                                   frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub

#End Region

#Region "=== procRefreshGrid ===================================================================="

    ''' <summary>
    ''' Loads all operations whose IsDeleted is 'False', oldest first, and tracks the earliest and
    ''' latest OperationDate. From those it sets the date pickers' bounds and values and the report
    ''' range. It then re-selects the row whose ItemStamp matches the stored frame key and sets up
    ''' the buttons. When the connection string is empty, only the selection and button steps run.
    ''' </summary>
    Private Sub procRefreshGrid(Display As Boolean)

        ' Refresh grid with operations from SQL server
        Dim rowToMark As DataGridViewRow
        Dim flagRowColor As Boolean
        ' Stays 0 until the first dated row is read, so that row sets both ends of the range
        ' before later rows are compared with it.
        Dim rowCounter As Integer = 0


        ' Check for proper database connection
        If Vessel.DatabaseConnectionString <> "" Then

            ' Connection to database
            Dim ConnectionSQL As String = Vessel.DatabaseConnectionString
            Dim SQLConnection As New SqlClient.SqlConnection(ConnectionSQL)
            Dim SQLcmd As String
            Dim SQLComm As SqlClient.SqlCommand

            ' Set up date values
            dtpFromDate.MinDate = DateTime.Now.AddYears(-100)
            ' With the line above and the two below, widens both pickers to a 200-year window
            ' before the reload. Later, MinDate and MaxDate can then be narrowed in any order
            ' without one bound landing on the wrong side of the old other bound, which a
            ' DateTimePicker rejects.
            dtpFromDate.MaxDate = DateTime.Now.AddYears(100)
            dtpToDate.MinDate = DateTime.Now.AddYears(-100)
            dtpToDate.MaxDate = DateTime.Now.AddYears(100)


            ' Rows with IsDeleted other than 'False' are skipped here and in procFilterBy. Because
            ' of the ascending order, the first grid row is the oldest operation.
            SQLcmd = "SELECT * FROM DROilOperation " & _
                    "WHERE IsDeleted='False' " & _
                    "ORDER BY OperationDate"

            SQLComm = New SqlClient.SqlCommand(SQLcmd, SQLConnection)

            Try
                SQLConnection.Open()

                ' Read oil operations
                Dim drdResult As SqlClient.SqlDataReader = SQLComm.ExecuteReader()

                ' Refresh grid and add DRItems operations if requested
                dbgOperations.Rows.Clear()
                ' Both branches read the whole result set. Only the True branch adds rows, and the
                ' grid was emptied just above either way.
                Select Case Display
                    Case True
                        Dim rowGridNumber As Integer
                        While drdResult.Read()
                            ' Rows.Add returns the index of the new row, which the cell
                            ' assignments below use. Empty DBNull values are stored as "" so the
                            ' later ToString calls on cells never meet Nothing.
                            rowGridNumber = dbgOperations.Rows.Add(New DataGridViewRow)

                            ' Insert data to grid
                            If drdResult("ItemStamp") Is DBNull.Value Then
                                dbgOperations.Rows.Item(rowGridNumber).Cells("ItemStamp").Value = ""
                            Else
                                dbgOperations.Rows.Item(rowGridNumber).Cells("ItemStamp").Value = drdResult("ItemStamp").ToString
                            End If

                            If drdResult("DRNumber") Is DBNull.Value Then
                                dbgOperations.Rows.Item(rowGridNumber).Cells("DRNumber").Value = ""
                            Else
                                dbgOperations.Rows.Item(rowGridNumber).Cells("DRNumber").Value = drdResult("DRNumber").ToString
                            End If

                            If drdResult("OperationKind") Is DBNull.Value Then
                                dbgOperations.Rows.Item(rowGridNumber).Cells("Operation").Value = ""
                            Else
                                dbgOperations.Rows.Item(rowGridNumber).Cells("Operation").Value = drdResult("OperationKind").ToString()
                            End If

                            If drdResult("OperationDate") Is DBNull.Value Then
                                dbgOperations.Rows.Item(rowGridNumber).Cells("OperationDate").Value = ""
                            Else
                                dbgOperations.Rows.Item(rowGridNumber).Cells("OperationDate").Value = drdResult("OperationDate").ToString()
                                ' Keeps a running minimum and maximum. For dates 5 Mar, 1 Mar and
                                ' 9 Mar in that order, the first sets both ends to 5 Mar, the
                                ' second lowers the initial date to 1 Mar, and the third raises
                                ' the final date to 9 Mar. Rows with no date are shown blank and
                                ' do not affect the range.
                                If rowCounter = 0 Then
                                    datFinalDateTime = CDate(drdResult("OperationDate"))
                                    datInitialDateTime = CDate(drdResult("OperationDate"))
                                    rowCounter += 1
                                Else
                                    If CDate(drdResult("OperationDate")) < datInitialDateTime Then
                                        datInitialDateTime = CDate(drdResult("OperationDate"))
                                    End If
                                    If CDate(drdResult("OperationDate")) > datFinalDateTime Then
                                        datFinalDateTime = CDate(drdResult("OperationDate"))
                                    End If
                                End If
                            End If

                            If drdResult("OilName") Is DBNull.Value Then
                                dbgOperations.Rows.Item(rowGridNumber).Cells("OilName").Value = ""
                            Else
                                dbgOperations.Rows.Item(rowGridNumber).Cells("OilName").Value = drdResult("OilName").ToString()
                            End If

                            If drdResult("Quantity") Is DBNull.Value Then
                                dbgOperations.Rows.Item(rowGridNumber).Cells("Quantity").Value = ""
                            Else
                                dbgOperations.Rows.Item(rowGridNumber).Cells("Quantity").Value = drdResult("Quantity").ToString()
                            End If

                            If drdResult("Comments") Is DBNull.Value Then
                                dbgOperations.Rows.Item(rowGridNumber).Cells("Comments").Value = ""
                            Else
                                dbgOperations.Rows.Item(rowGridNumber).Cells("Comments").Value = drdResult("Comments").ToString()
                            End If

                            If drdResult("UserSignature") Is DBNull.Value Then
                                dbgOperations.Rows.Item(rowGridNumber).Cells("User").Value = ""
                            Else
                                dbgOperations.Rows.Item(rowGridNumber).Cells("User").Value = drdResult("UserSignature").ToString()
                            End If
                        End While

                        ' Mark every second row for better look
                        For rowGridNumber = 0 To dbgOperations.Rows.Count - 1
                            ' flagRowColor starts False, so row 0 is White, row 1 GhostWhite, and
                            ' so on. dbgOperations_Sorted repeats the same striping after a user
                            ' sort.
                            If flagRowColor Then
                                dbgOperations.Rows.Item(rowGridNumber).DefaultCellStyle.BackColor = Color.GhostWhite
                                flagRowColor = False
                            Else
                                dbgOperations.Rows.Item(rowGridNumber).DefaultCellStyle.BackColor = Color.White
                                flagRowColor = True
                            End If
                        Next

                    ' Used by Load and the clear button. Only the date range is gathered, so the
                    ' pickers and report dates are set while the grid stays empty.
                    Case False
                        ' Don't display DRItems in grid - but get dates
                        While drdResult.Read()
                            If drdResult("OperationDate") IsNot DBNull.Value Then
                                If rowCounter = 0 Then
                                    datFinalDateTime = CDate(drdResult("OperationDate"))
                                    datInitialDateTime = CDate(drdResult("OperationDate"))
                                    rowCounter += 1
                                Else
                                    If CDate(drdResult("OperationDate")) < datInitialDateTime Then
                                        datInitialDateTime = CDate(drdResult("OperationDate"))
                                    End If
                                    If CDate(drdResult("OperationDate")) > datFinalDateTime Then
                                        datFinalDateTime = CDate(drdResult("OperationDate"))
                                    End If
                                End If
                            End If
                        End While
                End Select
                ' The reader and connection are closed before the pickers are touched, so a
                ' failure while setting a date does not leave them open.
                drdResult.Close()
                SQLConnection.Close()

                ' Insert dates
                dtpFromDate.MinDate = datInitialDateTime
                dtpFromDate.MaxDate = datFinalDateTime
                dtpToDate.MinDate = datInitialDateTime
                dtpToDate.MaxDate = datFinalDateTime
                ' Values are assigned only after the new bounds are in place, so each value lies
                ' within its own picker's range.
                dtpFromDate.Value = datInitialDateTime
                dtpToDate.Value = datFinalDateTime

                ' The report range starts one minute before the oldest operation. An oldest
                ' operation at 08:00 gives a report start of 07:59, with the end left at the
                ' newest operation.
                datInitialDateTimeForReport = datInitialDateTime.AddMinutes(-1)
                datFinalDateTimeForReport = datFinalDateTime

            Catch ex As Exception
                ' On failure the connection is closed and the message shown. The pickers keep the
                ' wide bounds set above, and the grid may hold only part of the rows.
                SQLConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' Show which operation is selected in current frame
        For Each rowToMark In dbgOperations.Rows
            ' Cells(0) is the ItemStamp column and Cells(2) the Operation column; this class reads
            ' both by position. A matching row is selected and the loop stops. If no key is stored
            ' yet, row 0's stamp becomes the key, without that row being selected in this pass.
            ' flagLoadingData is still True here, so selecting does not run the SelectionChanged
            ' logic.
            If rowToMark.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey Then
                rowToMark.Selected = True
                Exit For
            Else
                ' Optionally select first row
                If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = "" Then
                    If dbgOperations.Rows.Count > 0 Then
                        frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows(0).Cells(0).Value.ToString
                    End If
                End If
            End If
        Next

        ' Setup proper buttons availability
        Try
            ' Uses the Operation cell of the row the loop stopped on. When the grid is empty,
            ' rowToMark is Nothing, the call throws, and the Catch passes an empty kind, which
            ' disables every edit and delete control.
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, _
                             rowToMark.Cells(2).Value.ToString)
        Catch ex As Exception
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, _
                                         "")
        End Try

    End Sub

#End Region

#End Region

#Region "=== Filters and filters commands ======================================================"

#Region "=== procRefreshOils ======================================================================"

    ''' <summary>
    ''' The first item is blank; an empty oil name tells procFilterBy not to filter by oil. Only
    ''' oils whose Refers property is True are listed, in the order of the vessel's oil collection.
    ''' </summary>
    Private Sub procRefreshCmbOils()

        ' Refresh combobox with oils
        cmbOils.Properties.Items.Clear()
        cmbOils.Properties.Items.Add("")

        For OilsCounter = 0 To Vessel.VesselOils.OilsCollection.Count - 1
            Dim CurrentOil As clsOil = Vessel.VesselOils.OilsCollection.ElementAt(OilsCounter).Value
            If CurrentOil.Refers Then cmbOils.Properties.Items.Add(CurrentOil.OilName)
            CurrentOil = Nothing
        Next
    End Sub

#End Region

#Region "=== procRefreshVoyages =================================================================="

    ''' <summary>
    ''' Fills both voyage lists from the Voyages table over one connection: owner voyages first,
    ''' then charterer voyages, each with the highest VoyageNo first. Each list starts with "" and
    ''' "-none-". An empty text means no voyage filter. "-none-" is passed to procFilterBy as
    ''' written, so it matches only rows whose voyage number is the text "-none-".
    ''' </summary>
    Private Sub procRefreshCmbVoyages()

        ' Refresh comboboxes with voyages
        cmbOwnerVoyageNo.Properties.Items.Clear()
        cmbChartererVoyageNo.Properties.Items.Clear()

        ' Check for proper database connection
        If Vessel.DatabaseConnectionString <> "" Then

            ' Connection to database
            Dim SQLConnection As New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

            Dim sqlQueryOwnerVoyageNo As String = "SELECT VoyageNo, VoyageOwner FROM Voyages WHERE VoyageOwner = 'Owner' ORDER BY VoyageNo DESC"
            Dim sqlQueryCharVoyageNo As String = "SELECT VoyageNo, VoyageOwner FROM Voyages WHERE VoyageOwner = 'Charterer' ORDER BY VoyageNo DESC"

            Dim sqlCommand_OwnerVoyageNo As New SqlClient.SqlCommand(sqlQueryOwnerVoyageNo, SQLConnection)
            Dim sqlCommand_CharVoyageNo As New SqlClient.SqlCommand(sqlQueryCharVoyageNo, SQLConnection)

            ' Add owner voyage numbers
            cmbOwnerVoyageNo.Properties.Items.Add("")
            cmbOwnerVoyageNo.Properties.Items.Add("-none-")
            ' Each reader has its own Try, so a failure while reading owner voyages still lets the
            ' charterer read run. A failed Open makes both report an error.
            Try
                SQLConnection.Open()

                ' Read owner voyage numbers
                Dim drdResult As SqlClient.SqlDataReader = sqlCommand_OwnerVoyageNo.ExecuteReader()
                While drdResult.Read()
                    If drdResult("VoyageNo") IsNot DBNull.Value Then
                        cmbOwnerVoyageNo.Properties.Items.Add(drdResult("VoyageNo").ToString)
                    End If
                End While
                ' The first reader must be closed before the second command runs, because a
                ' SqlConnection carries only one open reader unless multiple active result sets
                ' are enabled.
                drdResult.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' Add charterer voyage numbers
            cmbChartererVoyageNo.Properties.Items.Add("")
            cmbChartererVoyageNo.Properties.Items.Add("-none-")
            Try
                ' Read charterer voyage numbers
                Dim drdResult As SqlClient.SqlDataReader = sqlCommand_CharVoyageNo.ExecuteReader()
                While drdResult.Read()
                    If drdResult("VoyageNo") IsNot DBNull.Value Then
                        cmbChartererVoyageNo.Properties.Items.Add(drdResult("VoyageNo").ToString)
                    End If
                End While
                drdResult.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' A single Close serves both reads. When no error occurs, the connection stays open
            ' from the Open above until here.
            SQLConnection.Close()
        End If
    End Sub

#End Region

#Region "=== procFilterBy ========================================================================"

    ''' <summary>
    ''' Builds a SELECT from fixed fragments and supplies every value as a parameter. The order is:
    ''' base, oil condition, owner voyage, charterer voyage, kind list, DR number, then the date
    ''' range. The date fragment must stay last because it also carries the IsDeleted check and the
    ''' ORDER BY. All parameters are added whatever fragments are used, and an empty oil, voyage or
    ''' DR value drops its condition.
    ''' </summary>
    Private Sub procFilterBy(OilName As String, _
                             EncloseConsumption As Boolean, _
                             EncloseDelivery As Boolean, _
                             EncloseSurvey As Boolean, _
                             InitialDate As Date, _
                             FinalDate As Date, _
                             OwnerVoyageNumber As String, _
                             ChartererVoyageNumber As String, _
                             DRNumber As String)

        ' Filter oils grid by selected values
        Dim ConsumptionWhereParameter As String = "SELECT * FROM DROilOperation WHERE"
        Dim OilNameWhereParameter As String = ""
        Dim OperationKindWhereParameter As String = ""
        Dim DateWhereParameter As String = ""
        Dim OwnerVoyageNumberWhereParameter As String = ""
        Dim ChartererVoyageNumberWhereParameter As String = ""
        Dim DRNumberWhereParameter As String = ""

        If Vessel.DatabaseConnectionString <> "" Then

            Dim SQLConnectionString As String = Vessel.DatabaseConnectionString
            Dim SQLConnection As New SqlClient.SqlConnection(SQLConnectionString)

            Dim SQLcmdFilterBy As String = ConsumptionWhereParameter

            ' Check for wheter oil filter is enabled
            If OilName.Length = 0 Then
                ' With no oil chosen, "OilName >= ''" is used so the clause still has a first
                ' condition for the AND fragments to follow. It matches every non-null oil name,
                ' so rows with a NULL OilName are left out.
                OilNameWhereParameter = " OilName >= ''"
            Else
                OilNameWhereParameter = " OilName=@OilName"
            End If

            ' Check wheter operations filter requested
            OperationKindWhereParameter = " AND OperationKind IN (@Consumption, @Delivery, @Survey)"

            ' Check for wheter owner voyage number filter is enabled
            If OwnerVoyageNumber.Length = 0 Then
                OwnerVoyageNumberWhereParameter = ""
            Else
                OwnerVoyageNumberWhereParameter = " AND OwnerVoyageNumber=@OwnerVoyageNumber"
            End If

            ' Check for wheter charterer voyage number filter is enabled
            If ChartererVoyageNumber.Length = 0 Then
                ChartererVoyageNumberWhereParameter = ""
            Else
                ChartererVoyageNumberWhereParameter = " AND ChartererVoyageNumber=@ChartererVoyageNumber"
            End If

            ' Check for wheter DRNumber filter is enabled
            If DRNumber.Length = 0 Then
                DRNumberWhereParameter = ""
            Else
                ' The value is wrapped in % below, so "12" matches any DR number containing 12.
                ' Any % or _ typed by the user also acts as a wildcard.
                DRNumberWhereParameter = " AND DRNumber LIKE @DRNumber"
            End If

            ' Check wheter date filter is enabled
            If FinalDate.ToBinary - InitialDate.ToBinary >= 0 Then
                DateWhereParameter = " AND IsDeleted='False' AND OperationDate BETWEEN @InitialDate AND @FinalDate ORDER BY OperationDate DESC"
            ElseIf FinalDate.ToBinary - InitialDate.ToBinary < 0 Then
                DateWhereParameter = " AND IsDeleted='False' AND OperationDate BETWEEN @FinalDate AND @InitialDate ORDER BY OperationDate ASC"
            End If

            ' For oil "X" with no voyage or DR text, this gives "SELECT * FROM DROilOperation
            ' WHERE OilName=@OilName AND OperationKind IN (@Consumption, @Delivery, @Survey) AND
            ' IsDeleted='False' AND OperationDate BETWEEN @InitialDate AND @FinalDate ORDER BY
            ' OperationDate DESC".
            SQLcmdFilterBy = ConsumptionWhereParameter & _
                             OilNameWhereParameter & _
                             OwnerVoyageNumberWhereParameter & _
                             ChartererVoyageNumberWhereParameter & _
                             OperationKindWhereParameter & _
                             DRNumberWhereParameter & _
                             DateWhereParameter

            Dim SQLComm As New SqlClient.SqlCommand(SQLcmdFilterBy, SQLConnection)

            ' Add parameters describing wheter sample should be added or not
            SQLComm.Parameters.AddWithValue("@OilName", OilName)

            If EncloseConsumption = True Then
                SQLComm.Parameters.AddWithValue("@Consumption", "C")
            Else
                SQLComm.Parameters.AddWithValue("@Consumption", "Z")
            End If

            If EncloseDelivery = True Then
                SQLComm.Parameters.AddWithValue("@Delivery", "D")
            Else
                SQLComm.Parameters.AddWithValue("@Delivery", "Z")
            End If

            If EncloseSurvey = True Then
                SQLComm.Parameters.AddWithValue("@Survey", "S")
            Else
                SQLComm.Parameters.AddWithValue("@Survey", "Z")
            End If

            SQLComm.Parameters.AddWithValue("@OwnerVoyageNumber", OwnerVoyageNumber)
            SQLComm.Parameters.AddWithValue("@ChartererVoyageNumber", ChartererVoyageNumber)
            SQLComm.Parameters.AddWithValue("@DRNumber", "%" & DRNumber & "%")

            ' Add parameters describing date period
            SQLComm.Parameters.AddWithValue("@InitialDate", InitialDate)
            SQLComm.Parameters.AddWithValue("@FinalDate", FinalDate)

            Try
                SQLConnection.Open()

                Dim drdResult As SqlClient.SqlDataReader = SQLComm.ExecuteReader()
                Dim rowGridNumber As Integer

                ' The grid is emptied before reading, so a search with no matches leaves it empty.
                ' Unlike procRefreshGrid, this does not change datInitialDateTime,
                ' datFinalDateTime or the pickers.
                dbgOperations.Rows.Clear()
                While drdResult.Read()
                    rowGridNumber = dbgOperations.Rows.Add(New DataGridViewRow)

                    ' Insert data to grid
                    If drdResult("ItemStamp") Is DBNull.Value Then
                        dbgOperations.Rows.Item(rowGridNumber).Cells("ItemStamp").Value = ""
                    Else
                        dbgOperations.Rows.Item(rowGridNumber).Cells("ItemStamp").Value = drdResult("ItemStamp").ToString
                    End If

                    If drdResult("DRNumber") Is DBNull.Value Then
                        dbgOperations.Rows.Item(rowGridNumber).Cells("DRNumber").Value = ""
                    Else
                        dbgOperations.Rows.Item(rowGridNumber).Cells("DRNumber").Value = drdResult("DRNumber").ToString
                    End If

                    If drdResult("OperationKind") Is DBNull.Value Then
                        dbgOperations.Rows.Item(rowGridNumber).Cells("Operation").Value = ""
                    Else
                        dbgOperations.Rows.Item(rowGridNumber).Cells("Operation").Value = drdResult("OperationKind").ToString()
                    End If

                    If drdResult("OperationDate") Is DBNull.Value Then
                        dbgOperations.Rows.Item(rowGridNumber).Cells("OperationDate").Value = ""
                    Else
                        dbgOperations.Rows.Item(rowGridNumber).Cells("OperationDate").Value = drdResult("OperationDate").ToString()
                    End If

                    If drdResult("OilName") Is DBNull.Value Then
                        dbgOperations.Rows.Item(rowGridNumber).Cells("OilName").Value = ""
                    Else
                        dbgOperations.Rows.Item(rowGridNumber).Cells("OilName").Value = drdResult("OilName").ToString()
                    End If

                    If drdResult("Quantity") Is DBNull.Value Then
                        dbgOperations.Rows.Item(rowGridNumber).Cells("Quantity").Value = ""
                    Else
                        dbgOperations.Rows.Item(rowGridNumber).Cells("Quantity").Value = drdResult("Quantity").ToString()
                    End If

                    If drdResult("Comments") Is DBNull.Value Then
                        dbgOperations.Rows.Item(rowGridNumber).Cells("Comments").Value = ""
                    Else
                        dbgOperations.Rows.Item(rowGridNumber).Cells("Comments").Value = drdResult("Comments").ToString()
                    End If

                    If drdResult("UserSignature") Is DBNull.Value Then
                        dbgOperations.Rows.Item(rowGridNumber).Cells("User").Value = ""
                    Else
                        dbgOperations.Rows.Item(rowGridNumber).Cells("User").Value = drdResult("UserSignature").ToString()
                    End If

                    ' Insert report dates
                    ' These lines run for every row read. After the loop, the report's final date
                    ' is the newest operation, the first grid row under the descending order of a
                    ' normal range and the last under the ascending order of a reversed one, and
                    ' its initial date is one minute before the oldest. An empty result keeps the
                    ' report dates from the previous load or filter.
                    If FinalDate.ToBinary - InitialDate.ToBinary >= 0 Then
                        datFinalDateTimeForReport = CDate(dbgOperations.Rows(0).Cells("OperationDate").Value)
                        datInitialDateTimeForReport = CDate(dbgOperations.Rows(dbgOperations.Rows.Count - 1).Cells("OperationDate").Value).AddMinutes(-1)
                    Else
                        datFinalDateTimeForReport = CDate(dbgOperations.Rows(dbgOperations.Rows.Count - 1).Cells("OperationDate").Value)
                        datInitialDateTimeForReport = CDate(dbgOperations.Rows(0).Cells("OperationDate").Value).AddMinutes(-1)
                    End If
                End While

                ' Mark every second row for better look
                Dim flagRowColor As Boolean
                For rowGridNumber = 0 To dbgOperations.Rows.Count - 1
                    If flagRowColor Then
                        dbgOperations.Rows.Item(rowGridNumber).DefaultCellStyle.BackColor = Color.GhostWhite
                        flagRowColor = False
                    Else
                        dbgOperations.Rows.Item(rowGridNumber).DefaultCellStyle.BackColor = Color.White
                        flagRowColor = True
                    End If
                Next

                ' The reader is closed only after the striping; an exception before this point
                ' leaves closing it to the connection Close in the Catch.
                drdResult.Close()
                SQLConnection.Close()
            Catch ex As Exception
                SQLConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

#End Region

#Region "=== dbgOperations_SelectionChanged ==============================================="

    ''' <summary>
    ''' Runs only for selections the user makes. It clears the stored key, stores the stamp in
    ''' Cells(0) of the first selected row, and sets the buttons from that row's Operation cell in
    ''' Cells(2). With no row selected, both the key and the kind are empty, so every edit and
    ''' delete control is disabled.
    ''' </summary>
    Private Sub dbgOperations_SelectionChanged(sender As Object, e As EventArgs) Handles dbgOperations.SelectionChanged

        ' If selection changed outside of code
        If flagLoadingData = False Then
            ' Clear item keys
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""

            ' If there is selected row - set item keys
            Dim rowSender As DataGridView = TryCast(sender, DataGridView)
            ' The second test guards against a row that is listed in SelectedRows but no longer
            ' marked as selected.
            If rowSender.SelectedRows.Count > 0 AndAlso rowSender.SelectedRows(0).Selected Then
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = rowSender.SelectedRows(0).Cells(0).Value.ToString
            End If

            'Update menus accessibility
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, _
                             If(rowSender.SelectedRows.Count > 0, rowSender.SelectedRows(0).Cells(2).Value.ToString, ""))
        End If

    End Sub

#End Region

#Region "=== dbgOperations_Sorted ========================================================="

    ''' <summary>
    ''' A column-header sort moves rows together with their back colours, so the stripes are
    ''' recomputed by position after each sort.
    ''' </summary>
    Private Sub dbgOperations_Sorted(sender As Object, e As EventArgs) Handles dbgOperations.Sorted


        ' Re-mark every second row for better look
        Dim flagRowColor As Boolean
        For rowGridNumber As Integer = 0 To dbgOperations.Rows.Count - 1
            If flagRowColor Then
                dbgOperations.Rows.Item(rowGridNumber).DefaultCellStyle.BackColor = Color.GhostWhite
                flagRowColor = False
            Else
                dbgOperations.Rows.Item(rowGridNumber).DefaultCellStyle.BackColor = Color.White
                flagRowColor = True
            End If
        Next
    End Sub

#End Region

#Region "=== cbtEditSC_Click ==============================================================="

    ''' <summary>
    ''' The buttons and the popup items below share procEditSC, procDeleteSC, procEditDelivery and
    ''' procDeleteDelivery. procSetUpButtons enables each button together with its matching menu
    ''' item.
    ''' </summary>
    Private Sub cbtEditSC_Click(sender As Object, e As EventArgs) Handles cbtEditSC.Click

        procEditSC()

    End Sub

#End Region

#Region "=== cbtDeleteSC_Click =============================================================="

    Private Sub cbtDeleteSC_Click(sender As Object, e As EventArgs) Handles cbtDeleteSC.Click

        procDeleteSC()

    End Sub

#End Region

#Region "=== cbtEditDelivery_Click ========================================================="

    Private Sub cbtEditDelivery_Click(sender As Object, e As EventArgs) Handles cbtEditDelivery.Click

        procEditDelivery()

    End Sub

#End Region

#Region "=== cbtDeleteDelivery_Click ======================================================="

    Private Sub cbtDeleteDelivery_Click(sender As Object, e As EventArgs) Handles cbtDeleteDelivery.Click

        procDeleteDelivery()

    End Sub

#End Region

#Region "=== EditSurvey_Click ================================================================"

    Private Sub EditSurvey_Click(sender As Object, e As EventArgs) Handles EditSurvey.Click

        procEditSC()

    End Sub

#End Region

#Region "=== DeleteSurvey_Click ==============================================================="

    Private Sub DeleteSurvey_Click(sender As Object, e As EventArgs) Handles DeleteSurvey.Click

        procDeleteSC()

    End Sub

#End Region

#Region "=== EditDelivery_Click ==============================================================="

    Private Sub EditDelivery_Click(sender As Object, e As EventArgs) Handles EditDelivery.Click

        procEditDelivery()

    End Sub

#End Region

#Region "=== DeleteDelivery_Click ============================================================="

    Private Sub DeleteDelivery_Click(sender As Object, e As EventArgs) Handles DeleteDelivery.Click

        procDeleteDelivery()

    End Sub

#End Region

#Region "=== procEditSC ========================================================================="

    ''' <summary>
    ''' Opens the survey dialog modally for the stored key, giving the selected row's OperationDate
    ''' as both its initial and final date. After the dialog closes, procReFilter reruns the last
    ''' search so changes appear. Any exception, such as no selected row or a blank date that CDate
    ''' cannot convert, shows one generic message.
    ''' </summary>
    Private Sub procEditSC()

        ' Open survey correction window
        Try
            Dim surveyEditWindow As New dlgOilSurveyNewEdit
            surveyEditWindow.flagSurveyItemStamp = frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey
            surveyEditWindow.flagVesselItemStamp = Vessel.ItemStamp
            surveyEditWindow.flagOpenMode = "Edit"
            surveyEditWindow.flagOpenFrom = "OilsOperations"
            surveyEditWindow.flagDateInitial = CDate(dbgOperations.SelectedRows(0).Cells("OperationDate").Value)
            surveyEditWindow.flagDateFinal = CDate(dbgOperations.SelectedRows(0).Cells("OperationDate").Value)

            surveyEditWindow.ShowDialog()

            ' Refresh grid and filter it
            procReFilter()
        Catch _ex As Exception
            XtraMessageBox.Show("Can't open survey windows.", "Info", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "=== procDeleteSC ======================================================================="

    ''' <summary>
    ''' The survey object is built from the stored key before the question is asked. UpdateDelete
    ''' runs only on Yes. procReFilter then reruns the last search, whose SQL lists only rows with
    ''' IsDeleted 'False'.
    ''' </summary>
    Private Sub procDeleteSC()

        ' Delete survey correction
        Dim DROilSurveyToUpdate As New clsDROilSurvey(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, _
                                                      Vessel.DatabaseConnectionString, _
                                                      False)

        Try
            If XtraMessageBox.Show("Delete selected oil survey?", "Info", _
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' Delete survey - flag deleted and add initials
                DROilSurveyToUpdate.UpdateDelete(False, "")

                ' Refresh grid and filter it
                procReFilter()

                XtraMessageBox.Show("Oil survey deleted.", "Info", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Can't delete oil survey.", "Info", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "=== procEditDelivery ====================================================================="

    ''' <summary>
    ''' Works like procEditSC but opens the delivery dialog, and it sets no flagOpenFrom.
    ''' </summary>
    Private Sub procEditDelivery()

        ' Open delivery details window
        Try
            Dim deliveryEditWindow As New dlgOilDeliveryNewEdit
            deliveryEditWindow.flagDeliveryItemStamp = frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey
            deliveryEditWindow.flagVesselItemStamp = Vessel.ItemStamp
            deliveryEditWindow.flagOpenMode = "Edit"
            deliveryEditWindow.flagDateInitial = CDate(dbgOperations.SelectedRows(0).Cells("OperationDate").Value)
            deliveryEditWindow.flagDateFinal = CDate(dbgOperations.SelectedRows(0).Cells("OperationDate").Value)

            deliveryEditWindow.ShowDialog()

            ' Refresh grid and filter it
            procReFilter()
        Catch _ex As Exception
            XtraMessageBox.Show("Can't open delivery windows.", "Info", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "=== procDeleteDelivery ================================================================="

    ''' <summary>
    ''' Works like procDeleteSC but for the delivery record under the stored key.
    ''' </summary>
    Private Sub procDeleteDelivery()

        ' Delete delivery
        Dim DROilDeliveryToUpdate As New clsDROilDelivery(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, _
                                                          Vessel.DatabaseConnectionString, _
                                                          False)
        Try
            If XtraMessageBox.Show("Delete selected oil delivery?", "Info", _
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' Delete delivery - flag deleted and add initials
                DROilDeliveryToUpdate.UpdateDelete(False, "")

                ' Refresh grid and filter it
                procReFilter()

                XtraMessageBox.Show("Oil delivery deleted.", "Info", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Can't delete oil delivery.", "Info", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "=== cbtShowAllOperations_Click =================================================="

    ''' <summary>
    ''' Reloads everything with rows shown. It then selects row 0, the oldest operation, and stores
    ''' its stamp as the key. Because procRefreshData resets flagLoadingData to False on return,
    ''' selecting row 0 can raise SelectionChanged with its normal handling; the next two lines set
    ''' the key and buttons directly anyway. The search is then recorded as "All".
    ''' </summary>
    Private Sub cbtShowAllOperations_Click(sender As Object, e As EventArgs) Handles cbtShowAllOperations.Click

        flagLoadingData = True
        ' Refresh operations grid - not clearing dates
        procRefreshData(True)

        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows(0).Cells("ItemStamp").Value.ToString
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False

        ' Recording "All" makes a later procReFilter run the all-criteria filter with whatever the
        ' controls then hold, rather than showing every row again.
        flagLastFilter = "All"
    End Sub

#End Region

#Region "=== cbtClearAllOperations_Click ================================================="

    ''' <summary>
    ''' Reloads the combo boxes and date range but leaves the grid empty. On a normal load the row
    ''' count is therefore 0, so the else branch clears the stored key and disables the edit and
    ''' delete controls.
    ''' </summary>
    Private Sub cbtClearAllOperations_Click(sender As Object, e As EventArgs) Handles cbtClearAllOperations.Click

        flagLoadingData = True
        ' Refresh operations grid - clearing dates
        procRefreshData(False)

        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows(0).Cells("ItemStamp").Value.ToString
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If

        flagLoadingData = False

        flagLastFilter = "None"
    End Sub

#End Region

#Region "=== cbtSearchByOil_Click ========================================================="

    ''' <summary>
    ''' Filters by the oil in cmbOils. Every kind is included and the date range is the whole span
    ''' from the last full load; no voyage or DR filter is used. Since from is earlier than to, rows
    ''' come newest first, so row 0 is the newest match.
    ''' </summary>
    Private Sub cbtSearchByOil_Click(sender As Object, e As EventArgs) Handles cbtSearchByOil.Click

        flagLoadingData = True
        procFilterBy(cmbOils.Text, True, True, True, datInitialDateTime, datFinalDateTime, "", "", "")

        ' This block follows every search. On a result it selects row 0, stores its ItemStamp as
        ' the key and sets the buttons from its Operation cell; on an empty result it clears the
        ' key and disables the controls. The selection runs with flagLoadingData True, so
        ' SelectionChanged stays out of it.
        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows(0).Cells("ItemStamp").Value.ToString
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False

        flagLastFilter = "OilName"
    End Sub

#End Region

#Region "=== cbtSearchByOperation_Click ================================================="

    ''' <summary>
    ''' Filters only by the three kind checkboxes, over the whole loaded date span. With all three
    ''' unchecked, every kind slot becomes "Z".
    ''' </summary>
    Private Sub cbtSearchByOperation_Click(sender As Object, e As EventArgs) Handles cbtSearchByOperation.Click

        flagLoadingData = True
        procFilterBy("", chkConsumptions.Checked, chkDeliveries.Checked, chkSurveys.Checked, datInitialDateTime, datFinalDateTime, "", "", "")

        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows(0).Cells("ItemStamp").Value.ToString
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False

        flagLastFilter = "OperationKind"
    End Sub

#End Region

#Region "=== cbtSearchByDate_Click ========================================================"

    ''' <summary>
    ''' Uses the picker values directly. procRefreshGrid bounds those pickers to the loaded span,
    ''' and a To before From gives oldest-first rows.
    ''' </summary>
    Private Sub cbtSearchByDate_Click(sender As Object, e As EventArgs) Handles cbtSearchByDate.Click

        flagLoadingData = True
        procFilterBy("", True, True, True, dtpFromDate.Value, dtpToDate.Value, "", "", "")

        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows(0).Cells("ItemStamp").Value.ToString
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False

        flagLastFilter = "OperationDate"
    End Sub

#End Region

#Region "=== cbtSerachByOwnerVoyNo_Click ================================================="

    ''' <summary>
    ''' Filters by the owner voyage text over the whole loaded span. An empty text adds no voyage
    ''' condition, so every row in range is listed.
    ''' </summary>
    Private Sub cbtSerachByOwnerVoyNo_Click(sender As Object, e As EventArgs) Handles cbtSerachByOwnerVoyNo.Click

        flagLoadingData = True
        procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, cmbOwnerVoyageNo.Text, "", "")

        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows(0).Cells("ItemStamp").Value.ToString
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False

        flagLastFilter = "OwnerVoyageNumber"
    End Sub

#End Region

#Region "=== cbtSearchByChartererVoyNo_Click ============================================="

    ''' <summary>
    ''' Same as the owner voyage search, but it uses the charterer voyage box and the
    ''' ChartererVoyageNumber column.
    ''' </summary>
    Private Sub cbtSearchByChartererVoyNo_Click(sender As Object, e As EventArgs) Handles cbtSearchByChartererVoyNo.Click

        flagLoadingData = True
        procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, "", cmbChartererVoyageNo.Text, "")

        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows(0).Cells("ItemStamp").Value.ToString
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False

        flagLastFilter = "ChartererVoyageNumber"
    End Sub

#End Region

#Region "=== cbtSearchByDRNumber_Click ===================================================="

    ''' <summary>
    ''' Filters by any DR number containing the text in txtDRNumber, over the whole loaded span.
    ''' </summary>
    Private Sub cbtSearchByDRNumber_Click(sender As Object, e As EventArgs) Handles cbtSearchByDRNumber.Click

        flagLoadingData = True
        procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, "", "", txtDRNumber.Text)

        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows(0).Cells("ItemStamp").Value.ToString
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False

        flagLastFilter = "DRNumber"
    End Sub

#End Region

#Region "=== cbtSearchByAll_Click ====================================================="

    ''' <summary>
    ''' Combines every control on the form. Empty texts drop their conditions, and the date range
    ''' comes from the pickers rather than the loaded span.
    ''' </summary>
    Private Sub cbtSearchByAll_Click(sender As Object, e As EventArgs) Handles cbtSearchByAll.Click

        flagLoadingData = True
        procFilterBy(cmbOils.Text, chkConsumptions.Checked, chkDeliveries.Checked, chkSurveys.Checked, dtpFromDate.Value, dtpToDate.Value, cmbOwnerVoyageNo.Text, cmbChartererVoyageNo.Text, txtDRNumber.Text)

        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows(0).Cells("ItemStamp").Value.ToString
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False

        flagLastFilter = "All"
    End Sub

#End Region

#Region "=== procReFilter ==========================================================================="

    ''' <summary>
    ''' Reruns the search named by flagLastFilter with the current control values, then tries to
    ''' re-select the row whose ItemStamp equals the stored key. Every case except "Refresh" and
    ''' Else writes back the same filter name.
    ''' </summary>
    Private Sub procReFilter()

        Select Case flagLastFilter
            Case "Refresh"
                ' Refresh operations grid - not clearing dates
                procRefreshData(True)
            Case "OilName"
                ' Filter operations by selected oil
                flagLoadingData = True
                procFilterBy(cmbOils.Text, True, True, True, datInitialDateTime, datFinalDateTime, "", "", "")
                flagLoadingData = False

                flagLastFilter = "OilName"
            Case "OperationKind"
                ' Filter operations by selected  operation kind
                flagLoadingData = True
                procFilterBy("", chkConsumptions.Checked, chkDeliveries.Checked, chkSurveys.Checked, datInitialDateTime, datFinalDateTime, "", "", "")
                flagLoadingData = False

                flagLastFilter = "OperationKind"
            Case "OperationDate"
                ' Filter operations by dates selected
                flagLoadingData = True
                procFilterBy("", True, True, True, dtpFromDate.Value, dtpToDate.Value, "", "", "")
                flagLoadingData = False

                flagLastFilter = "OperationDate"
            Case "OwnerVoyageNumber"
                ' Filter operations by owner voyage number selected
                flagLoadingData = True
                procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, cmbOwnerVoyageNo.Text, "", "")
                flagLoadingData = False

                flagLastFilter = "OwnerVoyageNumber"
            Case "ChartererVoyageNumber"
                ' Filter operations by charterer voyage number selected
                flagLoadingData = True
                procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, "", cmbChartererVoyageNo.Text, "")
                flagLoadingData = False

                flagLastFilter = "ChartererVoyageNumber"
            Case "DRNumber"
                ' Filter operations by DR number selected
                flagLoadingData = True
                procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, "", "", txtDRNumber.Text)
                flagLoadingData = False

                flagLastFilter = "DRNumber"
            Case "All"
                ' Filter operations by all criteria selected
                flagLoadingData = True
                procFilterBy(cmbOils.Text, chkConsumptions.Checked, chkDeliveries.Checked, chkSurveys.Checked, dtpFromDate.Value, dtpToDate.Value, cmbOwnerVoyageNo.Text, cmbChartererVoyageNo.Text, txtDRNumber.Text)
                flagLoadingData = False

                flagLastFilter = "All"
            Case "None"
                ' Refresh operations grid - clearing dates
                flagLoadingData = True
                procRefreshData(False)
                flagLoadingData = False

                flagLastFilter = "None"
            ' Any other value is treated like "Refresh" and shows all rows; flagLastFilter itself
            ' is left unchanged.
            Case Else
                ' Refresh operations grid - not clearing dates
                flagLoadingData = True
                procRefreshData(True)
                flagLoadingData = False
        End Select

        ' Select the row of the item key and scroll to it
        For rowGridNumber As Integer = 0 To dbgOperations.Rows.Count - 1
            ' Rows are walked in order. Each row that does not match is scrolled to the top in
            ' turn, and the first match is selected before the method returns. flagLoadingData is
            ' False here, so that selection goes through SelectionChanged, which stores the same
            ' stamp and refreshes the buttons. With no match, the view ends scrolled to the last
            ' row.
            If dbgOperations.Rows(rowGridNumber).Cells("ItemStamp").Value.ToString = frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey Then
                dbgOperations.Rows(rowGridNumber).Selected = True
                Exit Sub
            Else
                dbgOperations.FirstDisplayedScrollingRowIndex = rowGridNumber
            End If
        Next

    End Sub
#End Region

#End Region

#Region "=== Reports ============================================================================="

#Region "=== generate selected operations report button =========================================="

    ''' <summary>
    ''' Opens the totals dialog with the report date range and the voyage and DR texts as they
    ''' stand, whether or not the last search used them. flagLastFilter is passed along with them.
    ''' </summary>
    Private Sub cbtSelectedTotals_Click(sender As Object, e As EventArgs) Handles cbtSelectedTotals.Click

        ' Add reports
        Dim SelectionReportWindow As New dlgDREngineTotals
        ' These dates come from the last procRefreshGrid or from the last procFilterBy call that
        ' returned rows. A search with no results leaves the earlier range in place.
        SelectionReportWindow.DateInitial = datInitialDateTimeForReport
        SelectionReportWindow.DateFinal = datFinalDateTimeForReport
        SelectionReportWindow.strOwnerVoyageNo = cmbOwnerVoyageNo.Text
        SelectionReportWindow.strChartererVoyageNo = cmbChartererVoyageNo.Text
        SelectionReportWindow.strDRNumber = txtDRNumber.Text
        SelectionReportWindow.VesselConnectionString = Vessel.DatabaseConnectionString
        SelectionReportWindow.flgVesselItemStamp = Vessel.ItemStamp
        SelectionReportWindow.strFilterType = flagLastFilter

        SelectionReportWindow.ShowDialog()

    End Sub

#End Region

#End Region

#Region "=== gboxX_CustomButtonClick ============================================================"

    ''' <summary>
    ''' Only the custom button at visible index 0 does anything: it opens the help page for this
    ''' screen. HelpFilesViewer chooses between the in-application help window and the system's
    ''' default handler, and HelpLanguage picks the English or Polish page.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick

        Select Case e.Button.Properties.VisibleIndex
            Case 0

                ' Manage help files viewer
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' The help window opens only if ManageFrame grants a "Help" frame;
                        ' otherwise the user is told no more windows can be opened.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                            ' Open prepared help file
                            Dim _help As New frmHelp
                            _help.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            _help.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' An on-line setting falls back to the local server when
                                    ' TestInternetConnection reports no connection.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        _help.HelpFilesLocation = "Local server"
                                    Else
                                        _help.HelpFilesLocation = "On-line"
                                    End If
                                    ' Only "English" and "Polish" set a help file. Any other
                                    ' language leaves HelpFile unset on the window that is shown.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            _help.HelpFile = "3400_DailyReportDeliveries.html"
                                        Case "Polish"
                                            _help.HelpFile = "3400_DailyReportDeliveriesPOL.html"
                                    End Select
                                Case "Local server"
                                    _help.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            _help.HelpFile = "3400_DailyReportDeliveries.html"
                                        Case "Polish"
                                            _help.HelpFile = "3400_DailyReportDeliveriesPOL.html"
                                    End Select
                            End Select

                            ' Show help
                            _help.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", _
                                                 MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Web browser"
                        ' Open selected file with HelpDirectoryOnLine address in specified language
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' Process.Start hands the address to the shell, which
                                        ' opens it in the default browser.
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3400_DailyReportDeliveries.html")
                                    Case "Polish"
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3400_DailyReportDeliveriesPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The local directory is joined to the file name with no
                                        ' separator added, so HelpDirectoryLocal has to end with
                                        ' one.
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3400_DailyReportDeliveries.html")
                                    Case "Polish"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3400_DailyReportDeliveriesPOL.html")
                                End Select
                        End Select

                End Select
        End Select
    End Sub

#End Region

End Class
