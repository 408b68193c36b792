' Handles the buttons, grid clicks and layout of the daily-report header control. It opens the
' engine and operating totals report dialogs for the period built from the begin/end date labels
' and the From/To time labels, and scrolls the parent form to a daily-report item picked in the
' overview grid. It also opens help, refreshes the daily distance, imports economizer CSV data
' into the daily report's items and copies crew names from the previous header. Almost every
' handler reaches its data by casting the parent form to frmVessel and storing it in MyVessel, so
' the control must be hosted on that form before any button is used. The load and resize handlers
' rescale fonts for non-96 DPI screens and keep panels, group boxes and buttons placed relative to
' the control's width.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports DevExpress.XtraEditors
Imports System.IO


Partial Public Class ctrlDRHeader
    Inherits System.Windows.Forms.UserControl


#Region "DR Header and items Variables"



#End Region

#Region "DR Data variables"


#End Region

#Region "Methods"

    Private Sub cbtEnginesReport_Click(sender As System.Object, e As System.EventArgs) Handles cbtEnginesReport.Click
        Call procEngineReport()
    End Sub

    Private Sub cbtOperateReport_Click(sender As System.Object, e As System.EventArgs) Handles cbtOperateReport.Click
        Call procOperateReport()
    End Sub

    ''' <summary>
    ''' Opens the engine totals dialog modally, passing the report period, voyage numbers, DR
    ''' number, connection string, vessel item stamp and the daily report's run-hour totals; the
    ''' dialog is disposed once it closes.
    ''' </summary>
    Private Sub procEngineReport()

        Dim blnDatesFilled As Boolean

        Dim dtDate As Date

        ' Both time labels must be non-empty before the period can be built; an empty label gives
        ' the information message instead of a dialog.
        blnDatesFilled = True

        If lblFromUTC.Text.Length = 0 Then

            blnDatesFilled = False
        End If

        If lblToUTC.Text.Length = 0 Then

            blnDatesFilled = False
        End If

        If blnDatesFilled Then

            Select Case blnDatesFilled


                Case True
                    Dim frmDRReportEngineTotals = New dlgDREngineTotals

                    ' The start is the begin-date label plus the From time, read as "HH:mm" by
                    ' position: for "08:30", Substring(0, 2) gives "08" for AddHours and
                    ' Substring(3, 2) gives "30" for AddMinutes, so the start is the begin date at
                    ' midnight plus 8 h 30 min. Any other text layout breaks the conversion.
                    dtDate = CDate(lblDRDateBegin.Text)
                    dtDate = dtDate.AddHours(lblFromUTC.Text.Substring(0, 2))
                    dtDate = dtDate.AddMinutes(lblFromUTC.Text.Substring(3, 2))
                    frmDRReportEngineTotals.DateInitial = dtDate

                    ' The end is built the same way from the end-date label and the To time.
                    dtDate = CDate(lblDRDateEnd.Text)
                    dtDate = dtDate.AddHours(lblToUTC.Text.Substring(0, 2))
                    dtDate = dtDate.AddMinutes(lblToUTC.Text.Substring(3, 2))
                    frmDRReportEngineTotals.DateFinal = dtDate

                    frmDRReportEngineTotals.strOwnerVoyageNo = lblOwnerVoyageNo.Text
                    frmDRReportEngineTotals.strChartererVoyageNo = lblChartererVoyageNo.Text

                    frmDRReportEngineTotals.strDRNumber = tlpanlblDRNumber.Text
                    frmDRReportEngineTotals.VesselConnectionString = _DRDatabaseConnectionString
                    ' Throws if the control is not on a frmVessel, because the TryCast then yields
                    ' Nothing and the next line reads through it.
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    frmDRReportEngineTotals.flgVesselItemStamp = MyVessel.Vessel.ItemStamp

                    ' Only the engine report receives the run-hour totals; the operate report sets
                    ' every other property the same way.
                    frmDRReportEngineTotals.RunHourTotals = TryCast(Me.ParentForm, frmVessel).DailyReport.DRRunHourTotals
                    frmDRReportEngineTotals.ShowDialog()
                    frmDRReportEngineTotals.Dispose()

                Case Else



            End Select

        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open report window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub


    ''' <summary>
    ''' Builds the period exactly as procEngineReport does and opens the operating totals dialog
    ''' modally, without run-hour totals.
    ''' </summary>
    Private Sub procOperateReport()

        Dim blnDatesFilled As Boolean

        Dim dtDate As Date

        blnDatesFilled = True

        If lblFromUTC.Text.Length = 0 Then

            blnDatesFilled = False
        End If

        If lblToUTC.Text.Length = 0 Then

            blnDatesFilled = False
        End If

        If blnDatesFilled Then

            Select Case blnDatesFilled
                Case True

                    Dim frmDRReportOperateTotals = New dlgDROperateTotals

                    dtDate = CDate(lblDRDateBegin.Text)
                    dtDate = dtDate.AddHours(lblFromUTC.Text.Substring(0, 2))
                    dtDate = dtDate.AddMinutes(lblFromUTC.Text.Substring(3, 2))
                    frmDRReportOperateTotals.DateInitial = dtDate

                    dtDate = CDate(lblDRDateEnd.Text)
                    dtDate = dtDate.AddHours(lblToUTC.Text.Substring(0, 2))
                    dtDate = dtDate.AddMinutes(lblToUTC.Text.Substring(3, 2))
                    frmDRReportOperateTotals.DateFinal = dtDate


                    frmDRReportOperateTotals.strOwnerVoyageNo = lblOwnerVoyageNo.Text
                    frmDRReportOperateTotals.strChartererVoyageNo = lblChartererVoyageNo.Text

                    frmDRReportOperateTotals.strDRNumber = tlpanlblDRNumber.Text
                    frmDRReportOperateTotals.VesselConnectionString = _DRDatabaseConnectionString
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    frmDRReportOperateTotals.flgVesselItemStamp = MyVessel.Vessel.ItemStamp

                    frmDRReportOperateTotals.ShowDialog()
                    frmDRReportOperateTotals.Dispose()


                Case Else



            End Select

        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open report window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' A click on column 2 of the overview grid scrolls the parent form's daily-report panel to the
    ''' item control whose stamp matches the selected row's DRItemItemStamp cell, and records that
    ''' control in flagVScroll.
    ''' </summary>
    Private Sub dbgGeneralOverview_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dbgGeneralOverview.CellContentClick


        Select Case e.ColumnIndex

            Case 2

                Dim row As DataGridViewRow

                ' Every selected row is processed, so with several rows selected each match is
                ' scrolled to in turn and flagVScroll keeps the last one.
                For Each row In dbgGeneralOverview.Rows

                    If row.Selected Then

                        Dim ctrlToAdd As Control


                        MyVessel = TryCast(Me.ParentForm, frmVessel)

                        ' Only child controls tagged "DRI" are treated as daily-report items and
                        ' cast to ctrlDRItem for the stamp comparison.
                        For Each ctrlToAdd In MyVessel.scrolDailyReport.Controls

                            If ctrlToAdd.Tag Is "DRI" Then

                                Dim DRItemToReturn As ctrlDRItem = TryCast(ctrlToAdd, ctrlDRItem)

                                If row.Cells("DRItemItemStamp").Value.ToString() = DRItemToReturn.DRItemItemStamp Then


                                    MyVessel.scrolDailyReport.ScrollControlIntoView(DRItemToReturn)

                                    MyVessel.flagVScroll = DRItemToReturn

                                End If

                            End If


                        Next


                    End If

                Next


        End Select

    End Sub

    ''' <summary>
    ''' Picks how help opens from the application's help settings: "Help viewer" opens a frmHelp
    ''' window, "Web browser" hands the page to the system's default handler, and any other mode
    ''' does nothing.
    ''' </summary>
    Private Sub cbtHelp_Click(sender As System.Object, e As System.EventArgs) Handles cbtHelp.Click

        Dim strHelpMode As String
        strHelpMode = frmZALVINIA.ZALVINIA.HelpFilesViewer

        Select Case strHelpMode

            Case "Help viewer"

                ' ManageFrame decides whether another help window may be opened; a False result
                ' shows the "Can't open more windows." message instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                    Dim fHelp As New frmHelp
                    fHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    fHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An on-line setting falls back to the local server when the internet
                            ' connection test fails, so the viewer still gets a reachable
                            ' location.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                fHelp.HelpFilesLocation = "On-line"
                            Else
                                fHelp.HelpFilesLocation = "Local server"
                            End If

                            ' Only English and Polish choose a page; any other language leaves
                            ' HelpFile unset on the viewer.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    fHelp.HelpFile = "3000_DailyReport.html"
                                Case "Polish"
                                    fHelp.HelpFile = "3000_DailyReportPOL.html"

                            End Select

                        Case "Local server"
                            fHelp.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    fHelp.HelpFile = "3000_DailyReport.html"
                                Case "Polish"
                                    fHelp.HelpFile = "3000_DailyReportPOL.html"

                            End Select


                    End Select

                    fHelp.Show()

                Else

                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            ' The browser path does no connection test; it builds the on-line address or the local
            ' path and passes it to Process.Start.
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

                                ' The local path is joined to the file name without a separator,
                                ' so HelpDirectoryLocal is expected to end with one.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "3000_DailyReport.html")

                            Case "Polish"

                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "3000_DailyReportPOL.html")

                        End Select


                End Select


            Case Else


        End Select


    End Sub

    ''' <summary>
    ''' Writes the aggregated distance from the parent form into the daily distance box, clears the
    ''' error mark on its label, removes two monitoring items and reloads the monitoring data.
    ''' </summary>
    Private Sub cbtCalculateDistance_Click(sender As System.Object, e As System.EventArgs) Handles cbtCalculateDistance.Click

        Try

            MyVessel = TryCast(Me.ParentForm, frmVessel)
            ' Substring(0, 6) keeps the first six characters of the value's text; a shorter string
            ' makes Substring throw, and the catch then writes the whole string and repeats the
            ' remaining steps.
            txtDailyDistance.Text = MyVessel.GetAgregateDistances.ToString().Substring(0, 6)
            provErrEntry.SetError(lblDailyDistance, "")

            MyVessel.MonitoringDailyReport.RemoveMonitoringItem(1153, 0)
            MyVessel.MonitoringDailyReport.RemoveMonitoringItem(1114, 0)
            MyVessel.GetMonitoringData(False, False)


        Catch ex As Exception


            txtDailyDistance.Text = MyVessel.GetAgregateDistances.ToString()
            provErrEntry.SetError(lblDailyDistance, "")

            MyVessel.MonitoringDailyReport.RemoveMonitoringItem(1153, 0)
            MyVessel.MonitoringDailyReport.RemoveMonitoringItem(1114, 0)
            MyVessel.GetMonitoringData(False, False)


        End Try

    End Sub


#End Region

#Region "Form"

    ''' <summary>
    ''' Rescales label, grid-column, combo, date-picker and button fonts by 100 / DpiX when the
    ''' screen is not 96 DPI: at 120 DPI a 10-point font becomes 10 × 100 / 120 ≈ 8.33 points. At 96
    ''' DPI nothing is changed and the graphics object is disposed before leaving.
    ''' </summary>
    Private Sub ctrlDRHeader_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim g As Graphics = Me.CreateGraphics
        If g.DpiX = 96 Then g.Dispose() : Exit Sub

        Me.lblOnHireOffHire.Font = New Font(Me.lblOnHireOffHire.Font.FontFamily, Me.lblOnHireOffHire.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.lblOwnerVoyageNo.Font = New Font(Me.lblOwnerVoyageNo.Font.FontFamily, Me.lblOwnerVoyageNo.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.lblChartererVoyageNo.Font = New Font(Me.lblChartererVoyageNo.Font.FontFamily, Me.lblChartererVoyageNo.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.lblDRDateBegin.Font = New Font(Me.lblDRDateBegin.Font.FontFamily, Me.lblDRDateBegin.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.lblDRDateEnd.Font = New Font(Me.lblDRDateEnd.Font.FontFamily, Me.lblDRDateEnd.Font.Size * 100 / g.DpiX, FontStyle.Bold)

        ' The DRItemType column keeps its regular style, while TotalFuel and TotalOil are rebuilt
        ' as bold.
        Me.DRItemType.DefaultCellStyle.Font = New Font(Me.DRItemType.DefaultCellStyle.Font.FontFamily, Me.DRItemType.DefaultCellStyle.Font.Size * 100 / g.DpiX)
        Me.TotalFuel.DefaultCellStyle.Font = New Font(Me.TotalFuel.DefaultCellStyle.Font.FontFamily, Me.TotalFuel.DefaultCellStyle.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.TotalOil.DefaultCellStyle.Font = New Font(Me.TotalOil.DefaultCellStyle.Font.FontFamily, Me.TotalOil.DefaultCellStyle.Font.Size * 100 / g.DpiX, FontStyle.Bold)

        Me.lblDRCaption.Font = New Font(Me.lblDRCaption.Font.FontFamily, Me.lblDRCaption.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.tlpanlblDRNumber.Font = New Font(Me.tlpanlblDRNumber.Font.FontFamily, Me.tlpanlblDRNumber.Font.Size * 100 / g.DpiX)

        Me.cmbOnHireOffHire.Font = New Font(Me.cmbOnHireOffHire.Font.FontFamily, Me.cmbOnHireOffHire.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.cmbOwnerVoyageNo.Font = New Font(Me.cmbOwnerVoyageNo.Font.FontFamily, Me.cmbOwnerVoyageNo.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.cmbChartererVoyageNo.Font = New Font(Me.cmbChartererVoyageNo.Font.FontFamily, Me.cmbChartererVoyageNo.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.dtpDRDateBegin.Font = New Font(Me.dtpDRDateBegin.Font.FontFamily, Me.dtpDRDateBegin.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.dtpDRDateEnd.Font = New Font(Me.dtpDRDateEnd.Font.FontFamily, Me.dtpDRDateEnd.Font.Size * 100 / g.DpiX, FontStyle.Bold)
        Me.cbtImportEconomizer.Font = New Font(Me.cbtImportEconomizer.Font.FontFamily, Me.cbtImportEconomizer.Font.Size * 100 / g.DpiX)
        Me.cbtEnginesReport.Font = New Font(Me.cbtEnginesReport.Font.FontFamily, Me.cbtEnginesReport.Font.Size * 100 / g.DpiX)
        Me.cbtOperateReport.Font = New Font(Me.cbtOperateReport.Font.FontFamily, Me.cbtOperateReport.Font.Size * 100 / g.DpiX)
        Me.cbtTakeFromLastDR.Font = New Font(Me.cbtTakeFromLastDR.Font.FontFamily, Me.cbtTakeFromLastDR.Font.Size * 100 / g.DpiX)

        ' The 4-pixel shift of panBody happens only on the non-96 DPI path.
        Me.panBody.Top = Me.panBody.Top + 4

        g.Dispose()

    End Sub

    ''' <summary>
    ''' Keeps the layout tied to the control's width with fixed offsets; at a width of 1000 the
    ''' header and body are 976 wide, both right-hand group boxes and the operate and import buttons
    ''' start at 792, the engines button at 882, and the voyage and fuel group boxes are 781 wide.
    ''' </summary>
    Private Sub ctrlDRHeader_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged

        Me.tlpanHeader.Width = Me.Width - 24
        Me.panBody.Width = Me.Width - 24
        Me.gboxUsersData.Left = Me.Width - 208
        Me.gboxNavigationalData.Left = Me.Width - 208
        Me.gboxVoyageData.Width = Me.Width - 219
        ' The overview grid follows the voyage group box, so it must be sized after that box has
        ' its new width.
        Me.dbgGeneralOverview.Width = Me.gboxVoyageData.Width - 45
        Me.gboxFuelData.Width = Me.Width - 219
        Me.txtVoyageComments.Width = Me.Width - 282
        Me.cbtOperateReport.Left = Me.Width - 208
        Me.cbtEnginesReport.Left = Me.Width - 118
        Me.cbtImportEconomizer.Left = Me.Width - 208

    End Sub


#End Region

#Region "Economizer"

    ''' <summary>
    ''' Imports economizer data only when the vessel is configured for it and its source is a CSV
    ''' file; the user picks a file starting on the desktop, and cancelling the dialog ends the
    ''' import silently.
    ''' </summary>
    Private Sub cbtImportEconomizer_Click(sender As System.Object, e As System.EventArgs) Handles cbtImportEconomizer.Click

        Dim strPathName As String
        Dim intReturnCode As Integer
        intReturnCode = 0

        MyVessel = TryCast(Me.ParentForm, frmVessel)

        If MyVessel.Vessel.IsEconomizer Then

            Select Case MyVessel.Vessel.EconomizerDataSource

                Case "CSV data file"
                    dlgLoadEconomizerCSV.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                    If dlgLoadEconomizerCSV.ShowDialog <> Windows.Forms.DialogResult.OK Then
                        Exit Select
                    End If


                    ' Any exception raised during loading or applying the data is caught here, and
                    ' its message is shown.
                    Try

                        strPathName = dlgLoadEconomizerCSV.FileName
                        intReturnCode = LoadEconomizerDataCSV(strPathName)


                        ' Maps LoadEconomizerDataCSV's result to a message; only code 1 first
                        ' reloads the economizer tables on the parent form through
                        ' GetEconomizerDataToTables.
                        Select Case intReturnCode

                            Case 0
                                XtraMessageBox.Show("Data import not completed sucessfully", "Economizer import", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            Case 1

                                MyVessel.GetEconomizerDataToTables()
                                XtraMessageBox.Show("Data import completed sucessfully. Ensure data are correct.", "Economizer import", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            Case -1
                                XtraMessageBox.Show("Data format error - import not completed sucessfully", "Economizer import", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            Case -2
                                XtraMessageBox.Show("Data collection error - import not completed sucessfully", "Economizer import", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            Case 2
                                XtraMessageBox.Show("Not all data imported sucessfully. Incinerator data could not be imported.", "Economizer import", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                            Case 3
                                XtraMessageBox.Show("Not all data imported sucessfully. Boiler data could not be imported.", "Economizer import", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                            Case 4
                                XtraMessageBox.Show("Not all data imported sucessfully. Boiler and incinerator data could not be imported.", "Economizer import", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                        End Select

                    Catch ex As Exception
                        XtraMessageBox.Show("Data import not completed sucessfully. " + ex.Message, "Economizer import", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                Case "DAT data file"
                    XtraMessageBox.Show("Not supported.", "Economizer import", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Select


        Else
            XtraMessageBox.Show("No valid configuration.", "Economizer import", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub


    ''' <summary>
    ''' Reads the CSV file, lets clsECODataColection validate it and build fuel operations for the
    ''' daily report, then copies those operations onto the matching daily-report items. Returns -1
    ''' for invalid data, -2 when the item counts differ, 1 for a full import, 2 when incinerator
    ''' data was missing, 3 for boiler data and 4 for both.
    ''' </summary>
    Private Function LoadEconomizerDataCSV(ByVal FilePathName As String) As Integer

        Dim blnIsEconomizer As Boolean = True
        Dim intReturnCode As Integer = -1

        Dim blnReturnCodeCollection As Boolean = True
        Dim blnReturnCodeGetData As Boolean = True
        Dim blnReturnCodeGetDataBoiler As Boolean = True
        Dim blnReturnCodeGetDataIncinerator As Boolean = True


        ' A fresh data matrix on the daily report's connection string is built for every import,
        ' so nothing from an earlier file is reused.
        EconomizerDataMatrix = New clsECODataMatrixItemList(_DRDatabaseConnectionString)

        MyVessel = TryCast(Me.ParentForm, frmVessel)


        ' File.ReadLines enumerates lazily with the system default code page, so the file is read
        ' while the collection object consumes the lines.
        Dim dataEconomizer_CSV As IEnumerable(Of String) = File.ReadLines(FilePathName, System.Text.Encoding.GetEncoding(0))


        EconomizerDataColection = New clsECODataColection(dataEconomizer_CSV, EconomizerDataMatrix, Me.DRDate)

        If EconomizerDataColection.IsDataValid Then

            blnReturnCodeGetData = EconomizerDataColection.GetData(MyVessel.DailyReport, MyVessel.Vessel)


            If blnReturnCodeGetData Then

                If blnReturnCodeGetData = blnIsEconomizer Then

                    blnReturnCodeCollection = True
                End If

            Else

                ' Only the four listed messages change the flags, and the comparison is exact, so
                ' the collection's message text must match these strings character for character.
                Select Case EconomizerDataColection.ErrorMessage

                    Case "Sesonal alternative consumption for incinerator not defined proprly"

                        blnReturnCodeCollection = True
                        blnReturnCodeGetDataIncinerator = False

                    Case "Sesonal alternative consumption for boiler not defined proprly"

                        blnReturnCodeCollection = True
                        blnReturnCodeGetDataBoiler = False

                    Case "Sesonal alternative consumption for boiler and incinerator not defined proprly"

                        blnReturnCodeCollection = True
                        blnReturnCodeGetDataIncinerator = False
                        blnReturnCodeGetDataBoiler = False

                    Case "Daily Report items collection count different than economizer collection count"

                        blnReturnCodeCollection = False

                End Select

            End If
        Else
            intReturnCode = -1
            Return intReturnCode

        End If

        If blnReturnCodeCollection Then

            If blnReturnCodeCollection = blnIsEconomizer Then

                ' Each daily-report item is compared with every imported fuel operation by item
                ' stamp; a match replaces the item's FuelsOperations, items with no match keep
                ' theirs, and if several operations share a stamp the last one wins.
                For i = 0 To MyVessel.DailyReport.DRItems.DRItemsCollection.Count - 1

                    For ii = 0 To EconomizerDataColection.DRItemsFuelOperations.Count - 1

                        If CType(EconomizerDataColection.DRItemsFuelOperations.Item(ii), clsDRFuelsOperations).DRItemItemStamp = MyVessel.DailyReport.DRItems.DRItemsCollection.ElementAt(i).Value.ItemStamp Then

                            MyVessel.DailyReport.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations = CType(EconomizerDataColection.DRItemsFuelOperations.Item(ii), clsDRFuelsOperations)
                        End If

                    Next

                Next

                ' Starts from full success and downgrades it: both flags false gives 4, otherwise
                ' a missing incinerator gives 2 and a missing boiler gives 3.
                intReturnCode = 1

                If Not blnReturnCodeGetDataIncinerator And Not blnReturnCodeGetDataBoiler Then
                    intReturnCode = 4
                Else

                    If Not blnReturnCodeGetDataIncinerator Then
                        intReturnCode = 2
                    End If
                    If Not blnReturnCodeGetDataBoiler Then
                        intReturnCode = 3
                    End If

                End If

            End If

        Else
            intReturnCode = -2

        End If

        Return intReturnCode

    End Function


#End Region

#Region "Pass values"

    ''' <summary>
    ''' Copies the master, chief engineer and chief officer names from the previous daily-report
    ''' header into the three combo boxes. Any exception, such as there being no previous header, is
    ''' swallowed and leaves the boxes as they were.
    ''' </summary>
    Private Sub cbtTakeFromLastDR_Click(sender As System.Object, e As System.EventArgs) Handles cbtTakeFromLastDR.Click
        Dim DRHeaderLast As clsDRHeader


        Try
            DRHeaderLast = TryCast(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast

            Me.cmbMAName.Text = DRHeaderLast.MasterName
            Me.cmbCEName.Text = DRHeaderLast.CEName
            Me.cmbCOName.Text = DRHeaderLast.COName

            DRHeaderLast = Nothing


        Catch ex As Exception
        Finally
        End Try

    End Sub


#End Region

End Class
