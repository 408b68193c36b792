' Lets the user either create a new work order or pick an existing one, and hands that choice back
' to the owning dlgJobNewEdit. The constructor loads the work orders for the job's department and
' vessel into WorkOrdersList, binds the list to the grid and starts the radio group on New. The
' grid view then reads icons and rescheduling text for each row from that list, while focus
' changes keep WorkOrderItemStampSelected in step. The radio group sets flagNewExistingSelection,
' and procSetUpButtons enables the grid only for Existing. Load rescales fonts when the screen is
' not at 96 DPI.
Option Explicit On
Option Strict On
Public Class dlgWorkOrderSelect
    '******************************************************************************
    '**************** Initialisation of variables *********************************
    '
    Dim flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Mirrors the radio group: "New" for index 0, "Existing" for index 1. cbtOK_Click acts only on
    ''' these two values.
    ''' </summary>
    Dim flagNewExistingSelection As String = "New"

    ''' <summary>
    ''' ItemStamp of the work order on the focused grid row, or "" once focus moves to no row. This
    ''' value is passed to the owner when Existing is confirmed.
    ''' </summary>
    Public WorkOrderItemStampSelected As String = ""

    ''' <summary>
    ''' Bound as the grid's data source, so the list-source row indexes the grid view passes to the
    ''' handlers below index straight into this list.
    ''' </summary>
    Public WorkOrdersList As clsWOWorkOrderHeaderList
    Private JobEdited As clsMAJob
    Private Vessel As clsVessel
    '**************** Initialisation of variables *****END_OF*********************
    '******************************************************************************
    '
    Public Sub New(ByRef relJobEdited As clsMAJob, ByRef relVessel As clsVessel)

        flagLoadingData = True
        InitializeComponent()
        flagCanClose = False

        ' Both references must be stored before procGetDataWorkOrders runs, because it reads
        ' JobEdited.Department and Vessel.
        Vessel = relVessel
        JobEdited = relJobEdited

        'Call GRIDS PROCEDURES to get data
        procGetDataWorkOrders(False)
        ' Set after the list is loaded, so procSetUpButtons sees the real count when it decides
        ' whether Existing can be chosen.
        radgroupWOSelect.SelectedIndex = 0
        ' Called directly, so the buttons are set up even if the assignment above leaves the index
        ' unchanged and raises no change event.
        Call procSetUpButtons()

        flagLoadingData = False
    End Sub
    ''' <summary>
    ''' Both branches leave e.Cancel False, so the form always closes. The first close attempt also
    ''' sets flagCanClose.
    ''' </summary>
    Private Sub dlgWorkOrderSelect_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            e.Cancel = False
        End If
    End Sub
    '
    'READ DATA METHODS
    Private Sub procGetDataWorkOrders(RemainSelection As Boolean)
        'Call to fill RAM with new data
        Dim ArrayListFilters As New ArrayList
        Dim ArrayListSortBy As New ArrayList

        ' The filter and sort lists are passed empty. Only the job's department and the vessel
        ' narrow the work orders that are loaded.
        WorkOrdersList = New clsWOWorkOrderHeaderList(True, False, False, False, "", JobEdited.Department, "", "", ArrayListFilters, ArrayListSortBy, Vessel, True)

        gridWorkOrders.DataSource = WorkOrdersList

        ' Refreshes the view so the rows and unbound columns reflect the newly bound list.
        Call gridWorkOrders.MainView.RefreshData()
        ' Integer.MinValue is treated as "no focused row", and in that case the stamp keeps its
        ' current value. Otherwise the stamp is taken from the row that has focus right after
        ' binding, without waiting for a focus change.
        If gviewMainViewWorkOrders.FocusedRowHandle <> Integer.MinValue Then
            Try
                ' GetFocusedDataSourceRowIndex turns the view's row, after any sorting, into an
                ' index in WorkOrdersList. If this lookup throws, the earlier stamp stays in
                ' place.
                WorkOrderItemStampSelected = WorkOrdersList.Item(gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex).ItemStamp
            Catch ex As Exception
            End Try
        End If

    End Sub
    Private Sub procSetUpButtons()
        ' Item 1 is the Existing option. It can only be chosen when at least one work order was
        ' loaded.
        If WorkOrdersList.Count <> 0 Then
            radgroupWOSelect.Properties.Items(1).Enabled = True
        Else
            radgroupWOSelect.Properties.Items(1).Enabled = False
        End If
        ' The grid takes input only while Existing is selected. With New selected it stays visible
        ' but disabled.
        If radgroupWOSelect.SelectedIndex = 1 Then
            gridWorkOrders.Enabled = True
        Else
            gridWorkOrders.Enabled = False
        End If
    End Sub
    '
    'MAIN GRID methods
    Private Sub gviewMainViewWorkOrders_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewWorkOrders.CustomUnboundColumnData
        ' The grid view asks for each unbound column's value row by row. IsGetData separates reads
        ' from writes, and e.ListSourceRowIndex indexes WorkOrdersList directly.
        If e.Column.FieldName = "mycolUrgency" And e.IsGetData = True Then
            If WorkOrdersList(e.ListSourceRowIndex).IsUrgent = True Then
                e.Value = IMLTV.Images(34)  'Urgent_16 Urgent
            Else
                e.Value = IMLTV.Images(32)  'Empty_16 Blank
            End If
        End If
        If e.Column.FieldName = "mycolStatusSending" And e.IsGetData = True Then
            Dim listWorkOrdersHEADER As clsWOWorkOrderHeader = WorkOrdersList(e.ListSourceRowIndex)
            ' Any status other than the four listed gets the blank image.
            Select Case listWorkOrdersHEADER.StatusGeneral
                Case "Project"
                    e.Value = IMLTV.Images(37)  'WOSingleProject_16 Project
                Case "Sent"
                    e.Value = IMLTV.Images(38)  'WOSingleSent_16 Send
                Case "Canceled"
                    e.Value = IMLTV.Images(39)  'WOSingleCanceled_16 Canceled
                Case "Filed"
                    e.Value = IMLTV.Images(40)  'WOSingleFiled_16 Filed
                Case Else
                    e.Value = IMLTV.Images(32)  'Empty_16 Blank
            End Select
        End If
        ' The completion icon is chosen first.
        If e.Column.FieldName = "mycolStatusCompletion" And e.IsGetData = True Then
            Dim listWorkOrdersHEADER As clsWOWorkOrderHeader = WorkOrdersList(e.ListSourceRowIndex)
            If listWorkOrdersHEADER.StatusCompletion = "Completed" Then
                e.Value = IMLTV.Images(5)       'Ok_24 Completed
            Else
                e.Value = IMLTV.Images(35)      'WaitAnim_16 Uncompleted
            End If
            ' A canceled order then overrides that icon with the blank one, whatever its
            ' completion state. Swapping these two steps would show a completion icon for canceled
            ' orders.
            If listWorkOrdersHEADER.StatusGeneral = "Canceled" Then
                e.Value = IMLTV.Images(32)  'Empty_16 Blank
            End If
        End If

        If e.Column.FieldName = "mycolRescheduling" And e.IsGetData = True Then
            Dim listWorkOrdersHEADER As clsWOWorkOrderHeader = WorkOrdersList(e.ListSourceRowIndex)
            Dim ReschedulingInfo As String = ""
            ' A value of zero is shown as "-". For example, Begin 3 and End 0 give "3/-", and both
            ' zero give "-/-".
            If listWorkOrdersHEADER.ReschedulingBegin <> 0 Then
                ReschedulingInfo = listWorkOrdersHEADER.ReschedulingBegin.ToString & "/"
            Else
                ReschedulingInfo = "-/"
            End If
            If listWorkOrdersHEADER.ReschedulingEnd <> 0 Then
                ReschedulingInfo = ReschedulingInfo & listWorkOrdersHEADER.ReschedulingEnd.ToString
            Else
                ReschedulingInfo = ReschedulingInfo & "-"
            End If
            e.Value = ReschedulingInfo
        End If
    End Sub
    Private Sub gviewMainViewWorkOrders_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewWorkOrders.FocusedRowChanged
        ' This is the same no-row test used in procGetDataWorkOrders. Here, losing focus clears
        ' the stamp to "" instead of keeping the old one.
        If gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            WorkOrderItemStampSelected = WorkOrdersList.Item(gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            WorkOrderItemStampSelected = ""
        End If
    End Sub
    '
    'FORM BUTTON methods
    Private Sub radgroupWOSelect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupWOSelect.SelectedIndexChanged
        ' Any index other than 0 or 1 leaves the flag as it was.
        Select Case radgroupWOSelect.SelectedIndex
            Case 0
                flagNewExistingSelection = "New"
            Case 1
                flagNewExistingSelection = "Existing"
        End Select
        ' Re-run so the grid's enabled state follows the new choice.
        procSetUpButtons()
    End Sub
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The Owner must be a dlgJobNewEdit, or the cast or the call fails. If the flag holds neither
    ''' value, OK does nothing and the form stays open.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Select Case flagNewExistingSelection
            Case "New"
                CType(Me.Owner, dlgJobNewEdit).CreateWorkOrder()
                flagCanClose = True
                Me.Close()
            Case "Existing"
                ' Passes the current stamp, which is "" if the focus has moved to no row.
                CType(Me.Owner, dlgJobNewEdit).AddSourceJob(WorkOrderItemStampSelected)
                flagCanClose = True
                Me.Close()
        End Select
    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        'HELP
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                Dim frmHelpX As frmHelp
                ' ManageFrame decides whether another help window may be opened. If it refuses,
                ' the user gets a message instead of a help window.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    frmHelpX = New frmHelp
                    frmHelpX.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelpX.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when the connection test
                            ' fails. The file name is chosen the same way in both cases.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                frmHelpX.HelpFilesLocation = "Local server"
                            Else
                                frmHelpX.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish set HelpFile. Any other language leaves it
                            ' unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelpX.HelpFile = "11100_WorkOrdersNewEditDelete.html"
                                Case "Polish"
                                    frmHelpX.HelpFile = "11100_WorkOrdersNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            frmHelpX.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelpX.HelpFile = "11100_WorkOrdersNewEditDelete.html"
                                Case "Polish"
                                    frmHelpX.HelpFile = "11100_WorkOrdersNewEditDeletePOL.html"
                            End Select
                    End Select

                    frmHelpX.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.",
                                                "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' Process.Start hands the address or path to the shell. Again, only English and Polish
            ' open anything.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/11100_WorkOrdersNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/11100_WorkOrdersNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The file name is appended to HelpDirectoryLocal with no
                                ' separator, so that setting must already end with one.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "11100_WorkOrdersNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "11100_WorkOrdersNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub
    Private Sub dlgWorkOrderSelect_Load(sender As Object, e As EventArgs) Handles Me.Load

        '****************************************************************************************
        '**** VISUAL SETTINGS ADJUSTMENTS BECAUSE OF SCREEN RESOLUTION ***************************
        Dim formGraphics As Graphics = Me.CreateGraphics
        ' Each font is scaled by 100 / DpiX. For example, at 120 DPI a 9-point font becomes 9 *
        ' 100 / 120 = 7.5 points. At exactly 96 the scaling is skipped, because the same formula
        ' would enlarge fonts by about 4%.
        If formGraphics.DpiX <> 96 Then
            'Font size for COMMON CONTROLS

            Font = New Drawing.Font(Font.FontFamily, (Font.Size * 100 / formGraphics.DpiX))

            'FONT FOR SELECTED OTHER CONTROLS
            lblHeader.Font = New Drawing.Font(lblHeader.Font.FontFamily, (lblHeader.Font.Size * 100 / formGraphics.DpiX), FontStyle.Bold)
            cbtOK.Font = New Drawing.Font(cbtOK.Font.FontFamily, (cbtOK.Font.Size * 100 / formGraphics.DpiX))
            cbtCancel.Font = New Drawing.Font(cbtCancel.Font.FontFamily, (cbtCancel.Font.Size * 100 / formGraphics.DpiX))

            gridWorkOrders.Font = New Drawing.Font(gridWorkOrders.Font.FontFamily, (gridWorkOrders.Font.Size * 100 / formGraphics.DpiX))

            ' Grid columns keep their own header and cell appearance fonts, so each column is
            ' scaled separately from the grid's font.
            colPercentCompleted.AppearanceHeader.Font = New Drawing.Font(colPercentCompleted.AppearanceHeader.Font.FontFamily, (colPercentCompleted.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX))
            colPercentCompleted.AppearanceCell.Font = New Drawing.Font(colPercentCompleted.AppearanceCell.Font.FontFamily, (colPercentCompleted.AppearanceCell.Font.Size * 100 / formGraphics.DpiX))
            colWorkOrderNumber.AppearanceHeader.Font = New Drawing.Font(colWorkOrderNumber.AppearanceHeader.Font.FontFamily, (colWorkOrderNumber.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX))
            colWorkOrderNumber.AppearanceCell.Font = New Drawing.Font(colWorkOrderNumber.AppearanceCell.Font.FontFamily, (colWorkOrderNumber.AppearanceCell.Font.Size * 100 / formGraphics.DpiX))
            colContractorType.AppearanceHeader.Font = New Drawing.Font(colContractorType.AppearanceHeader.Font.FontFamily, (colContractorType.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX))
            colContractorType.AppearanceCell.Font = New Drawing.Font(colContractorType.AppearanceCell.Font.FontFamily, (colContractorType.AppearanceCell.Font.Size * 100 / formGraphics.DpiX))
            colWorkOrderTitle.AppearanceHeader.Font = New Drawing.Font(colWorkOrderTitle.AppearanceHeader.Font.FontFamily, (colWorkOrderTitle.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX))
            colWorkOrderTitle.AppearanceCell.Font = New Drawing.Font(colWorkOrderTitle.AppearanceCell.Font.FontFamily, (colWorkOrderTitle.AppearanceCell.Font.Size * 100 / formGraphics.DpiX))
            colDateDueBeginRescheduled.AppearanceHeader.Font = New Drawing.Font(colDateDueBeginRescheduled.AppearanceHeader.Font.FontFamily, (colDateDueBeginRescheduled.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX))
            colDateDueBeginRescheduled.AppearanceCell.Font = New Drawing.Font(colDateDueBeginRescheduled.AppearanceCell.Font.FontFamily, (colDateDueBeginRescheduled.AppearanceCell.Font.Size * 100 / formGraphics.DpiX))
            colDateDueEndRescheduled.AppearanceHeader.Font = New Drawing.Font(colDateDueEndRescheduled.AppearanceHeader.Font.FontFamily, (colDateDueEndRescheduled.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX))
            colDateDueEndRescheduled.AppearanceCell.Font = New Drawing.Font(colDateDueEndRescheduled.AppearanceCell.Font.FontFamily, (colDateDueEndRescheduled.AppearanceCell.Font.Size * 100 / formGraphics.DpiX))
            mycolRescheduling.AppearanceHeader.Font = New Drawing.Font(mycolRescheduling.AppearanceHeader.Font.FontFamily, (mycolRescheduling.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX))
            mycolRescheduling.AppearanceCell.Font = New Drawing.Font(mycolRescheduling.AppearanceCell.Font.FontFamily, (mycolRescheduling.AppearanceCell.Font.Size * 100 / formGraphics.DpiX))
            colIncharged.AppearanceHeader.Font = New Drawing.Font(colIncharged.AppearanceHeader.Font.FontFamily, (colIncharged.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX))
            colIncharged.AppearanceCell.Font = New Drawing.Font(colIncharged.AppearanceCell.Font.FontFamily, (colIncharged.AppearanceCell.Font.Size * 100 / formGraphics.DpiX))
            colComponentNumber.AppearanceHeader.Font = New Drawing.Font(colComponentNumber.AppearanceHeader.Font.FontFamily, (colComponentNumber.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX))
            colComponentNumber.AppearanceCell.Font = New Drawing.Font(colComponentNumber.AppearanceCell.Font.FontFamily, (colComponentNumber.AppearanceCell.Font.Size * 100 / formGraphics.DpiX))
            colGeneralDepartment.AppearanceHeader.Font = New Drawing.Font(colGeneralDepartment.AppearanceHeader.Font.FontFamily, (colGeneralDepartment.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX))
            colGeneralDepartment.AppearanceCell.Font = New Drawing.Font(colGeneralDepartment.AppearanceCell.Font.FontFamily, (colGeneralDepartment.AppearanceCell.Font.Size * 100 / formGraphics.DpiX))

            ' The border style is FixedDialog on both branches, so the DPI test affects fonts
            ' only.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object from CreateGraphics is disposed once its DpiX has been read.
        formGraphics.Dispose()

    End Sub
End Class
