''' <summary>
''' Shows a vessel's requisition orders in a DevExpress grid and opens the focused one in a
''' view-only dialog. A constructor builds the order list, either for the whole vessel or filtered
''' by a component or part number, while a wait form is shown. Load then scales fonts for the screen
''' DPI, binds the list, closes the wait form and sets up the buttons. Focus changes keep
''' SelectedRequisitionOrderItemStamp in step with the grid and copy it into this form's entry in
''' frmZALVINIA.ZALVINIA.Frames, keyed by "LOGRO" plus the vessel stamp, and viewing is enabled only
''' while that stamp is non-empty. Dialogs opened from here are owned by the form, and it refuses to
''' close while any of them is open.
''' </summary>
Public Class frmLogRequisitionOrders
    'COMMON
    Public flagCanClose As Boolean = False
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' Component or part number given to the filtering constructor; when non-empty,
    ''' procViewRequisitionOrder passes it on to the order dialog.
    ''' </summary>
    Public flagPartNumber As String = ""
    ''' <summary>
    ''' Stamp of the focused order, or empty when none; it drives procSetUpButtons and is mirrored
    ''' into the frame's gridRequisitionOrders selected key.
    ''' </summary>
    Public SelectedRequisitionOrderItemStamp As String = ""
    ''' <summary>
    ''' RTF header and footer handed to the print header/footer dialog; both start empty in this
    ''' form.
    ''' </summary>
    Public strRtfHeader As String = ""
    Public strRtfFooter As String = ""
    Private Vessel As clsVessel
    ''' <summary>
    ''' Bound directly as the grid's data source, so the grid's list-source and data-source row
    ''' indexes index straight into this list.
    ''' </summary>
    Private RequisitionOrderList As clsRORequisitionOrderHeaderList
    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager
    'METHODS
    Public Sub New(ByRef relVessel As clsVessel)

        ' Ten wywołanie jest wymagane dla projektanta.
        InitializeComponent()
        ' The stored form size is applied here and again in Load after the fonts have been
        ' replaced.
        Call GetFormSize(Me, False)
        flagCanClose = True

        ' Dodaj wszelkie inne inicjatory po wywołaniu składnika InitializeComponent().
        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - requisition orders log"

        ' The wait form opened here stays up while the list is built and is closed only at the end
        ' of Load, after the data is bound.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        RequisitionOrderList = New clsRORequisitionOrderHeaderList(Vessel, False)
    End Sub
    ''' <summary>
    ''' Same setup as the other constructor, but the list is filtered: IsPart False builds it from a
    ''' component number, True from a part number, each through a different list constructor.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByVal relComponentNumber As String, IsPart As Boolean)

        ' Ten wywołanie jest wymagane dla projektanta.
        InitializeComponent()
        Call GetFormSize(Me, False)
        flagCanClose = True
        ' Kept for either filter kind and later passed to the view dialog.
        flagPartNumber = relComponentNumber

        ' Dodaj wszelkie inne inicjatory po wywołaniu składnika InitializeComponent().
        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - requisition orders log"

        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        Select Case IsPart
            Case False
                RequisitionOrderList = New clsRORequisitionOrderHeaderList(relComponentNumber, relVessel, True, False)
            Case True
                RequisitionOrderList = New clsRORequisitionOrderHeaderList(Vessel, True, relComponentNumber, False)
        End Select

    End Sub

    ' FORMS
    Private Sub frmLogRequisitionOrders_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Repaints the main form whenever this window loses activation.
        Call frmZALVINIA.Refresh()
    End Sub
    Private Sub frmLogRequisitionOrders_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Call SaveFormSize(Me, Nothing)
        ' Releases this form's frame slot; the key must match the "LOGRO" plus vessel stamp key
        ' used when the grid selection is recorded.
        Call frmZALVINIA.ZALVINIA.ManageFrame("Close", "LOGRO" & Vessel.ItemStamp, 1, "View")
    End Sub
    Private Sub frmLogRequisitionOrders_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' View dialogs and the print header/footer dialog are owned by this form, so closing is
        ' cancelled while any of them is still open.
        If Me.OwnedForms.Count <> 0 Then e.Cancel = True
    End Sub
    Private Sub frmLogRequisitionOrders_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Dim g = CreateGraphics()
        ' Example: at 120 dpi a 9 pt form font becomes 9 × 96 / 120 = 7.2 pt, while the controls
        ' and grid columns below use 100 in place of 96, so a 9 pt column font becomes 7.5 pt.
        If g.DpiX <> 96 Then
            ' Non-standard dpi, scale fonts accordingly
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96.0F / g.DpiX)
            Me.popmnuRequisitionOrders.Font = New Font(Me.popmnuRequisitionOrders.Font.FontFamily, Me.popmnuRequisitionOrders.Font.Size * 96.0F / g.DpiX)
            Me.gboxOrders.Font = New Font(Me.gboxOrders.Font.FontFamily, Me.gboxOrders.Font.Size * 100.0F / g.DpiX)
            Me.cbtView.Font = New Font(Me.cbtView.Font.FontFamily, Me.cbtView.Font.Size * 100.0F / g.DpiX)
            Me.cbtClose.Font = New Font(Me.cbtClose.Font.FontFamily, Me.cbtClose.Font.Size * 100.0F / g.DpiX)
            Me.gridRequisitionOrders.Font = New Font(Me.gridRequisitionOrders.Font.FontFamily, Me.gridRequisitionOrders.Font.Size * 100.0F / g.DpiX)
            Me.colRequisitionOrderNumberRO.AppearanceHeader.Font = New Font(Me.colRequisitionOrderNumberRO.AppearanceHeader.Font.FontFamily, Me.colRequisitionOrderNumberRO.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            Me.colRequisitionOrderNumberRO.AppearanceCell.Font = New Font(Me.colRequisitionOrderNumberRO.AppearanceCell.Font.FontFamily, Me.colRequisitionOrderNumberRO.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            Me.colRequisitionOrderTitleRO.AppearanceHeader.Font = New Font(Me.colRequisitionOrderTitleRO.AppearanceHeader.Font.FontFamily, Me.colRequisitionOrderTitleRO.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            Me.colRequisitionOrderTitleRO.AppearanceCell.Font = New Font(Me.colRequisitionOrderTitleRO.AppearanceCell.Font.FontFamily, Me.colRequisitionOrderTitleRO.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            Me.colDateIssueRO.AppearanceHeader.Font = New Font(Me.colDateIssueRO.AppearanceHeader.Font.FontFamily, Me.colDateIssueRO.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            Me.colDateIssueRO.AppearanceCell.Font = New Font(Me.colDateIssueRO.AppearanceCell.Font.FontFamily, Me.colDateIssueRO.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            Me.colDateOrderRO.AppearanceHeader.Font = New Font(Me.colDateOrderRO.AppearanceHeader.Font.FontFamily, Me.colDateOrderRO.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            Me.colDateOrderRO.AppearanceCell.Font = New Font(Me.colDateOrderRO.AppearanceCell.Font.FontFamily, Me.colDateOrderRO.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            Me.mycolDateSendingRO.AppearanceHeader.Font = New Font(Me.mycolDateSendingRO.AppearanceHeader.Font.FontFamily, Me.mycolDateSendingRO.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            Me.mycolDateSendingRO.AppearanceCell.Font = New Font(Me.mycolDateSendingRO.AppearanceCell.Font.FontFamily, Me.mycolDateSendingRO.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            Me.colCreatedBySingatureRO.AppearanceHeader.Font = New Font(Me.colCreatedBySingatureRO.AppearanceHeader.Font.FontFamily, Me.colCreatedBySingatureRO.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            Me.colCreatedBySingatureRO.AppearanceCell.Font = New Font(Me.colCreatedBySingatureRO.AppearanceCell.Font.FontFamily, Me.colCreatedBySingatureRO.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            Me.colComponentNumberRO.AppearanceHeader.Font = New Font(Me.colComponentNumberRO.AppearanceHeader.Font.FontFamily, Me.colComponentNumberRO.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            Me.colComponentNumberRO.AppearanceCell.Font = New Font(Me.colComponentNumberRO.AppearanceCell.Font.FontFamily, Me.colComponentNumberRO.AppearanceCell.Font.Size * 100.0F / g.DpiX)
            Me.colGeneralDepartmentRO.AppearanceHeader.Font = New Font(Me.colGeneralDepartmentRO.AppearanceHeader.Font.FontFamily, Me.colGeneralDepartmentRO.AppearanceHeader.Font.Size * 100.0F / g.DpiX)
            Me.colGeneralDepartmentRO.AppearanceCell.Font = New Font(Me.colGeneralDepartmentRO.AppearanceCell.Font.FontFamily, Me.colGeneralDepartmentRO.AppearanceCell.Font.Size * 100.0F / g.DpiX)
        End If
        ' The Graphics object is needed only to read DpiX, so it is disposed as soon as scaling is
        ' done.
        g.Dispose()

        Call GetFormSize(Me, False)

        Call procGetData()

        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        ' Buttons are set up after procGetData, which fills SelectedRequisitionOrderItemStamp from
        ' the initially focused row.
        Call procSetUpButtons()
        flagLoadingData = False

    End Sub
    ''' <summary>
    ''' Binds the list and, if a row is focused after the refresh, records that order's stamp both
    ''' locally and in the frame's gridRequisitionOrders key; an exception during the lookup leaves
    ''' the stamp as it was.
    ''' </summary>
    Private Sub procGetData()

        gridRequisitionOrders.DataSource = RequisitionOrderList
        gridRequisitionOrders.MainView.RefreshData()

        If gviewMainView.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            Try
                SelectedRequisitionOrderItemStamp = RequisitionOrderList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("LOGRO" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = SelectedRequisitionOrderItemStamp
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' The View button and the ViewRequisitionOrder menu item depend only on whether a stamp is
    ''' selected; double-click checks cbtView.Enabled, so it follows the same rule.
    ''' </summary>
    Private Sub procSetUpButtons()
        If SelectedRequisitionOrderItemStamp = "" Then
            Me.cbtView.Enabled = False
            Me.popmnuRequisitionOrders.Items.Item("ViewRequisitionOrder").Enabled = False
        Else
            Me.cbtView.Enabled = True
            Me.popmnuRequisitionOrders.Items.Item("ViewRequisitionOrder").Enabled = True
        End If
    End Sub

    ' GRIDS
    Private Sub gviewMainView_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        ' Supplies values for the image and date columns that are not bound to list properties;
        ' e.ListSourceRowIndex indexes the bound list directly, and image numbers refer to
        ' positions in imlIML.
        If e.Column.FieldName = "mycolIsUrgent" And e.IsGetData = True Then
            If RequisitionOrderList.Item(e.ListSourceRowIndex).IsUrgent = True Then
                e.Value = Me.imlIML.Images.Item(7)
            Else
                e.Value = Me.imlIML.Images.Item(3)
            End If
        End If
        If e.Column.FieldName = "mycolStatusGeneral" And e.IsGetData = True Then
            Dim ROHeader As clsRORequisitionOrderHeader = RequisitionOrderList.Item(e.ListSourceRowIndex)
            ' Active orders take their image from the sending status, while Canceled and Filed
            ' have images of their own; any other combination sets no value and the cell stays
            ' empty.
            Select Case ROHeader.OrderStatus
                Case "Active"
                    Select Case ROHeader.SendingStatus
                        Case "Not sent"
                            e.Value = Me.imlIML.Images.Item(11)
                        Case "Sent"
                            e.Value = Me.imlIML.Images.Item(12)
                        Case "Sent fixed"
                            e.Value = Me.imlIML.Images.Item(15)
                    End Select
                Case "Canceled"
                    e.Value = Me.imlIML.Images.Item(13)
                Case "Filed"
                    e.Value = Me.imlIML.Images.Item(14)
            End Select
        End If
        If e.Column.FieldName = "mycolStatusCopleted" And e.IsGetData = True Then
            If RequisitionOrderList.Item(e.ListSourceRowIndex).ReceivingStatus = "Completed" Then
                e.Value = Me.imlIML.Images.Item(6)
            Else
                e.Value = Me.imlIML.Images.Item(5)

            End If
        End If
        ' Example: an order with SendingStatus "Not sent" shows "-", while one with "Sent fixed"
        ' shows DateSending as a short date.
        If e.Column.FieldName = "mycolDateSending" And e.IsGetData = True Then
            Dim ROHeader As clsRORequisitionOrderHeader = RequisitionOrderList.Item(e.ListSourceRowIndex)
            If ROHeader.SendingStatus = "Sent" Or ROHeader.SendingStatus = "Sent fixed" Then
                e.Value = ROHeader.DateSending.ToShortDateString
            Else
                e.Value = "-"
            End If
        End If
    End Sub
    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick
        If Me.cbtView.Enabled = True Then Call procViewRequisitionOrder()
    End Sub
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged

        ' Reads the stamp by data-source index or clears it when the index is invalid, then
        ' records it in the frame and refreshes the buttons.
        If gviewMainView.GetFocusedDataSourceRowIndex <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            SelectedRequisitionOrderItemStamp = RequisitionOrderList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedRequisitionOrderItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("LOGRO" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = SelectedRequisitionOrderItemStamp
        Call procSetUpButtons()

    End Sub

    ' TOOLBARS
    Private Sub gboxOrders_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxOrders.CustomButtonClick
        ' VisibleIndex 0 is the help button and 1 opens the print header/footer dialog.
        Select Case e.Button.Properties.VisibleIndex
            Case 0
                ' In help-viewer mode ManageFrame must grant a Help frame slot, and on-line help
                ' falls back to the local server when the connection test fails; the language
                ' picks the English or Polish page, and any other language leaves HelpFile unset.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            Dim ffrmHelp As New frmHelp
                            ffrmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            ffrmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                        ffrmHelp.HelpFilesLocation = "Local server"
                                    Else
                                        ffrmHelp.HelpFilesLocation = "On-line"
                                    End If
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            ffrmHelp.HelpFile = "10200_LogRequisitionOrders.html"
                                        Case "Polish"
                                            ffrmHelp.HelpFile = "10200_LogRequisitionOrdersPOL.html"
                                    End Select
                                Case "Local server"
                                    ffrmHelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            ffrmHelp.HelpFile = "10200_LogRequisitionOrders.html"
                                        Case "Polish"
                                            ffrmHelp.HelpFile = "10200_LogRequisitionOrdersPOL.html"
                                    End Select
                            End Select
                            ffrmHelp.Show()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    ' Web-browser mode hands the page path to Process.Start, which opens it with
                    ' the system's default handler, with no frame check or connection test.
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/10200_LogRequisitionOrders.html")
                                    Case "Polish"
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/10200_LogRequisitionOrdersPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "10200_LogRequisitionOrders.html")
                                    Case "Polish"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "10200_LogRequisitionOrdersPOL.html")
                                End Select
                        End Select
                End Select
            Case 1
                ' The wait cursor covers only construction of the dialog, and the previous cursor
                ' is restored before the dialog is shown.
                Dim PrevCursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                Dim ffrmDlgPrintHeaderFooter As New dlgPrintHeaderFooter("LogRequisitionOrders", strRtfHeader, strRtfFooter, Vessel.VesselStatus.DBLanguage)
                Cursor.Current = PrevCursor
                ' Show(Me) makes the dialog owned by this form, which holds off FormClosing until
                ' it is closed.
                ffrmDlgPrintHeaderFooter.Show(Me)
        End Select
    End Sub

    ' CONTROLS 
    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub
    Private Sub cbtView_Click(sender As Object, e As EventArgs) Handles cbtView.Click
        Call procViewRequisitionOrder()
    End Sub
    Private Sub ViewRequisitionOrder_Click(sender As Object, e As EventArgs) Handles ViewRequisitionOrder.Click
        Call procViewRequisitionOrder()
    End Sub
    ''' <summary>
    ''' Re-reads the focused row instead of relying on the stored stamp, writes it to the frame,
    ''' then asks ManageFrame for a RODLG slot for this vessel.
    ''' </summary>
    Private Sub procViewRequisitionOrder()
        If gviewMainView.GetFocusedDataSourceRowIndex <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            SelectedRequisitionOrderItemStamp = RequisitionOrderList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedRequisitionOrderItemStamp = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("LOGRO" & Vessel.ItemStamp).ItemSelectedKeys("gridRequisitionOrders").ItemKey = SelectedRequisitionOrderItemStamp
        Dim AllowedOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "RODLG" & Vessel.ItemStamp, 1, "View")
        ' When the RODLG frame has exactly one opened instance and no selected keys, a gridROItems
        ' key with an empty value is seeded; this runs before AllowedOpen is checked.
        If frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridROItems", New modCls.clsItemSelectedKey("gridROItems", "", False))
        End If
        If AllowedOpen = True Then
            ' The header is loaded from the selected stamp, and the dialog opens in "View" mode
            ' with "RequisitionOrdersLog" as its caller, receiving the part or component number
            ' only when flagPartNumber is non-empty.
            Dim ROHeader As New clsRORequisitionOrderHeader(Vessel, SelectedRequisitionOrderItemStamp, True, False)
            If flagPartNumber <> "" Then
                Dim dlgRequisitionOrder As New dlgRequisitionOrderNewEdit(ROHeader, Vessel, flagPartNumber, "View", "RequisitionOrdersLog")
                ' Setting Owner ties the dialog to this form's closing rule in FormClosing.
                dlgRequisitionOrder.Owner = Me
                dlgRequisitionOrder.Show()
            Else
                Dim dlgRequisitionOrder As New dlgRequisitionOrderNewEdit(ROHeader, Vessel, "View", "RequisitionOrdersLog")
                dlgRequisitionOrder.Owner = Me
                dlgRequisitionOrder.Show()
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
