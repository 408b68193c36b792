' Shows a dialog where the user picks trend series, or the single report-values entry, and a date
' range, then builds a repTrends report and opens its ribbon preview. The constructor only stores
' the job, vessel connection string, vessel stamp and open mode. Load then runs procGetData, which
' fills the checklist and reads the date bounds from the database, followed by procSetUpButtons,
' which enables controls from that data. Each method branches on the open mode,
' "AdvancedReportTrends" or "ReportValuesTrends". The date pickers' change handlers keep
' datFromDate and datToDate current, and the OK button reads them.
Imports System.Data.SqlClient

Public Class dlgTrendsSelect

    Private flagLoadingData As Boolean = False

    Private flagOpenMode As String = ""
    Public JobItemStamp As String = ""
    Private flagSelectedTrendItemStamp As String = ""
    Private VesselConnectionString As String = ""
    Private VesselItemStamp As String = ""
    ''' <summary>
    ''' Unit title that every checked trend must share; an empty string means no unit is locked yet.
    ''' </summary>
    Private flagUnitSelected As String = ""

    ''' <summary>
    ''' Earliest and latest dates found in the data; they bound both pickers and are restored by the
    ''' reset button.
    ''' </summary>
    Private datMinDate, datMaxDate As Date
    Private datFromDate, datToDate As Date
    Private JobEdited As clsMAJob
    ''' <summary>
    ''' Holds the ItemStamps of the checked trends; it is cleared on each OK click before being
    ''' refilled.
    ''' </summary>
    Private TrendsListSelected As ArrayList = New ArrayList
    Private TrendsList As clsMATrendsList
    Private ReportsList As clsMALogReportItemList

    ''' <summary>
    ''' Only stores its arguments; nothing is read from the database until the Load event runs
    ''' procGetData.
    ''' </summary>
    Public Sub New(ByRef relJobEdited As clsMAJob, relVesselConnectionString As String, relVesselItemStamp As String, OpenMode As String)

        ' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        JobEdited = relJobEdited
        VesselConnectionString = relVesselConnectionString
        VesselItemStamp = relVesselItemStamp
        flagOpenMode = OpenMode

    End Sub

    Private Sub dlgTrendsSelect_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Repaints the main form whenever this dialog loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgTrendsSelect_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A Graphics object is created only to read the screen DPI and is disposed once the fonts
        ' are set.
        Dim Gx As Graphics = Me.CreateGraphics

        If Gx.DpiX = 96 Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Scales the form font by 96/DPI, so at 120 DPI a 10 pt font becomes 8 pt; the listed
            ' controls use 100/DPI instead, giving about 8.33 pt.
            Font = New Drawing.Font(Font.FontFamily, Font.Size * 96 / Gx.DpiX)
            cbtOK.Font = New Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / Gx.DpiX)
            cbtCancel.Font = New Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / Gx.DpiX)
            cbtResetDateTime.Font = New Drawing.Font(cbtResetDateTime.Font.FontFamily, cbtResetDateTime.Font.Size * 100 / Gx.DpiX)
            chkListTrends.Font = New Drawing.Font(chkListTrends.Font.FontFamily, chkListTrends.Font.Size * 100 / Gx.DpiX)
            chkEncloseTable.Font = New Drawing.Font(chkEncloseTable.Font.FontFamily, chkEncloseTable.Font.Size * 100 / Gx.DpiX)
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        Gx.Dispose()

        ' Data must load before procSetUpButtons, because that method reads the list counts and
        ' checked items filled here.
        procGetData()
        procSetUpButtons()

        flagLoadingData = False
    End Sub


    ' #####################################################################################################
    ' ################################# Procedure to load data from database ##############################
    ' #####################################################################################################

    Private Sub procGetData()

        Select Case flagOpenMode

            Case "AdvancedReportTrends"

                ' Titles are added in list order, so checklist index N is TrendsList item N; the
                ' ItemCheck handler and cbtOK_Click both depend on that pairing.
                TrendsList = New clsMATrendsList(JobEdited.AdvancedReportItemStamp, VesselConnectionString)
                For ind = 0 To (TrendsList.Count - 1)
                    chkListTrends.Items.Add(TrendsList.Item(ind).TrendTitle)
                Next

                ' With no trends there is nothing to bound, so both pickers are pinned to today.
                If TrendsList.Count = 0 Then
                    datMinDate = Date.Today
                    datMaxDate = Date.Today
                Else

                    ' --------------- L e t ' s   f i n d   o u t   M I N   a n d   M A X   d a t e s ---------------
                    If VesselConnectionString <> "" And JobEdited.JobNumber <> "" Then

                        Dim DBConnection As New SqlConnection(VesselConnectionString)
                        ' The aggregate returns one row with NULL values when no undeleted rows
                        ' match the job's ItemStamp; the DBNull checks below turn each NULL into
                        ' today.
                        Dim SelectSQL As String = "SELECT MIN(MAS_Date) AS MinDate, MAX(MAS_Date) AS MaxDate FROM MATrendsReports WHERE MAS_JobItemStamp=@MAS_JobItemStamp AND MAS_IsDeleted='False'"
                        Dim SelectCMD As New SqlCommand(SelectSQL, DBConnection)
                        SelectCMD.Parameters.AddWithValue("@MAS_JobItemStamp", JobEdited.ItemStamp)
                        Try
                            DBConnection.Open()
                            Dim DBReader As SqlDataReader = SelectCMD.ExecuteReader
                            Do While DBReader.Read
                                If DBReader("MinDate") IsNot DBNull.Value Then
                                    datMinDate = CDate(DBReader("MinDate"))
                                Else
                                    datMinDate = Date.Today
                                End If

                                If DBReader("MaxDate") IsNot DBNull.Value Then
                                    datMaxDate = CDate(DBReader("MaxDate"))
                                Else
                                    datMaxDate = Date.Today
                                End If
                            Loop

                            DBReader.Close()
                            DBConnection.Close()

                        Catch ex As Exception
                            ' On any database error both bounds fall back to today, so the pickers
                            ' still get a valid range.
                            DBConnection.Close()
                            datMinDate = Date.Today
                            datMaxDate = Date.Today
                        End Try

                    Else

                        datMinDate = Date.Today
                        datMaxDate = Date.Today

                    End If
                    ' ---------------

                End If

            Case "ReportValuesTrends"

                ' The vessel is loaded by its stamp so the report list can be built for this job
                ' number on that vessel.
                Dim MachinerVessel As New clsVessel(New clsVesselPathCollection)
                MachinerVessel.LoadByItemStamp(VesselItemStamp)

                ReportsList = New clsMALogReportItemList("", JobEdited.JobNumber, MachinerVessel, True)

                ' Only one fixed entry exists in this mode; it is found by its text and starts
                ' checked.
                chkListTrends.Items.Add("Reports values")
                chkListTrends.Items("Reports values").CheckState = CheckState.Checked


                If ReportsList.Count = 0 Then
                    datMinDate = Date.Today
                    datMaxDate = Date.Today
                Else

                    If VesselConnectionString <> "" And JobEdited.JobNumber <> "" Then

                        Dim DBConnection As New SqlConnection(VesselConnectionString)
                        ' Unlike the trends query, a NULL result here leaves the existing field
                        ' value in place rather than setting today.
                        Dim SelectSQL As String = "SELECT MIN(MAR_DateTime) AS MinDate, MAX(MAR_DateTime) AS MaxDate FROM MALogReports WHERE MAR_JobNumber=@MAR_JobNumber"
                        Dim SelectCMD As New SqlCommand(SelectSQL, DBConnection)
                        SelectCMD.Parameters.AddWithValue("@MAR_JobNumber", JobEdited.JobNumber)
                        Try
                            DBConnection.Open()
                            Dim DBReader As SqlDataReader = SelectCMD.ExecuteReader
                            Do While DBReader.Read
                                If DBReader("MinDate") IsNot DBNull.Value Then
                                    datMinDate = CDate(DBReader("MinDate"))
                                End If

                                If DBReader("MaxDate") IsNot DBNull.Value Then
                                    datMaxDate = CDate(DBReader("MaxDate"))
                                End If
                            Loop

                            DBReader.Close()
                            DBConnection.Close()

                        Catch ex As Exception
                            DBConnection.Close()
                            datMinDate = Date.Today
                            datMaxDate = Date.Today
                        End Try

                    Else

                        datMinDate = Date.Today
                        datMaxDate = Date.Today

                    End If

                End If

        End Select

        ' Both pickers share the same bounds; the start picker opens at the earliest date and the
        ' end picker at the latest.
        dtpInitialDate.Properties.MinValue = datMinDate
        dtpInitialDate.Properties.MaxValue = datMaxDate
        dtpInitialDate.DateTime = datMinDate

        dtpFinalDate.Properties.MinValue = datMinDate
        dtpFinalDate.Properties.MaxValue = datMaxDate
        dtpFinalDate.DateTime = datMaxDate

    End Sub 'procGetData

    ' #####################################################################################################
    ' ########################## Procedure to decide button status according permissions #################
    ' #####################################################################################################

    Private Sub procSetUpButtons()
        Select Case flagOpenMode
            Case "AdvancedReportTrends"

                ' With no trends, OK and the date panel are disabled and the checked-item test is
                ' skipped.
                If TrendsList.Count = 0 Then
                    cbtOK.Enabled = False
                    panDates.Enabled = False
                    Exit Sub
                Else
                    panDates.Enabled = True
                End If

                ' OK is enabled only while at least one trend is checked.
                If chkListTrends.CheckedItemsCount = 0 Then
                    cbtOK.Enabled = False
                    Exit Sub
                Else
                    cbtOK.Enabled = True
                End If

            Case "ReportValuesTrends"

                ' In report-values mode, OK depends only on whether any reports exist, because the
                ' one entry is always checked.
                If ReportsList.Count = 0 Then
                    cbtOK.Enabled = False
                    panDates.Enabled = False
                    Exit Sub
                Else
                    cbtOK.Enabled = True
                    panDates.Enabled = True
                End If

        End Select


    End Sub 'procSetUpButtons

    Private Sub dtpInitialDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpInitialDate.EditValueChanged

        ' .Date drops the time of day, so the chosen range is measured in whole days.
        datFromDate = dtpInitialDate.DateTime.Date
    End Sub

    Private Sub dtpFinalDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpFinalDate.EditValueChanged

        datToDate = dtpFinalDate.DateTime.Date
    End Sub

    Private Sub cbtResetDateTime_Click(sender As Object, e As EventArgs) Handles cbtResetDateTime.Click
        ' reset date and time 
        dtpInitialDate.DateTime = datMinDate
        dtpFinalDate.DateTime = datMaxDate

    End Sub

    Private Sub chkListTrends_ItemCheck(sender As Object, e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles chkListTrends.ItemCheck
        Select Case flagOpenMode

            Case "AdvancedReportTrends"

                ' The first check locks the unit of the clicked item (e.Index); the loop writes
                ' the same value on every pass.
                If flagUnitSelected = "" Then
                    For ind As Integer = 0 To (TrendsList.Count - 1)
                        flagUnitSelected = TrendsList.Item(e.Index).TrendUnitTitle
                    Next

                    ' Only trends whose unit matches stay enabled, so a report never mixes units.
                    ' For example, with A and B in bar and C in °C, checking A disables C.
                    For ind As Integer = 0 To (TrendsList.Count - 1)
                        If TrendsList.Item(ind).TrendUnitTitle = flagUnitSelected Then
                            chkListTrends.Items(TrendsList.Item(ind).TrendTitle).Enabled = True
                        Else
                            chkListTrends.Items(TrendsList.Item(ind).TrendTitle).Enabled = False
                        End If
                    Next

                Else
                    ' Once the checklist reports no checked items, the lock is released and every
                    ' trend is enabled again.
                    If chkListTrends.CheckedItemsCount = 0 Then
                        flagUnitSelected = ""
                        For ind As Integer = 0 To (TrendsList.Count - 1)
                            chkListTrends.Items(ind).Enabled = True
                        Next
                    End If
                End If
            Case "ReportValuesTrends"
                ' Disabling the only entry keeps it checked, so the report always includes the
                ' report values.
                chkListTrends.Items(0).Enabled = False
        End Select

        ' Button state is re-evaluated after every check change.
        procSetUpButtons()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim dat As Date

        ' If the end date is before the start date they are swapped, so a start of day 10 and an
        ' end of day 2 become day 2 to day 10.
        If datToDate < datFromDate Then
            dat = datToDate
            datToDate = datFromDate
            datFromDate = dat
        End If

        Select Case flagOpenMode
            Case "AdvancedReportTrends"

                TrendsListSelected.Clear()
                Dim ReportTrends As repTrends
                For ind As Integer = 0 To (chkListTrends.Items.Count - 1)
                    If chkListTrends.Items(ind).CheckState = CheckState.Checked Then
                        ' The checklist index maps directly to TrendsList because both were filled
                        ' in the same order.
                        TrendsListSelected.Add(TrendsList.Item(ind).ItemStamp)
                    End If
                Next
                ' The checked trend stamps, the current user's signature, the enclose-table option
                ' and the whole-day range are all passed to the report.
                ReportTrends = New repTrends(TrendsListSelected, frmZALVINIA.ZALVINIA.User.UserSignature, VesselConnectionString, VesselItemStamp, JobEdited.ItemStamp, chkEncloseTable.Checked, datFromDate, datToDate)
                Dim PrintTool As New DevExpress.XtraReports.UI.ReportPrintTool(ReportTrends, False)
                PrintTool.ShowRibbonPreview()

            Case "ReportValuesTrends"

                Dim ReportTrends As repTrends
                ' This overload takes no trend list; the report is built from the job, vessel and
                ' date range alone.
                ReportTrends = New repTrends(frmZALVINIA.ZALVINIA.User.UserSignature, VesselConnectionString, VesselItemStamp, JobEdited.ItemStamp, chkEncloseTable.Checked, datFromDate, datToDate)
                Dim PrintTool As New DevExpress.XtraReports.UI.ReportPrintTool(ReportTrends, False)
                PrintTool.ShowRibbonPreview()

        End Select

    End Sub
End Class
