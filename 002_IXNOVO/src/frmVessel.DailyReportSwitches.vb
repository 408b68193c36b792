' Handles the daily report's Update, Split and Close menu commands on the vessel form, and lays
' out the report's header and item controls in the scroll panel. Update saves the loaded report
' and reloads it from its item stamp. On databases of main version 4 or above, it also mirrors the
' header and each item into engineering report records. Split and Close unload the report, reset
' the shared loaded, edited and selection flags, and refresh the view. Each path ends with
' procSetUpButtons so the menu matches the new state. ResizeDRControls stacks item controls below
' the header in queue order and records flagBottomLine, the bottom of the laid-out content.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen

Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Flags"
#End Region
#Region "Live objects"
#End Region
#Region "Daily Report items"
#Region "Switches"
    ''' <summary>
    ''' Saves the loaded daily report. The engineering-report mirror runs in two phases around the
    ''' save. Before it, deleted header and items are written at once with UpdateDelete and the rest
    ''' are recorded as New or Edit. After the save and reload, those recorded entries are created
    ''' or updated. The statuses are read first because DailyReport is replaced by a new clsDR
    ''' instance below.
    ''' </summary>
    Private Sub mnuUpdate_Click(sender As Object, e As EventArgs) Handles mnuUpdate.Click
        Dim flagAllOK As Boolean = True

        Dim DrItemStamp As String
        Dim MainStatus As String = ""
        ' Maps item stamp to "New" or "Edit" for items to mirror after the save. Deleted items are
        ' left out, so they are never looked up in the reloaded report. Add throws if two items
        ' share a stamp.
        Dim DicDRItemMainStatus As New Generic.SortedList(Of String, String)
        ' When funFixGraphicLayerUpdate returns False nothing else runs, not even the flag reset
        ' and button setup at the end.
        If funFixGraphicLayerUpdate() Then
            SplashScreenManager.ShowForm(Me, GetType(WaitF))
            GetMonitoringData(False, False)
            If flagIsDRLoaded Then
                ' Kept so the report can be rebuilt by stamp after DailyReport is replaced.
                DrItemStamp = DailyReport.DRHeader.ItemStamp
                If Vessel.VesselStatus.DBMainVersion >= 4 Then
                    With DailyReport
                        ' A deleted header leaves MainStatus empty, so no header record is created
                        ' or edited after the save.
                        Select Case .DRHeader.IsNew
                            Case True
                                MainStatus = "New"
                            Case False
                                Select Case .DRHeader.IsDeleted
                                    Case True
                                        Dim UpdateItem = New cls_EngineeringReportReportItem(DailyReport.DRHeader.ItemStamp, Vessel.DatabaseConnectionString)
                                        UpdateItem.UpdateDelete(False, "")
                                    Case False
                                        MainStatus = "Edit"
                                End Select
                        End Select
                        ' Deleted items are written here, before the save, while the others only
                        ' get a status to act on later.
                        For i = 0 To .DRItems.DRItemsCollection.Count - 1
                            Select Case .DRItems.DRItemsCollection.ElementAt(i).Value.IsNew
                                Case True
                                    DicDRItemMainStatus.Add(.DRItems.DRItemsCollection.ElementAt(i).Value.ItemStamp, "New")
                                Case False
                                    Select Case .DRItems.DRItemsCollection.ElementAt(i).Value.IsDeleted
                                        Case True
                                            Dim UpdateItem = New cls_EngineeringReportDetailItem(.DRItems.DRItemsCollection.ElementAt(i).Value.ItemStamp, Vessel.DatabaseConnectionString)
                                            UpdateItem.UpdateDelete(False, "")
                                        Case False
                                            DicDRItemMainStatus.Add(.DRItems.DRItemsCollection.ElementAt(i).Value.ItemStamp, "Edit")
                                    End Select
                            End Select
                        Next

                    End With
                End If


                ' These steps all run before the new clsDR is built, and the engineering records
                ' below are built from that new instance rather than the one just saved.
                procUpdateDR()
                DailyReport.Update()
                DailyReport.FixDrafts()
                MonitoringDailyReport.Update()
                flagIsDREditied = False
                ' Rebuilt from the stamp taken before the save, so the header and items used below
                ' come from this instance.
                DailyReport = New clsDR(DrItemStamp, Vessel.VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, Vessel.DatabaseConnectionString, regvalDRDisplayDeletedDR, False)
                If Vessel.VesselStatus.DBMainVersion >= 4 Then
                    Select Case MainStatus
                        Case "New"
                            Dim DRProperLine = New cls_EngineeringReportReportItem(DailyReport)
                            DRProperLine.UpdateNew(False, "")
                        Case "Edit"
                            Dim DRProperLine = New cls_EngineeringReportReportItem(DailyReport)
                            ' A result of -2 falls back to UpdateNew. Any other result is accepted
                            ' as is.
                            If DRProperLine.UpdateEdit(False, "") = -2 Then
                                DRProperLine.UpdateNew(False, "")
                            End If
                    End Select

                    ' Entries come out in stamp order because the SortedList is keyed by stamp.
                    For i = 0 To DicDRItemMainStatus.Count - 1
                        Select Case DicDRItemMainStatus.ElementAt(i).Value
                            Case "New"
                                ' Each item is fetched from the reloaded report by the stamp
                                ' recorded before the save, and is paired with the header's
                                ' Status.
                                Dim DRProperLine = New cls_EngineeringReportDetailItem(DailyReport.DRItems.DRItemsCollection(DicDRItemMainStatus.ElementAt(i).Key), DailyReport.DRHeader.Status)
                                DRProperLine.UpdateNew(False, "")
                            Case "Edit"
                                Dim DRProperLine = New cls_EngineeringReportDetailItem(DailyReport.DRItems.DRItemsCollection(DicDRItemMainStatus.ElementAt(i).Key), DailyReport.DRHeader.Status)
                                If DRProperLine.UpdateEdit(False, "") = -2 Then
                                    DRProperLine.UpdateNew(False, "")
                                End If
                        End Select
                    Next
                End If

                SplashScreenManager.CloseForm()
                procRefreshData(True)
                procRefreshCIIData(flagCIIYear)
            End If
            ' A loaded report closes the wait screen above, before its refresh. Without one it
            ' is closed here.
            SplashScreenManager.CloseForm(False)
            ' Reached whether or not a report was loaded, so the edit flag and buttons are reset
            ' after any successful graphic-layer update.
            flagIsDREditied = False
            procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Splits a completed daily report through dlgDRSplit. A report ending before
    ''' Vessel.MinEditDate can be split only by users with access level "9". Otherwise both branches
    ''' run the same checks and steps.
    ''' </summary>
    Private Sub mnuSplit_Click(sender As Object, e As EventArgs) Handles mnuSplit.Click
        Dim ctrlHeader As ctrlDRHeader
        ' check if daily report has correct dates and time otherwise can not split it
        If DailyReport.DRHeader.DateDREnd >= Vessel.MinEditDate Then
            ' Finds the header control among the panel's children. If several are tagged "DR", the
            ' last one wins.
            For Each ctrl As Control In scrolDailyReport.Controls
                If ctrl.Tag Is "DR" Then
                    ctrlHeader = TryCast(ctrl, ctrlDRHeader)
                End If
            Next
            If DailyReport.IsCompleted Then
                ' An empty Tag on the header's overview grid lets the split go ahead, and "Error"
                ' shows the message. Any other value does nothing.
                Select Case ctrlHeader.dbgGeneralOverview.Tag.ToString
                    Case ""
                        Dim SplitVisual = New dlgDRSplit(Vessel)
                        SplitVisual.ConnectionString = Vessel.DatabaseConnectionString
                        SplitVisual.DRItemStamp = DailyReport.DRHeader.ItemStamp
                        SplitVisual.VesselPrefix = Vessel.VesselPrefix
                        ' The dialog's result is not checked. After it closes, the report is
                        ' always unloaded and the view refreshed, whether or not a split was made.
                        SplitVisual.ShowDialog()
                        DailyReport = Nothing
                        flagIsDRLoaded = funUnloadGraphicLayer()
                        flagIsDREditied = False
                        flagIsDRItemSelected = False
                        flagDRItemStampSelected = ""
                        procRefreshData(False)
                        procRefreshCIIData(flagCIIYear)
                        procSetUpButtons()
                    Case "Error"
                        XtraMessageBox.Show("Daily report elements date or time entries improper. Report can not be splited", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
            Else
                XtraMessageBox.Show("Only completed daily report can be splited", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            ' The steps below repeat those of the first branch, reached only with access level
            ' "9".
            If frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
                For Each ctrl As Control In scrolDailyReport.Controls
                    If ctrl.Tag Is "DR" Then
                        ctrlHeader = TryCast(ctrl, ctrlDRHeader)
                    End If
                Next
                If DailyReport.IsCompleted Then
                    Select Case ctrlHeader.dbgGeneralOverview.Tag.ToString
                        Case ""
                            Dim SplitVisual = New dlgDRSplit(Vessel)
                            SplitVisual.ConnectionString = Vessel.DatabaseConnectionString
                            SplitVisual.DRItemStamp = DailyReport.DRHeader.ItemStamp
                            SplitVisual.VesselPrefix = Vessel.VesselPrefix
                            SplitVisual.ShowDialog()
                            DailyReport = Nothing
                            flagIsDRLoaded = funUnloadGraphicLayer()
                            flagIsDREditied = False
                            flagIsDRItemSelected = False
                            flagDRItemStampSelected = ""
                            procRefreshData(False)
                            procRefreshCIIData(flagCIIYear)
                            procSetUpButtons()
                        Case "Error"
                            XtraMessageBox.Show("Daily report elements date or time entries improper. Report can not be splited", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select
                Else
                    XtraMessageBox.Show("Only completed daily report can be splited", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                XtraMessageBox.Show("Daily Report out of scope of available split. To make a split - administrator access required.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Closes the report without saving. With unsaved changes the user must confirm. Only the
    ''' confirmed path also sets flagCanClose, and answering No leaves the report and all flags
    ''' untouched.
    ''' </summary>
    Private Sub mnuClose_Click(sender As Object, e As EventArgs) Handles mnuClose.Click
        If Not flagIsDREditied Then                                     ' if no unsaved changes
            flagIsDRLoaded = funUnloadGraphicLayer()
            flagIsDREditied = False
            flagIsDRItemSelected = False
            flagDRItemStampSelected = ""
            ' Monitoring data is reloaded after the unload so the view no longer reflects the
            ' closed report.
            GetMonitoringData(False, False)
            procSetUpButtons()
        Else
            If XtraMessageBox.Show("Daily report not updated! Close?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                flagIsDRLoaded = funUnloadGraphicLayer()
                flagIsDREditied = False
                flagIsDRItemSelected = False
                flagDRItemStampSelected = ""
                flagCanClose = True
                GetMonitoringData(False, False)
                procSetUpButtons()
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Stacks the header and item controls vertically in the scroll panel and sets flagBottomLine
    ''' to 10 below the last one.
    ''' </summary>
    Public Sub ResizeDRControls()
        ' Stays 10 only when no header control is found. Otherwise it is replaced by the header's
        ' bottom edge.
        Dim flagTop As Integer = 10                'empty space between controls
        Dim ctrlItem As ctrlDRItem
        Dim ctrlHeader As ctrlDRHeader
        ' Count is used as a Boolean, so layout runs only when the panel has children.
        If scrolDailyReport.Controls.Count Then
            For Each ctrl As Control In scrolDailyReport.Controls
                ' The header is sized 15 pixels narrower than the panel. flagTop moves to the
                ' header's bottom, and flagBottomLine sits 10 below it, shifted by the scroll
                ' position. With Top 0, Height 200 and no scroll, flagTop is 200 and
                ' flagBottomLine 210.
                If ctrl.Tag.ToString = "DR" Then
                    ctrlHeader = CType(ctrl, ctrlDRHeader)
                    ctrlHeader.Width = scrolDailyReport.Width - 15
                    flagTop = ctrl.Top + ctrl.Height
                    flagBottomLine = flagTop + 10 - scrolDailyReport.AutoScrollPosition.Y
                End If
            Next
            If DailyReport.DRItems.DRItemsCollection.Count Then
                ' Keyed by DRItemQueue, so iterating it gives the item controls in queue order.
                ' Two controls with the same queue make Add throw.
                Dim DicDRLines As New Generic.SortedList(Of Integer, String)
                For Each ctrl As Control In scrolDailyReport.Controls
                    If ctrl.Tag.ToString = "DRI" Then
                        ctrlItem = CType(ctrl, ctrlDRItem)
                        DicDRLines.Add(ctrlItem.DRItemQueue, ctrlItem.DRItemItemStamp)
                    End If
                Next
                ' Each item is placed directly under the previous one with no gap, at the left
                ' edge and the header's width, so a header must have been found above.
                For i = 0 To DicDRLines.Count - 1
                    For Each ctrl As Control In scrolDailyReport.Controls
                        If ctrl.Tag.ToString = "DRI" Then
                            ctrlItem = CType(ctrl, ctrlDRItem)
                            If ctrlItem.DRItemItemStamp = DicDRLines.ElementAt(i).Value Then
                                ctrlItem.Top = flagTop
                                ctrlItem.Left = 0
                                ctrlItem.Width = ctrlHeader.Width
                                flagTop += ctrlItem.Height
                                ' Every item but the last is marked "M". The last is "B" and sets
                                ' flagBottomLine. For example, a header bottom of 200 and items
                                ' 40, 40 and 60 high give tops 200, 240 and 280, and
                                ' flagBottomLine 350 with no scroll.
                                Select Case i
                                    Case Is <> DicDRLines.Count - 1
                                        ctrlItem.DRItemLocation = "M"
                                    Case Is = DicDRLines.Count - 1
                                        ctrlItem.DRItemLocation = "B"
                                        flagBottomLine = flagTop + 10 - scrolDailyReport.AutoScrollPosition.Y
                                End Select
                            End If
                        End If
                    Next
                Next

            End If
        End If
    End Sub
#End Region
End Class
