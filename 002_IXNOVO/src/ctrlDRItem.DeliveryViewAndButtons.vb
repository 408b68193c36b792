' Drives the buttons and grid clicks of one daily-report item. Grid clicks open read-only dialogs
' for fuel or oil deliveries, fuel or oil surveys, stoppages and documents. The new, edit and
' delete buttons pass each selected row's stamp to the matching proc method, but only after the
' item has been saved. The view dialogs get their time window from the item's begin and end date
' labels plus the "hh:mm" text of its From and To hour labels. The rest covers help, saving the
' splitter position, change logging, scrolling up to the header, the info dialogs and the fuel
' totals report.
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.DataGridViewAutoSizeColumnMode
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports System.Math
Imports DevExpress.XtraEditors.Repository
Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Opens the fuel delivery dialog in "View" mode for one delivery stamp. The owning vessel
    ''' comes from the parent form, and the allowed time window comes from the labels. Any exception
    ''' ends in the same info message, whether the parent is not a frmVessel or a label cannot be
    ''' parsed.
    ''' </summary>
    Private Sub procViewFuelDelivery(ByVal DeliveryItemStamp As String)
        Try
            MyVessel = TryCast(ParentForm, frmVessel)
            Dim frmFuelDeliveryNewEdit As New dlgFuelDeliveryNewEdit
            With frmFuelDeliveryNewEdit
                .flagDeliveryItemStamp = DeliveryItemStamp
                .flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                .flagOpenMode = "View"
                ' The hour label is read as "hh:mm": characters 0–1 give the hours and 3–4 the
                ' minutes. For example, "06:45" adds 6 hours and 45 minutes to the begin date,
                ' which is midnight if the label holds only a date. Text shorter than five
                ' characters throws and is caught below.
                .flagDateInitial = CDate(lblMADateBegin.Text).AddHours(CDbl(lblMAFromUTC.Text.Substring(0, 2))).AddMinutes(CDbl(lblMAFromUTC.Text.Substring(3, 2)))
                .flagDateFinal = CDate(lblMADateEnd.Text).AddHours(CDbl(lblMAToUTC.Text.Substring(0, 2))).AddMinutes(CDbl(lblMAToUTC.Text.Substring(3, 2)))
                ' ShowDialog blocks until the user closes the dialog, so Dispose runs only
                ' afterwards on the same instance held by the With block.
                .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            XtraMessageBox.Show("Can't open delivery windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the fuel delivery viewer, but it opens the oil delivery dialog; the stamp,
    ''' vessel, mode and window are set the same way.
    ''' </summary>
    Private Sub procViewOilDelivery(ByVal DeliveryItemStamp As String)
        Try
            MyVessel = TryCast(ParentForm, frmVessel)
            Dim frmOilDeliveryNewEdit As New dlgOilDeliveryNewEdit
            With frmOilDeliveryNewEdit
                .flagDeliveryItemStamp = DeliveryItemStamp
                .flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                .flagOpenMode = "View"
                .flagDateInitial = CDate(lblMADateBegin.Text).AddHours(CDbl(lblMAFromUTC.Text.Substring(0, 2))).AddMinutes(CDbl(lblMAFromUTC.Text.Substring(3, 2)))
                .flagDateFinal = CDate(lblMADateEnd.Text).AddHours(CDbl(lblMAToUTC.Text.Substring(0, 2))).AddMinutes(CDbl(lblMAToUTC.Text.Substring(3, 2)))
                .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            XtraMessageBox.Show("Can't open delivery windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Survey viewer. Unlike the delivery viewers, it also sets flagOpenFrom to "DRItem" before the
    ''' window flags are filled.
    ''' </summary>
    Private Sub procViewFuelSurvey(ByVal SurveyItemStamp As String)
        Try
            MyVessel = TryCast(ParentForm, frmVessel)
            Dim frmFuelSurveyNewEdit As New dlgFuelSurveyNewEdit
            With frmFuelSurveyNewEdit
                .flagSurveyItemStamp = SurveyItemStamp
                .flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                .flagOpenFrom = "DRItem"
                .flagOpenMode = "View"
                .flagDateInitial = CDate(lblMADateBegin.Text).AddHours(CDbl(lblMAFromUTC.Text.Substring(0, 2))).AddMinutes(CDbl(lblMAFromUTC.Text.Substring(3, 2)))
                .flagDateFinal = CDate(lblMADateEnd.Text).AddHours(CDbl(lblMAToUTC.Text.Substring(0, 2))).AddMinutes(CDbl(lblMAToUTC.Text.Substring(3, 2)))
                .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            XtraMessageBox.Show("Can't open survey windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Oil counterpart of procViewFuelSurvey, with the same flags, the same window parsing and the
    ''' same catch-all message.
    ''' </summary>
    Private Sub procViewOilSurvey(ByVal SurveyItemStamp As String)
        Try
            MyVessel = TryCast(ParentForm, frmVessel)
            Dim frmOilSurveyNewEdit As New dlgOilSurveyNewEdit
            With frmOilSurveyNewEdit
                .flagSurveyItemStamp = SurveyItemStamp
                .flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                .flagOpenFrom = "DRItem"
                .flagOpenMode = "View"
                .flagDateInitial = CDate(lblMADateBegin.Text).AddHours(CDbl(lblMAFromUTC.Text.Substring(0, 2))).AddMinutes(CDbl(lblMAFromUTC.Text.Substring(3, 2)))
                .flagDateFinal = CDate(lblMADateEnd.Text).AddHours(CDbl(lblMAToUTC.Text.Substring(0, 2))).AddMinutes(CDbl(lblMAToUTC.Text.Substring(3, 2)))
                .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            XtraMessageBox.Show("Can't open survey windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a stoppage read-only. Instead of the two-sided label window, it gets a single
    ''' timestamp: this item's DateEnd plus its "hh:mm" HourEnd. These are looked up in the vessel's
    ''' DRItems collection by this control's DRItemItemStamp.
    ''' </summary>
    Private Sub procViewStoppage(ByVal StoppageItemStamp As String)
        Try
            MyVessel = TryCast(ParentForm, frmVessel)
            Dim frmStoppageNewEdit As New dlgDRStoppageNewEdit
            With frmStoppageNewEdit
                .flagOpenFrom = "DRItem"
                .flagOpenMode = "View"
                .flagDRItemItemStamp = DRItemItemStamp
                .flagDRStoppageItemStamp = StoppageItemStamp
                .flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                ' The same collection entry is looked up three times. Any failure in the lookup or
                ' in the Substring/CDbl parsing falls into the catch below.
                .flagDRStoppageDateTime = CDate(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).DateEnd).AddHours(CDbl(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).HourEnd.Substring(0, 2))).AddMinutes(CDbl(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).HourEnd.Substring(3, 2)))
                .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            XtraMessageBox.Show("Can't open stoppage window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' DRItemIsNew must be False, meaning the item has already been saved, before any delivery,
    ''' survey or stoppage can be added. Otherwise only a message is shown.
    ''' </summary>
    Private Sub cbtNewDelivery_Click(sender As Object, e As EventArgs) Handles cbtNewDelivery.Click
        If DRItemIsNew = False Then
            procNewDelivery()
        Else
            XtraMessageBox.Show("Daily report not updated. Can't open delivery windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub cbtEditDelivery_Click(sender As Object, e As EventArgs) Handles cbtEditDelivery.Click
        If DRItemIsNew = False Then
            ' Deliveries and surveys share the dbgDeliveries grid. Column 0 holds the record
            ' stamp, column 1 the kind ("Delivery" or "Survey") and column 2 the product ("Fuel"
            ' or "Oil").
            For Each dbgRow As DataGridViewRow In dbgDeliveries.SelectedRows
                ' Selected is tested first, so AndAlso only reads the cells of selected rows.
                ' Every row selected at the click is handled, one dialog or delete per row, though
                ' each one refills the grid. Rows whose column 2 is neither "Fuel" nor "Oil" are
                ' skipped without a message.
                If dbgRow.Selected = True AndAlso dbgRow.Cells(1).Value.ToString = "Delivery" Then
                    Select Case dbgRow.Cells(2).Value.ToString
                        Case "Fuel"
                            procEditFuelDelivery(dbgRow.Cells(0).Value.ToString())
                        Case "Oil"
                            procEditOilDelivery(dbgRow.Cells(0).Value.ToString())
                    End Select
                End If
            Next
        Else
            XtraMessageBox.Show("Daily report not updated. Can't open delivery windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Same row filter and dispatch as the edit button, but each matching row is passed to the fuel
    ''' or oil delete procedure instead.
    ''' </summary>
    Private Sub cbtDeleteDelivery_Click(sender As Object, e As EventArgs) Handles cbtDeleteDelivery.Click
        If DRItemIsNew = False Then
            For Each dbgRow As DataGridViewRow In dbgDeliveries.SelectedRows
                If dbgRow.Selected = True AndAlso dbgRow.Cells(1).Value.ToString = "Delivery" Then
                    Select Case dbgRow.Cells(2).Value.ToString
                        Case "Fuel"
                            procDeleteFuelDelivery(dbgRow.Cells(0).Value.ToString())
                        Case "Oil"
                            procDeleteOilDelivery(dbgRow.Cells(0).Value.ToString())
                    End Select
                End If
            Next
        Else
            XtraMessageBox.Show("Daily report not updated. Can't open delivery windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cbtNewSurvey_Click(sender As Object, e As EventArgs) Handles cbtNewSurvey.Click
        If DRItemIsNew = False Then
            procNewSurvey()
        Else
            XtraMessageBox.Show("Daily report not updated. Can't open survey windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Filters the shared grid on "Survey" in column 1, so any selected delivery rows are ignored
    ''' here. The same applies the other way round in the delivery handlers.
    ''' </summary>
    Private Sub cbtEditSurvey_Click(sender As Object, e As EventArgs) Handles cbtEditSurvey.Click
        If DRItemIsNew = False Then
            For Each dbgRow As DataGridViewRow In dbgDeliveries.SelectedRows
                If dbgRow.Selected = True AndAlso dbgRow.Cells(1).Value.ToString = "Survey" Then
                    Select Case dbgRow.Cells(2).Value.ToString
                        Case "Fuel"
                            procEditFuelSurvey(dbgRow.Cells(0).Value.ToString())
                        Case "Oil"
                            procEditOilSurvey(dbgRow.Cells(0).Value.ToString())
                    End Select
                End If
            Next
        Else
            XtraMessageBox.Show("Daily report not updated. Can't open survey windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Deletes each selected survey row through the fuel or oil survey delete procedure chosen by
    ''' column 2. It is guarded by the same saved-item check.
    ''' </summary>
    Private Sub cbtDeleteSurvey_Click(sender As Object, e As EventArgs) Handles cbtDeleteSurvey.Click
        If DRItemIsNew = False Then
            For Each dbgRow As DataGridViewRow In dbgDeliveries.SelectedRows
                If dbgRow.Selected = True AndAlso dbgRow.Cells(1).Value.ToString = "Survey" Then
                    Select Case dbgRow.Cells(2).Value.ToString
                        Case "Fuel"
                            procDeleteFuelSurvey(dbgRow.Cells(0).Value.ToString())
                        Case "Oil"
                            procDeleteOilSurvey(dbgRow.Cells(0).Value.ToString())
                    End Select
                End If
            Next
        Else
            XtraMessageBox.Show("Daily report not updated. Can't open delivery windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub


    Private Sub cbtNewStoppage_Click(sender As Object, e As EventArgs) Handles cbtNewStoppage.Click
        If DRItemIsNew = False Then
            procNewStoppage()
        Else
            XtraMessageBox.Show("Daily report not updated. Can't open stoppage windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' The stoppage grid carries no kind or product columns. Column 0 alone is the stoppage stamp
    ''' passed to procEditStoppage.
    ''' </summary>
    Private Sub cbtEditStoppage_Click(sender As Object, e As EventArgs) Handles cbtEditStoppage.Click
        If DRItemIsNew = False Then
            For Each dbgRow As DataGridViewRow In dbgStoppages.SelectedRows
                If dbgRow.Selected = True Then
                    procEditStoppage(dbgRow.Cells(0).Value.ToString())
                End If
            Next
        Else
            XtraMessageBox.Show("Daily report not updated. Can't open stoppage windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Deletes every selected stoppage by its column-0 stamp, one call per row, once the item is
    ''' saved.
    ''' </summary>
    Private Sub cbtDeleteStoppage_Click(sender As Object, e As EventArgs) Handles cbtDeleteStoppage.Click
        If DRItemIsNew = False Then
            For Each dbgRow As DataGridViewRow In dbgStoppages.SelectedRows
                If dbgRow.Selected = True Then
                    procDeleteStoppage(dbgRow.Cells(0).Value.ToString())
                End If
            Next
        Else
            XtraMessageBox.Show("Daily report not updated. Can't delete stoppage.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Only a click on column 3, the view cell, does anything. The loop then goes through all rows
    ''' in grid order and opens a modal viewer for each selected one. With several rows selected,
    ''' the dialogs appear one after another.
    ''' </summary>
    Private Sub dbgDeliveries_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbgDeliveries.CellContentClick
        If e.ColumnIndex = 3 Then
            For Each dbgRow As DataGridViewRow In dbgDeliveries.Rows
                If dbgRow.Selected = True Then
                    ' This is a two-level switch, first on the kind and then on the product.
                    ' Unknown values in either column open nothing.
                    Select Case dbgRow.Cells(1).Value.ToString
                        Case "Delivery"
                            Select Case dbgRow.Cells(2).Value.ToString
                                Case "Fuel"
                                    procViewFuelDelivery(dbgRow.Cells(0).Value.ToString())
                                Case "Oil"
                                    procViewOilDelivery(dbgRow.Cells(0).Value.ToString())
                            End Select
                        Case "Survey"
                            Select Case dbgRow.Cells(2).Value.ToString
                                Case "Fuel"
                                    procViewFuelSurvey(dbgRow.Cells(0).Value.ToString())
                                Case "Oil"
                                    procViewOilSurvey(dbgRow.Cells(0).Value.ToString())
                            End Select
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' A click on column 2 of the documents grid opens, through procViewDocument, the document
    ''' whose key is in column 0 of each selected row.
    ''' </summary>
    Private Sub dbgDocuments_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbgDocuments.CellContentClick
        If e.ColumnIndex = 2 Then
            For Each dbgRow As DataGridViewRow In dbgDocuments.SelectedRows
                If dbgRow.Selected = True Then
                    procViewDocument(dbgRow.Cells(0).Value.ToString())
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Writes one change-log entry for the given item stamp. It loads the item to build the element
    ''' number as OwnerNumber, " - ", then Count; an owner number "12" with Count 3 gives "12 - 3".
    ''' The user signature and position come from the application-wide frmZALVINIA.ZALVINIA.User,
    ''' and the entry is finished by UpdateNew(False, "").
    ''' </summary>
    Private Sub procLogInChangeDRItem(ByVal nDRItemItemStamp As String, ByVal ChangeDescription As String, ByVal FromValue As String, ByVal ToValue As String, ByVal PictureStatus As String)
        Dim boxLogChanges As New clsLogChangesItem(DRDatabaseConnectionString)
        ' The two False arguments are passed to the clsDRItem constructor along with the stamp and
        ' connection string. Only OwnerNumber and Count are read from the loaded object.
        Dim boxDRItems As New clsDRItem(nDRItemItemStamp, DRDatabaseConnectionString, False, False)
        boxLogChanges.ElementItemStamp = nDRItemItemStamp
        boxLogChanges.ElementNumber = boxDRItems.OwnerNumber + " - " + boxDRItems.Count.ToString
        boxLogChanges.ElementDescription = ChangeDescription
        ' The entry is stamped with the local clock of this machine, not with a UTC time.
        boxLogChanges.LogDateTime = Date.Now
        boxLogChanges.LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
        boxLogChanges.LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
        boxLogChanges.FromValue = FromValue
        boxLogChanges.ToValue = ToValue
        boxLogChanges.LogPicture = PictureStatus
        boxLogChanges.UpdateNew(False, "")
        boxDRItems = Nothing
    End Sub

    ''' <summary>
    ''' Scrolls the vessel's daily-report panel to the control whose Tag is "DR" and stores it in
    ''' flagVScroll. If several controls qualify, the last one in Controls order is the one left in
    ''' view and recorded.
    ''' </summary>
    Private Sub cbtUp_Click(sender As Object, e As EventArgs) Handles cbtUp.Click
        MyVessel = TryCast(ParentForm, frmVessel)
        For Each varControl As Control In MyVessel.scrolDailyReport.Controls
            If varControl.Tag Is "DR" Then
                ' TryCast yields Nothing, rather than throwing, when the tagged control is not a
                ' ctrlDRHeader.
                Dim nctrlDRItem As ctrlDRHeader = TryCast(varControl, ctrlDRHeader)
                MyVessel.scrolDailyReport.ScrollControlIntoView(nctrlDRItem)
                MyVessel.flagVScroll = nctrlDRItem
            End If
        Next
    End Sub
    ''' <summary>
    ''' A click on column 1 of the stoppage grid views every selected stoppage, using the stamp in
    ''' column 0.
    ''' </summary>
    Private Sub dbgStoppages_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbgStoppages.CellContentClick
        If e.ColumnIndex = 1 Then
            For Each dbgRow As DataGridViewRow In dbgStoppages.Rows
                If dbgRow.Selected = True Then
                    procViewStoppage(dbgRow.Cells(0).Value.ToString())
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The HelpFilesViewer setting chooses between the in-app frmHelp and an external process.
    ''' HelpFilesLocation then chooses online or local files, and HelpLanguage picks the English or
    ''' the "POL" variant of the same page. Any other language value leaves no page chosen.
    ''' </summary>
    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click
        Dim varViewer As String = frmZALVINIA.ZALVINIA.HelpFilesViewer
        Select Case varViewer
            Case "Help viewer"
                ' ManageFrame acts as a gate on opening another Help frame. When it returns False,
                ' only the "more windows" message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim frmHelp As New frmHelp
                    With frmHelp
                        frmHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                        frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                ' With the "On-line" setting, the viewer falls back to the local
                                ' files when TestInternetConnection reports no connection.
                                If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                    frmHelp.HelpFilesLocation = "On-line"
                                Else
                                    frmHelp.HelpFilesLocation = "Local server"
                                End If
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        frmHelp.HelpFile = "3000_DailyReport.html"
                                    Case "Polish"
                                        frmHelp.HelpFile = "3000_DailyReportPOL.html"
                                End Select
                            Case "Local server"
                                frmHelp.HelpFilesLocation = "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        frmHelp.HelpFile = "3000_DailyReport.html"
                                    Case "Polish"
                                        frmHelp.HelpFile = "3000_DailyReportPOL.html"
                                End Select
                        End Select
                        ' Show is modeless, so the help window stays open beside the daily report,
                        ' unlike the modal dialogs elsewhere in this control.
                        .Show()
                    End With
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' In browser mode there is no connectivity check and no window gate. The built path or
            ' address is handed straight to Process.Start, which opens it with the system's
            ' default handler.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/3000_DailyReport.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/3000_DailyReportPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The file name is appended directly, so HelpDirectoryLocal must
                                ' already end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "3000_DailyReport.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "3000_DailyReportPOL.html")
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Positions reported while DRIsLoadingData is True come from the layout being restored, not
    ''' from the user. Skipping them keeps the saved value from being overwritten during load.
    ''' </summary>
    Private Sub splitConsumptionsEngine_SplitterPositionChanged(sender As Object, e As EventArgs) Handles splitConsumptionsEngine.SplitterPositionChanged
        If DRIsLoadingData = False Then
            ' Only Position1 is updated before the whole SplittersPostionsFinal set is saved for
            ' the owner form.
            SplittersPostionsFinal.Position1 = splitConsumptionsEngine.SplitterPosition
            SaveFormSize(MyOwnerForm, SplittersPostionsFinal)
        End If
    End Sub

    ''' <summary>
    ''' One info dialog serves both buttons. The string passed to its constructor, "CargoOnBoard"
    ''' here and "DWTCarried" below, selects what it explains.
    ''' </summary>
    Private Sub cbtCargoOnBoardInfo_Click(sender As Object, e As EventArgs) Handles cbtCargoOnBoardInfo.Click
        Dim frmMRVCargoDWTInfo As New dlgMRVCargoDWTInfo("CargoOnBoard")
        frmMRVCargoDWTInfo.ShowDialog()
        frmMRVCargoDWTInfo.Dispose()
    End Sub

    Private Sub cbtDWTCarriedInfo_Click(sender As Object, e As EventArgs) Handles cbtDWTCarriedInfo.Click
        Dim frmMRVCargoDWTInfo As New dlgMRVCargoDWTInfo("DWTCarried")
        frmMRVCargoDWTInfo.ShowDialog()
        frmMRVCargoDWTInfo.Dispose()
    End Sub

    ''' <summary>
    ''' Both hour labels are checked before either is used. Each failed check clears resCheck, so a
    ''' single message covers one or both hours being invalid.
    ''' </summary>
    Private Sub cbtFuelOnDeparture_Click(sender As Object, e As EventArgs) Handles cbtFuelOnDeparture.Click
        Dim resCheck As Boolean = True
        If funValidateTxtHourNoEmpty(lblMAFromUTC.Text) = False Then resCheck = False
        If funValidateTxtHourNoEmpty(lblMAToUTC.Text) = False Then resCheck = False
        'OPEN REPORT WINDOW
        If resCheck = True Then
            ' The report gets the vessel IMO number, the begin and end dates, the raw "hh:mm" hour
            ' strings, the report number and the unberthed label text. The hours are passed as
            ' text here, not added to the dates as the viewers do.
            Dim frmDRFuelTotals As New dlgDRFuelTotals(DRVesselIMONo, CDate(lblMADateBegin.Text), CDate(lblMADateEnd.Text), lblMAFromUTC.Text, lblMAToUTC.Text, tlpanlblDRNumber.Text, lblMAUnberthed.Text)
            frmDRFuelTotals.ShowDialog()
            frmDRFuelTotals.Dispose()
        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open report window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
