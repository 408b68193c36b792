' Lists a vessel's work orders in a DevExpress grid and lets the user open the focused one
' read-only. A constructor builds the clsWOWorkOrderHeaderList for the whole vessel, one component
' or one job while the WaitF splash form is shown; Load then scales fonts, binds the list, closes
' the splash and enables or disables the View controls. The focused row's ItemStamp is kept in
' SelectedWorkOrderItemStamp and copied into the frmZALVINIA frame keyed "LOGWO" plus the vessel's
' ItemStamp, which FormClosed later closes. The work order and print dialogs are owned by this
' form, and FormClosing refuses to close while any owned form remains.
Option Explicit On
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Public Class frmLogWorkOrders

    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Set to True in both constructors before InitializeComponent and cleared only as the last
    ''' step of Load, so it is True for the whole construction and loading sequence.
    ''' </summary>
    Public flagLoadingData As Boolean = False

    ''' <summary>
    ''' ItemStamp of the focused work order; an empty string means no row is focused, and
    ''' procSetUpButtons disables viewing in that case.
    ''' </summary>
    Public SelectedWorkOrderItemStamp As String = ""

    ''' <summary>
    ''' Header and footer text handed, together with strRtfFooter, to dlgPrintHeaderFooter when the
    ''' print button is clicked; both start empty.
    ''' </summary>
    Public strRtfHeader As String = ""
    Public strRtfFooter As String = ""

    Private Vessel As clsVessel
    ''' <summary>
    ''' Data source of gridWorkOrders; the unbound-column and focus handlers index it by data source
    ''' row index, so it must be the same list the grid is bound to.
    ''' </summary>
    Private WorkOrderList As clsWOWorkOrderHeaderList

    Private tempWaitFormManager As SplashScreenManager = New SplashScreenManager()


    ''' <summary>
    ''' Opens the log for every work order of the vessel.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel)

        ' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        GetFormSize(Me, False)
        flagCanClose = True

        Vessel = relVessel

        Me.Text = Vessel.VesselName & " - work orders log"

        ' The splash stays up through list construction and data binding; Load closes it after
        ' procGetData.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        WorkOrderList = New clsWOWorkOrderHeaderList(Vessel, False)

    End Sub

    ''' <summary>
    ''' Opens the log filtered to one component or one job; an empty string means that filter is not
    ''' used.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByVal relComponentNumber As String, ByVal relJobNumber As String)

        ' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        GetFormSize(Me, False)
        flagCanClose = True

        Vessel = relVessel

        SplashScreenManager.ShowForm(Me, GetType(WaitF))


        If relComponentNumber <> "" Then
            Me.Text = Vessel.VesselName & " - work orders log for component"
            WorkOrderList = New clsWOWorkOrderHeaderList(Vessel, relComponentNumber, True, False)
        End If

        ' Checked after the component test, so when both numbers are given the job list and the
        ' job title replace the component ones.
        If relJobNumber <> "" Then
            Me.Text = Vessel.VesselName & " - work orders log for job"
            WorkOrderList = New clsWOWorkOrderHeaderList(Vessel, relJobNumber, False)
        End If

    End Sub

    Private Sub frmLogWorkOrders_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Forces the main form to repaint when this window loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmLogWorkOrders_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)

        ' Releases the frame registration under the same "LOGWO" key that the selection handlers
        ' write the selected ItemStamp into.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "LOGWO" & Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmLogWorkOrders_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The work order dialog and the print dialog are shown with this form as owner, so the log
        ' cannot close while either is still open.
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmLogWorkOrders_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim graphics As System.Drawing.Graphics = Me.CreateGraphics()

        ' Fonts are rescaled only off 96 DPI. The form and popup menu use 96/DpiX, so at 120 DPI a
        ' 9-point font becomes 9*96/120 = 7.2; the group box, buttons, grid and column appearances
        ' use 100/DpiX, so a 9-point font there becomes 7.5.
        If graphics.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96 / graphics.DpiX)
            popmnuWorkOrders.Font = New Font(popmnuWorkOrders.Font.FontFamily, popmnuWorkOrders.Font.Size * 96 / graphics.DpiX)
            gboxWorkOrders.Font = New Font(gboxWorkOrders.Font.FontFamily, gboxWorkOrders.Font.Size * 100 / graphics.DpiX)
            cbtView.Font = New Font(cbtView.Font.FontFamily, cbtView.Font.Size * 100 / graphics.DpiX)
            cbtClose.Font = New Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / graphics.DpiX)
            gridWorkOrders.Font = New Font(gridWorkOrders.Font.FontFamily, gridWorkOrders.Font.Size * 100 / graphics.DpiX)
            colPercentCompleted.AppearanceHeader.Font = New Font(colPercentCompleted.AppearanceHeader.Font.FontFamily, colPercentCompleted.AppearanceHeader.Font.Size * 100 / graphics.DpiX)
            colPercentCompleted.AppearanceCell.Font = New Font(colPercentCompleted.AppearanceCell.Font.FontFamily, colPercentCompleted.AppearanceCell.Font.Size * 100 / graphics.DpiX)
            colWorkOrderNumber.AppearanceHeader.Font = New Font(colWorkOrderNumber.AppearanceHeader.Font.FontFamily, colWorkOrderNumber.AppearanceHeader.Font.Size * 100 / graphics.DpiX)
            colWorkOrderNumber.AppearanceCell.Font = New Font(colWorkOrderNumber.AppearanceCell.Font.FontFamily, colWorkOrderNumber.AppearanceCell.Font.Size * 100 / graphics.DpiX)
            colContractorType.AppearanceHeader.Font = New Font(colContractorType.AppearanceHeader.Font.FontFamily, colContractorType.AppearanceHeader.Font.Size * 100 / graphics.DpiX)
            colContractorType.AppearanceCell.Font = New Font(colContractorType.AppearanceCell.Font.FontFamily, colContractorType.AppearanceCell.Font.Size * 100 / graphics.DpiX)
            colWorkOrderTitle.AppearanceHeader.Font = New Font(colWorkOrderTitle.AppearanceHeader.Font.FontFamily, colWorkOrderTitle.AppearanceHeader.Font.Size * 100 / graphics.DpiX)
            colWorkOrderTitle.AppearanceCell.Font = New Font(colWorkOrderTitle.AppearanceCell.Font.FontFamily, colWorkOrderTitle.AppearanceCell.Font.Size * 100 / graphics.DpiX)
            colDateDueBeginRescheduled.AppearanceHeader.Font = New Font(colDateDueBeginRescheduled.AppearanceHeader.Font.FontFamily, colDateDueBeginRescheduled.AppearanceHeader.Font.Size * 100 / graphics.DpiX)
            colDateDueBeginRescheduled.AppearanceCell.Font = New Font(colDateDueBeginRescheduled.AppearanceCell.Font.FontFamily, colDateDueBeginRescheduled.AppearanceCell.Font.Size * 100 / graphics.DpiX)
            colDateDueEndRescheduled.AppearanceHeader.Font = New Font(colDateDueEndRescheduled.AppearanceHeader.Font.FontFamily, colDateDueEndRescheduled.AppearanceHeader.Font.Size * 100 / graphics.DpiX)
            colDateDueEndRescheduled.AppearanceCell.Font = New Font(colDateDueEndRescheduled.AppearanceCell.Font.FontFamily, colDateDueEndRescheduled.AppearanceCell.Font.Size * 100 / graphics.DpiX)
            mycolRescheduling.AppearanceHeader.Font = New Font(mycolRescheduling.AppearanceHeader.Font.FontFamily, mycolRescheduling.AppearanceHeader.Font.Size * 100 / graphics.DpiX)
            mycolRescheduling.AppearanceCell.Font = New Font(mycolRescheduling.AppearanceCell.Font.FontFamily, mycolRescheduling.AppearanceCell.Font.Size * 100 / graphics.DpiX)
            colIncharged.AppearanceHeader.Font = New Font(colIncharged.AppearanceHeader.Font.FontFamily, colIncharged.AppearanceHeader.Font.Size * 100 / graphics.DpiX)
            colIncharged.AppearanceCell.Font = New Font(colIncharged.AppearanceCell.Font.FontFamily, colIncharged.AppearanceCell.Font.Size * 100 / graphics.DpiX)
            colComponentNumber.AppearanceHeader.Font = New Font(colComponentNumber.AppearanceHeader.Font.FontFamily, colComponentNumber.AppearanceHeader.Font.Size * 100 / graphics.DpiX)
            colComponentNumber.AppearanceCell.Font = New Font(colComponentNumber.AppearanceCell.Font.FontFamily, colComponentNumber.AppearanceCell.Font.Size * 100 / graphics.DpiX)
            colGeneralDepartment.AppearanceHeader.Font = New Font(colGeneralDepartment.AppearanceHeader.Font.FontFamily, colGeneralDepartment.AppearanceHeader.Font.Size * 100 / graphics.DpiX)
            colGeneralDepartment.AppearanceCell.Font = New Font(colGeneralDepartment.AppearanceCell.Font.FontFamily, colGeneralDepartment.AppearanceCell.Font.Size * 100 / graphics.DpiX)
        End If

        ' Graphics objects from CreateGraphics hold a device context and must be disposed
        ' explicitly.
        graphics.Dispose()

        GetFormSize(Me, False)

        ' Binding has to happen before the splash closes and before procSetUpButtons, because the
        ' button state depends on the selection that procGetData records.
        procGetData()

        SplashScreenManager.CloseForm()

        procSetUpButtons()

        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Binds the list and records the initially focused row as the current selection, both locally
    ''' and in the frame's selected-key entry for gridWorkOrders.
    ''' </summary>
    Private Sub procGetData()
        gridWorkOrders.DataSource = WorkOrderList
        gridWorkOrders.MainView.RefreshData()
        ' Integer.MinValue is the DevExpress invalid row handle, meaning the grid has no focused
        ' row, for example when the list is empty.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                ' Any exception while reading the row or writing the frame key is caught and
                ' ignored, leaving the selection empty and loading free to continue.
                SelectedWorkOrderItemStamp = WorkOrderList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("LOGWO" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = SelectedWorkOrderItemStamp
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' View is enabled only when a work order is selected; the double-click handler also checks
    ''' cbtView.Enabled, so this single test governs the button, the popup item and double-click.
    ''' </summary>
    Private Sub procSetUpButtons()
        If SelectedWorkOrderItemStamp = "" Then
            cbtView.Enabled = False
            popmnuWorkOrders.Items("ViewWorkOrder").Enabled = False
        Else
            cbtView.Enabled = True
            popmnuWorkOrders.Items("ViewWorkOrder").Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Supplies values for the unbound columns from the row's work order, looked up by
    ''' ListSourceRowIndex so sorting and filtering in the view do not shift rows; only read
    ''' requests (IsGetData) are handled.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData

        ' Urgent work orders show image 9 and all others image 3.
        If e.Column.FieldName = "mycolUrgency" And e.IsGetData = True Then
            If WorkOrderList(e.ListSourceRowIndex).IsUrgent = True Then
                e.Value = imlIML.Images(9)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If

        ' Completion chooses image 6 or 5; a canceled status is tested afterwards and replaces
        ' either choice with image 10.
        If e.Column.FieldName = "mycolStatusCompletion" And e.IsGetData = True Then
            Dim ItemSelected As clsWOWorkOrderHeader = WorkOrderList(e.ListSourceRowIndex)
            If ItemSelected.StatusCompletion = "Completed" Then
                e.Value = imlIML.Images(6)
            Else
                e.Value = imlIML.Images(5)
            End If

            If ItemSelected.StatusGeneral = "Canceled" Then
                e.Value = imlIML.Images(10)
            End If
        End If

        ' Builds "begin/end" from the rescheduling counts with "-" for zero: begin 2 and end 0
        ' gives "2/-", both zero give "-/-".
        If e.Column.FieldName = "mycolRescheduling" And e.IsGetData = True Then
            Dim ItemSelected As clsWOWorkOrderHeader = WorkOrderList(e.ListSourceRowIndex)
            Dim strRescheduling As String = ""
            If ItemSelected.ReschedulingBegin <> 0 Then
                strRescheduling = ItemSelected.ReschedulingBegin.ToString & "/"
            Else
                strRescheduling = "-/"
            End If

            If ItemSelected.ReschedulingEnd <> 0 Then
                strRescheduling &= ItemSelected.ReschedulingEnd.ToString
            Else
                strRescheduling &= "-"
            End If

            e.Value = strRescheduling
        End If

    End Sub


    ''' <summary>
    ''' Opens the focused work order only when viewing is enabled, that is when a selection exists.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gviewMainView.DoubleClick
        If cbtView.Enabled = True Then
            procViewWorkOrder()
        End If
    End Sub

    ''' <summary>
    ''' Keeps SelectedWorkOrderItemStamp, the frame's selected key and the button state in step with
    ''' the focused row.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedWorkOrderItemStamp = WorkOrderList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedWorkOrderItemStamp = ""
        End If
        ' Unlike procGetData this write has no error handling, so the "LOGWO" frame and its
        ' gridWorkOrders key must exist whenever focus changes.
        frmZALVINIA.ZALVINIA.Frames("LOGWO" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = SelectedWorkOrderItemStamp
        procSetUpButtons()
    End Sub

    Private Sub gboxWorkOrders_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxWorkOrders.CustomButtonClick
        ' The group box's custom buttons are told apart by visible index: 0 opens help for this
        ' form, 1 opens the print header and footer dialog.
        Select Case e.Button.Properties.VisibleIndex
            Case 0
                ' The "Help viewer" setting uses the in-program frmHelp window; "Web browser"
                ' hands the page to the system's default handler through Process.Start.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' ManageFrame returns False when no further help window may be opened, and
                        ' the user is told so instead.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim fHelpTool As New frmHelp
                            fHelpTool.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            fHelpTool.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' For on-line help the viewer falls back to the local server
                                    ' when the connection test fails; the web browser path below
                                    ' makes no such test.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                        fHelpTool.HelpFilesLocation = "Local server"
                                    Else
                                        fHelpTool.HelpFilesLocation = "On-line"
                                    End If
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            fHelpTool.HelpFile = "11200_LogWorkOrders.html"
                                        Case "Polish"
                                            fHelpTool.HelpFile = "11200_LogWorkOrdersPOL.html"
                                    End Select
                                Case "Local server"
                                    fHelpTool.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            fHelpTool.HelpFile = "11200_LogWorkOrders.html"
                                        Case "Polish"
                                            fHelpTool.HelpFile = "11200_LogWorkOrdersPOL.html"
                                    End Select
                            End Select
                            fHelpTool.Show()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/11200_LogWorkOrders.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/11200_LogWorkOrdersPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "11200_LogWorkOrders.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "11200_LogWorkOrdersPOL.html")
                                End Select
                        End Select
                End Select
            ' The wait cursor covers only building the dialog and is restored before Show, so it
            ' is not left set while the dialog is open.
            Case 1
                Dim hcsr As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Dim fPrintHeaderFooter As dlgPrintHeaderFooter = New dlgPrintHeaderFooter("LogWorkOrders", strRtfHeader, strRtfFooter, Vessel.VesselStatus.DBLanguage)
                System.Windows.Forms.Cursor.Current = hcsr
                ' Showing with this form as owner keeps the dialog in OwnedForms, which blocks
                ' closing the log until it is gone.
                fPrintHeaderFooter.Show(Me)
        End Select
    End Sub

    Private Sub cbtClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub

    Private Sub cbtView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtView.Click
        procViewWorkOrder()
    End Sub

    Private Sub ViewWorkOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewWorkOrder.Click
        procViewWorkOrder()
    End Sub

    ''' <summary>
    ''' Shared by the View button, the popup item and double-click; it re-reads the focused row so
    ''' the stamp passed to the dialog matches the grid at the moment of the request.
    ''' </summary>
    Private Sub procViewWorkOrder()
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedWorkOrderItemStamp = WorkOrderList(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedWorkOrderItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("LOGWO" & Vessel.ItemStamp).ItemSelectedKeys("gridWorkOrders").ItemKey = SelectedWorkOrderItemStamp

        ' The dialog frame is keyed "WODLG" plus the vessel's ItemStamp; when ManageFrame refuses
        ' to open it, only a message is shown and no work order is loaded.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WODLG" & Vessel.ItemStamp, 2, "View") Then
            ' The header is loaded afresh by ItemStamp rather than taken from WorkOrderList, and
            ' the dialog receives it in "View" mode.
            Dim fWorkOrder As clsWOWorkOrderHeader = New clsWOWorkOrderHeader(Vessel, SelectedWorkOrderItemStamp, True, False)
            Dim fWorkOrderEdit As New dlgWorkOrderNewEdit(fWorkOrder, Vessel, "View", "WorkOrdersLog")
            ' Setting Owner puts the dialog in OwnedForms, which FormClosing checks before letting
            ' the log close.
            fWorkOrderEdit.Owner = Me
            fWorkOrderEdit.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
End Class
