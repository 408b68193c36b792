' Refreshes the vessel form from the database. procRefreshData rebuilds the daily-report tree
' under three fixed category nodes and narrows the two date pickers to the span of report end
' dates it reads. procGetYears fills the CII year combo. procRefreshCIIData builds a clsDRCII for
' one year and pushes its values into the gauge, markers and labels. GetMonitoringData binds
' monitoring rows to the grid and either opens or collapses the lower split panel. Tree nodes are
' keyed by ItemStamp plus "N", and reselecting after a refresh depends on the open DailyReport's
' node being found under that key.
Imports DevExpress.Data.Filtering
Imports DevExpress.DXperience.Demos
Imports DevExpress.Map.Native
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Win.Base
Imports DevExpress.XtraGauges.Win.Gauges.Circular
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraSpellChecker.Dictionaries
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Linq.Expressions

Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm


#Region "General"
    ''' <summary>
    ''' Rebuilds TVDR from the DRHeaders table, clearing it first so earlier nodes and expansion are
    ''' lost. RemainSelection True reselects the open report's node; False scrolls to the top.
    ''' </summary>
    Private Sub procRefreshData(ByVal RemainSelection As Boolean)

        ' Never changed, so the show-deleted branch always assigns the unfiltered query.
        Dim boolStringToBooleanReplaced As Boolean = True
        Dim parent2Completed As TreeNode
        Dim parent2NotCompleted As TreeNode
        Dim parent2Archive As TreeNode
        ' Goes from 0 to 1 on the first row and never higher, so it marks whether the date bounds
        ' have been seeded; it does not count rows.
        Dim nCounter As Integer = 0

        ' Get regvalDRDisplayDeletedDR
        If regKey IsNot Nothing Then regKey.Close()
        ' CreateSubKey opens the key if it exists and creates it otherwise, so a first run reads
        ' the False default instead of failing. The earlier handle is closed first because the
        ' field is reused on every refresh.
        regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\View")
        regvalDRDisplayDeletedDR = CBool(regKey.GetValue("DRDisplayDeletedDR", False))

        ' Clear TreeView
        TVDR.Nodes.Clear()
        ' Add Categories
        parent2NotCompleted = TVDR.Nodes.Add("ANotCompleted", "Not completed", 0, 1)
        ' Keys start with A, B, C. The two live categories use images 0 and 1 as unselected and
        ' selected images; Archive uses 2 and 3.
        parent2Completed = TVDR.Nodes.Add("BCompleted", "Completed", 0, 1)
        parent2Archive = TVDR.Nodes.Add("CArchive", "Archive", 2, 3)
        ' With no connection string the tree holds only the three empty categories, and the
        ' pickers and text boxes are left as they were.
        If Vessel.DatabaseConnectionString <> "" Then
            Dim databaseConnectionString As String = Vessel.DatabaseConnectionString
            Dim myConnection As SqlConnection = New SqlConnection(databaseConnectionString)
            Dim strSQLFilter As String = ""
            Dim mySQLCommand As SqlCommand
            ' Widened to a hundred years each way before reading. If the query fails they stay
            ' this wide; otherwise they are narrowed after the loop.
            dtpFromDate.Properties.MinValue = Date.Now.AddYears(-100)
            dtpFromDate.Properties.MaxValue = Date.Now.AddYears(100)
            dtpToDate.Properties.MinValue = Date.Now.AddYears(-100)
            dtpToDate.Properties.MaxValue = Date.Now.AddYears(100)

            txtDRNumber.Text = ""
            txtOwnerVoyNumber.Text = ""
            txtChartererVoyNumber.Text = ""

            ' Both queries sort by Number descending, so inside each category nodes run from
            ' highest number to lowest. Only the False branch leaves out deleted rows.
            Select Case regvalDRDisplayDeletedDR
                Case True
                    ' SELECT ALL
                    If boolStringToBooleanReplaced Then
                        strSQLFilter = "SELECT ItemStamp, Number, DateDREnd, OwnerVoyageNumber, ChartererVoyageNumber, IsDeleted, IsCompleted FROM DRHeaders ORDER BY Number DESC"
                    End If
                Case False
                    strSQLFilter = "SELECT ItemStamp, Number, DateDREnd, OwnerVoyageNumber, ChartererVoyageNumber, IsDeleted, IsCompleted FROM DRHeaders WHERE IsDeleted = '0' ORDER BY Number DESC"
            End Select

            mySQLCommand = New SqlCommand(strSQLFilter, myConnection)
            Try

                myConnection.Open()
                Dim myDataReader As SqlDataReader = mySQLCommand.ExecuteReader()
                Do While myDataReader.Read
                    ' Imposta i valori massimo e minimo del calendario
                    If nCounter = 0 Then
                        ' The first row seeds both bounds, and each later row only widens them.
                        ' For example, end dates on the 5th, 2nd and 9th of a month leave the
                        ' bounds at the 2nd and the 9th. With no rows, both fields keep whatever
                        ' they held before this call.
                        datFinalDateTime = myDataReader("DateDREnd")
                        datInitialDateTime = myDataReader("DateDREnd")
                        nCounter += 1
                    Else
                        If CDate(myDataReader("DateDREnd")) < datInitialDateTime Then
                            datInitialDateTime = myDataReader("DateDREnd")
                        End If
                        If CDate(myDataReader("DateDREnd")) > datFinalDateTime Then
                            datFinalDateTime = myDataReader("DateDREnd")
                        End If
                    End If
                    ' Rows are split by IsDeleted, then IsCompleted, then by whether DateDREnd is
                    ' on or after Vessel.MinEditDate; older rows go to Archive whatever their
                    ' completion. Deleted rows get LightGray text with image 5 when live or 7 in
                    ' Archive. Kept rows get image 6 when completed, 4 when not completed, and 7
                    ' with Gray text in Archive.
                    Select Case CBool(myDataReader("IsDeleted"))
                        Case True
                            Select Case CBool(myDataReader("IsCompleted"))
                                Case True
                                    If CDate(myDataReader("DateDREnd")) >= Vessel.MinEditDate Then
                                        Try
                                            ' Number must have at least 11 characters. The date
                                            ' is shown as the culture's short date. If either
                                            ' step fails, the empty Catch drops only this row.
                                            parent2Completed.Nodes.Add(myDataReader("ItemStamp").ToString & "N", myDataReader("Number").ToString.Substring(7, 4) & " (" & CDate(myDataReader("DateDREnd")).ToShortDateString & " " & CType(myDataReader("DateDREnd"), DateTime).DayOfWeek.ToString() & ")", 5, 5)
                                            parent2Completed.Nodes(myDataReader("ItemStamp").ToString & "N").ForeColor = Color.LightGray
                                        Catch ex As Exception
                                        End Try
                                    Else
                                        Try
                                            ' Text example: a Number holding 1234 at zero-based
                                            ' positions 7 to 10 and ending on a Monday gives "1234
                                            ' (<short date> Monday)".
                                            parent2Archive.Nodes.Add(myDataReader("ItemStamp").ToString & "N", myDataReader("Number").ToString.Substring(7, 4) & " (" & CDate(myDataReader("DateDREnd")).ToShortDateString & " " & CType(myDataReader("DateDREnd"), DateTime).DayOfWeek.ToString() & ")", 7, 7)
                                            parent2Archive.Nodes(myDataReader("ItemStamp").ToString & "N").ForeColor = Color.LightGray
                                        Catch ex As Exception
                                        End Try
                                    End If
                                Case False
                                    If CDate(myDataReader("DateDREnd")) >= Vessel.MinEditDate Then
                                        Try
                                            parent2NotCompleted.Nodes.Add(myDataReader("ItemStamp").ToString & "N", myDataReader("Number").ToString.Substring(7, 4) & " (" & CDate(myDataReader("DateDREnd")).ToShortDateString & " " & CType(myDataReader("DateDREnd"), DateTime).DayOfWeek.ToString() & ")", 5, 5)
                                            parent2NotCompleted.Nodes(myDataReader("ItemStamp").ToString & "N").ForeColor = Color.LightGray
                                        Catch ex As Exception
                                        End Try
                                    Else
                                        Try
                                            parent2Archive.Nodes.Add(myDataReader("ItemStamp").ToString & "N", myDataReader("Number").ToString.Substring(7, 4) & " (" & CDate(myDataReader("DateDREnd")).ToShortDateString & " " & CType(myDataReader("DateDREnd"), DateTime).DayOfWeek.ToString() & ")", 7, 7)
                                            parent2Archive.Nodes(myDataReader("ItemStamp").ToString & "N").ForeColor = Color.LightGray
                                        Catch ex As Exception
                                        End Try
                                    End If
                            End Select
                        Case False
                            Select Case CBool(myDataReader("IsCompleted"))
                                Case True
                                    If CDate(myDataReader("DateDREnd")) >= Vessel.MinEditDate Then
                                        Try
                                            parent2Completed.Nodes.Add(myDataReader("ItemStamp").ToString & "N", myDataReader("Number").ToString.Substring(7, 4) & " (" & CDate(myDataReader("DateDREnd")).ToShortDateString & " " & CType(myDataReader("DateDREnd"), DateTime).DayOfWeek.ToString() & ")", 6, 6)
                                            ' DayOfWeek.ToString yields the English enum name
                                            ' whatever the culture, so these literal comparisons
                                            ' hold on any locale. Only kept, live reports ending
                                            ' on a weekend turn Blue; the rest keep the default
                                            ' colour.
                                            Select Case CType(myDataReader("DateDREnd"), DateTime).DayOfWeek.ToString()
                                                Case "Saturday"
                                                    parent2Completed.Nodes(myDataReader("ItemStamp").ToString & "N").ForeColor = Color.Blue
                                                Case "Sunday"
                                                    parent2Completed.Nodes(myDataReader("ItemStamp").ToString & "N").ForeColor = Color.Blue
                                            End Select
                                        Catch ex As Exception
                                        End Try
                                    Else
                                        Try
                                            parent2Archive.Nodes.Add(myDataReader("ItemStamp").ToString & "N", myDataReader("Number").ToString.Substring(7, 4) & " (" & CDate(myDataReader("DateDREnd")).ToShortDateString & " " & CType(myDataReader("DateDREnd"), DateTime).DayOfWeek.ToString() & ")", 7, 7)
                                            parent2Archive.Nodes(myDataReader("ItemStamp").ToString & "N").ForeColor = Color.Gray
                                        Catch ex As Exception
                                        End Try
                                    End If
                                Case False
                                    If CDate(myDataReader("DateDREnd")) >= Vessel.MinEditDate Then
                                        Try
                                            parent2NotCompleted.Nodes.Add(myDataReader("ItemStamp").ToString & "N", myDataReader("Number").ToString.Substring(7, 4) & " (" & CDate(myDataReader("DateDREnd")).ToShortDateString & " " & CType(myDataReader("DateDREnd"), DateTime).DayOfWeek.ToString() & ")", 4, 4)
                                            Select Case CType(myDataReader("DateDREnd"), DateTime).DayOfWeek.ToString()
                                                Case "Saturday"
                                                    parent2NotCompleted.Nodes(myDataReader("ItemStamp").ToString & "N").ForeColor = Color.Blue
                                                Case "Sunday"
                                                    parent2NotCompleted.Nodes(myDataReader("ItemStamp").ToString & "N").ForeColor = Color.Blue
                                            End Select
                                        Catch ex As Exception
                                        End Try
                                    Else
                                        Try
                                            parent2Archive.Nodes.Add(myDataReader("ItemStamp").ToString & "N", myDataReader("Number").ToString.Substring(7, 4) & " (" & CDate(myDataReader("DateDREnd")).ToShortDateString & " " & CType(myDataReader("DateDREnd"), DateTime).DayOfWeek.ToString() & ")", 7, 7)
                                            parent2Archive.Nodes(myDataReader("ItemStamp").ToString & "N").ForeColor = Color.Gray
                                        Catch ex As Exception
                                        End Try
                                    End If
                            End Select
                    End Select
                Loop
                ' Narrowed only after every row is read, so the pickers cannot go outside the
                ' loaded end-date span. Both are then set to the full span.
                myDataReader.Close()
                myConnection.Close()
                dtpFromDate.Properties.MinValue = datInitialDateTime
                dtpFromDate.Properties.MaxValue = datFinalDateTime
                dtpToDate.Properties.MinValue = datInitialDateTime
                dtpToDate.Properties.MaxValue = datFinalDateTime
                dtpFromDate.EditValue = datInitialDateTime
                dtpToDate.EditValue = datFinalDateTime
            Catch ex As Exception
                myConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "frmVessel:procRefreshData", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        TVDR.ExpandAll()
        If RemainSelection = False Then
            TVDR.Nodes(0).EnsureVisible()
        Else
            ' Find searches every level for the open report's key. If that report was not added,
            ' because it was filtered out as deleted or dropped by its Catch, Find returns an
            ' empty array and indexing it throws. Callers must therefore pass True only when that
            ' node is sure to exist.
            TVDR.SelectedNode = TVDR.Nodes.Find(DailyReport.DRHeader.ItemStamp & "N", True)(0)
        End If

    End Sub
    ''' <summary>
    ''' Lists every year that clsDRCIIDataList returns, in its order. It then selects the current
    ''' calendar year even if that year is not in the list, and stores it in flagCIIYear.
    ''' flagLoadingData is set while Text changes, since setting Text raises the combo's change
    ''' events.
    ''' </summary>
    Private Sub procGetYears()
        Dim objAllCIIData As New clsDRCIIDataList(Vessel.DatabaseConnectionString)
        cmbCIIYear.Properties.Items.Clear()
        For nCIIItem As Integer = 0 To objAllCIIData.Count - 1
            cmbCIIYear.Properties.Items.Add(objAllCIIData.Item(nCIIItem).CIIYear.ToString)
        Next
        flagLoadingData = True
        cmbCIIYear.Text = DateTime.Today.Year.ToString
        flagCIIYear = DateTime.Today.Year
        flagLoadingData = False
    End Sub
    ''' <summary>
    ''' Rebuilds CIIAttained for nCIIYear and shows it. The ice-class argument is True only when the
    ''' global ApplyIceClassCFactor setting is on and Vessel.IceClass is exactly "1A Super" or "1A".
    ''' Any other text, including different case or spacing, passes False.
    ''' </summary>
    Private Sub procRefreshCIIData(ByVal nCIIYear As Integer)
        If frmZALVINIA.ZALVINIA.ApplyIceClassCFactor Then
            Select Case Vessel.IceClass
                Case "1A Super"
                    CIIAttained = New clsDRCII(Vessel, nCIIYear, frmZALVINIA.ZALVINIA.ExcludeOffHire, True)
                Case "1A"
                    CIIAttained = New clsDRCII(Vessel, nCIIYear, frmZALVINIA.ZALVINIA.ExcludeOffHire, True)
                Case Else
                    CIIAttained = New clsDRCII(Vessel, nCIIYear, frmZALVINIA.ZALVINIA.ExcludeOffHire, False)
            End Select
        Else
            CIIAttained = New clsDRCII(Vessel, nCIIYear, frmZALVINIA.ZALVINIA.ExcludeOffHire, False)
        End If
        If CIIAttained.IsValidCII Then
            CIICommunicate.Text = ""
            CIICommunicateInternal.Text = ""
            scaleCII.MinValue = CIIAttained.CIIDboundaryMin
            scaleCII.MaxValue = CIIAttained.CIIDboundaryMax
            scaleCII.Value = CIIAttained.CIIAttained
            markerCIIRequired.Value = CIIAttained.CIIRequired
            ' FormatNumber with 3 decimals rounds for display, for example 4.56789 becomes 4.568.
            RequiredCII.Text = "Required CII: " & FormatNumber(CIIAttained.CIIRequired, 3)
            markerCIITargeted.Value = CIIAttained.CIITargeted
            TargetedCII.Text = "Targeted CII: " & FormatNumber(CIIAttained.CIITargeted, 3)
            RateB.Text = "B: " & FormatNumber(CIIAttained.CIID1boundary, 3)
            RateC.Text = "C: " & FormatNumber(CIIAttained.CIID2boundary, 3)
            RateD.Text = "D: " & FormatNumber(CIIAttained.CIID3boundary, 3)
            RateE.Text = "E: " & FormatNumber(CIIAttained.CIID4boundary, 3)

            CIIDateFrom.Text = CIIAttained.DateInitial.ToShortDateString
            CIIDateTo.Text = CIIAttained.DateFinal.ToShortDateString
            ' The five ranges tile the scale end to end: Min to D1 is A, D1 to D2 is B, and so on
            ' up to D4 to Max as E. Each RateX label shows its range's start value. Example: with
            ' Min 2, boundaries 3, 4, 5, 6 and Max 8, an attained 4.5 lies in RangeC.
            Me.scaleCII.Ranges.Item("RangeA").StartValue = CIIAttained.CIIDboundaryMin
            Me.scaleCII.Ranges.Item("RangeA").EndValue = CIIAttained.CIID1boundary
            Me.scaleCII.Ranges.Item("RangeB").StartValue = CIIAttained.CIID1boundary
            Me.scaleCII.Ranges.Item("RangeB").EndValue = CIIAttained.CIID2boundary
            Me.scaleCII.Ranges.Item("RangeC").StartValue = CIIAttained.CIID2boundary
            Me.scaleCII.Ranges.Item("RangeC").EndValue = CIIAttained.CIID3boundary
            Me.scaleCII.Ranges.Item("RangeD").StartValue = CIIAttained.CIID3boundary
            Me.scaleCII.Ranges.Item("RangeD").EndValue = CIIAttained.CIID4boundary
            Me.scaleCII.Ranges.Item("RangeE").StartValue = CIIAttained.CIID4boundary
            Me.scaleCII.Ranges.Item("RangeE").EndValue = CIIAttained.CIIDboundaryMax
            ' Reads the flag back from CIIAttained rather than reusing the value passed to its
            ' constructor.
            If CIIAttained.ApplyIceClassCFactor Then
                CIIApplyCorrectionFactorsCommunicate.Text = "Correction factors applied"
            Else
                CIIApplyCorrectionFactorsCommunicate.Text = ""

            End If
        Else
            ' On an invalid result the values and labels are reset and CIIAttained.Communicate is
            ' shown. The scale limits, the five ranges and the RateB to RateE texts keep what the
            ' last valid call set.
            scaleCII.Value = 0
            RequiredCII.Text = ""
            TargetedCII.Text = ""
            markerCIIRequired.Value = 0
            markerCIITargeted.Value = 0
            CIIDateFrom.Text = ""
            CIIDateTo.Text = ""
            CIICommunicate.Text = "NOT CALCULATED"
            CIICommunicateInternal.Text = CIIAttained.Communicate
            CIIApplyCorrectionFactorsCommunicate.Text = ""

        End If

    End Sub
    ''' <summary>
    ''' Shows the open report's monitoring rows in the lower split panel, or collapses it.
    ''' LoadFromDatabase reloads MonitoringDailyReport for DailyReport.DRHeader.Number; without it
    ''' the existing list is reused, so that list must already exist. The panel opens when the list
    ''' is non-empty and flagIsDREditied is set, or whenever EnforceShow is True, even for an empty
    ''' list.
    ''' </summary>
    Public Sub GetMonitoringData(Optional ByVal LoadFromDatabase As Boolean = False, Optional ByVal EnforceShow As Boolean = False)
        ' Held True for the whole method, covering the data-source change and the panel visibility
        ' change.
        flagLoadingData = True
        If LoadFromDatabase Then
            MonitoringDailyReport = New clsDRMonitoringList(DailyReport.DRHeader.Number, Vessel.DatabaseConnectionString, False)
        End If
        If (MonitoringDailyReport.Count <> 0) And flagIsDREditied = True Then
            splitDailyReport.PanelVisibility = SplitPanelVisibility.Both
            flagMonitoringExpanded = True

            gridMonitoring.DataSource = MonitoringDailyReport
            gridMonitoring.MainView.RefreshData()

            ' Integer.MinValue is the DevExpress invalid row handle, meaning no row has focus, and
            ' then the stored stamp is cleared. If looking up the focused row throws, the empty
            ' Catch keeps the previous stamp.
            If Me.BandedGridViewMonitoring.FocusedRowHandle <> Integer.MinValue Then
                Try
                    flagSelectedMonitoringItemStamp = MonitoringDailyReport(BandedGridViewMonitoring.GetFocusedDataSourceRowIndex).ItemStamp
                Catch ex As Exception
                End Try
            Else
                flagSelectedMonitoringItemStamp = ""
            End If

        Else
            If EnforceShow = True Then
                splitDailyReport.PanelVisibility = SplitPanelVisibility.Both
                flagMonitoringExpanded = True

                gridMonitoring.DataSource = MonitoringDailyReport
                gridMonitoring.MainView.RefreshData()

                If Me.BandedGridViewMonitoring.FocusedRowHandle <> Integer.MinValue Then
                    Try
                        flagSelectedMonitoringItemStamp = MonitoringDailyReport(BandedGridViewMonitoring.GetFocusedDataSourceRowIndex).ItemStamp
                    Catch ex As Exception
                    End Try
                Else
                    flagSelectedMonitoringItemStamp = ""
                End If
            Else
                ' The list is emptied in place, so later calls without LoadFromDatabase see Count
                ' 0 and stay collapsed unless EnforceShow is passed.
                MonitoringDailyReport.Clear()
                splitDailyReport.PanelVisibility = SplitPanelVisibility.Panel1
                flagMonitoringExpanded = False
            End If
        End If
        flagLoadingData = False

    End Sub
#End Region

End Class
