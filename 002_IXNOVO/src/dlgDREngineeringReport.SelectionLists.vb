' Fills the engineering report dialog's date pickers and From/To combo boxes from the DRHeaders
' table, and handles its check boxes and buttons. Each refresh routine does nothing when
' Vessel.DatabaseConnectionString is empty, opens its own connection, reads one column and shows
' any database error in a message box instead of raising it. procRefreshDates also writes the form
' fields datInitialDateTime and datFinalDateTime and sets the picker limits from them. OK runs
' procGenerateEngineeringReport_V4 only when the vessel's report type is "Ver4".
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGauges.Core.Model
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraSpellChecker.Parser
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports DevExpress.XtraPrinting.Native.Extensions


Partial Public Class dlgDREngineeringReport
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub procRefreshDates()
        Dim intCounter As Integer = 0
        ' Returning here leaves the pickers' limits and values exactly as they were before the
        ' call.
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        Dim sqlConnection1 As New SqlConnection(Vessel.DatabaseConnectionString)
        ' These hundred-year limits either side of today are replaced after the query, since every
        ' path past this point reaches the assignments that follow the query.
        dtpInitialDate.Properties.MinValue = Date.Today.AddYears(-100)
        dtpInitialDate.Properties.MaxValue = Date.Today.AddYears(100)
        dtpFinalDate.Properties.MinValue = Date.Today.AddYears(-100)
        dtpFinalDate.Properties.MaxValue = Date.Today.AddYears(100)
        Dim SQL As String = "" : Dim SQLCommand As SqlCommand
        ' Only headers not marked deleted count; the minimum and maximum are still found by
        ' comparison, so the loop does not depend on this ordering.
        SQL = "SELECT DateDREnd FROM DRHeaders WHERE IsDeleted='False' ORDER BY DateDREnd"
        SQLCommand = New SqlCommand(SQL, sqlConnection1)
        Try
            sqlConnection1.Open()
            Dim sqlReader1 As SqlDataReader = SQLCommand.ExecuteReader()
            While sqlReader1.Read()
                If sqlReader1("DateDREnd") IsNot DBNull.Value Then
                    ' intCounter is a first-row flag: the first non-null date seeds both bounds,
                    ' and later rows only widen them. For example, dates 3 Jan, 10 Jan and 7 Jan
                    ' give initial 3 Jan and final 10 Jan.
                    If intCounter = 0 Then
                        datFinalDateTime = CDate(sqlReader1("DateDREnd"))
                        datInitialDateTime = CDate(sqlReader1("DateDREnd"))
                        intCounter += 1
                    Else
                        If CDate(sqlReader1("DateDREnd")) < datInitialDateTime Then datInitialDateTime = CDate(sqlReader1("DateDREnd"))
                        If CDate(sqlReader1("DateDREnd")) > datFinalDateTime Then datFinalDateTime = CDate(sqlReader1("DateDREnd"))
                    End If
                End If
            End While
            sqlReader1.Close()
        Catch ex As Exception
            ' After an error the code carries on, and if no non-null date was read, both fields
            ' keep whatever values they held before this call.
            XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        sqlConnection1.Close()
        ' Both pickers' minimum is one day after the earliest report date, so with the example
        ' above the allowed range is 4 Jan to 10 Jan.
        dtpInitialDate.Properties.MinValue = datInitialDateTime.AddDays(1)
        ' If assigning the latest date as maximum raises, one day later is used instead. With a
        ' single report on 5 Jan, the minimum becomes 6 Jan and the maximum 5 Jan, or 6 Jan
        ' through this fallback.
        Try : dtpInitialDate.Properties.MaxValue = datFinalDateTime : Catch ex As Exception : dtpInitialDate.Properties.MaxValue = datFinalDateTime.AddDays(1) : End Try
        dtpFinalDate.Properties.MinValue = datInitialDateTime.AddDays(1)
        Try : dtpFinalDate.Properties.MaxValue = datFinalDateTime : Catch ex As Exception : dtpFinalDate.Properties.MaxValue = datFinalDateTime.AddDays(1) : End Try
        ' Both pickers start on the latest report date, not the earliest, with the same
        ' one-day-later fallback.
        Try : dtpInitialDate.DateTime = datFinalDateTime : Catch ex As Exception : dtpInitialDate.DateTime = datFinalDateTime.AddDays(1) : End Try
        Try : dtpFinalDate.DateTime = datFinalDateTime : Catch ex As Exception : dtpFinalDate.DateTime = datFinalDateTime.AddDays(1) : End Try
    End Sub

    Private Sub procRefreshCmbDRNumbers()
        ' The lists are cleared before the connection check, so with no connection string they
        ' stay empty, without even the blank entry.
        cmbFromDRNumber.Properties.Items.Clear()
        cmbToDRNumber.Properties.Items.Clear()
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        Dim sqlConnection1 As New SqlConnection(Vessel.DatabaseConnectionString)
        Dim SQL As String = "" : Dim SQLCommand As SqlCommand
        ' Unlike the date query, this does not filter on IsDeleted, and DISTINCT with descending
        ' order puts the highest number first.
        SQL = "SELECT DISTINCT Number FROM DRHeaders ORDER BY Number DESC"
        SQLCommand = New SqlCommand(SQL, sqlConnection1)
        ' A blank first entry sits ahead of the numbers in both lists.
        cmbFromDRNumber.Properties.Items.Add("")
        cmbToDRNumber.Properties.Items.Add("")
        Try
            sqlConnection1.Open()
            Dim sqlReader1 As SqlDataReader = SQLCommand.ExecuteReader()
            While sqlReader1.Read()
                If sqlReader1("Number") IsNot DBNull.Value Then
                    ' Both combos receive the same text for each non-null number, so the From and
                    ' To lists are always identical.
                    cmbFromDRNumber.Properties.Items.Add(sqlReader1("Number").ToString)
                    cmbToDRNumber.Properties.Items.Add(sqlReader1("Number").ToString)
                End If
            End While
            sqlReader1.Close()
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        sqlConnection1.Close()
    End Sub

    Private Sub procRefreshCmbVoyages()
        ' All four voyage combos are cleared before the connection check, as with the report
        ' numbers.
        cmbFromOVNumber.Properties.Items.Clear()
        cmbToOVNumber.Properties.Items.Clear()
        cmbFromCVNumber.Properties.Items.Clear()
        cmbToCVNumber.Properties.Items.Clear()
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        Dim sqlConnection1 As New SqlConnection(Vessel.DatabaseConnectionString)

        Dim SQLOwnerVoyage As String = "" : Dim SQLChartererVoyage As String = ""
        Dim SQLOwnerVoyageCommand As SqlCommand
        Dim SQLChartererVoyageCommand As SqlCommand
        SQLOwnerVoyage = "SELECT DISTINCT OwnerVoyageNumber FROM DRHeaders ORDER BY OwnerVoyageNumber DESC"
        SQLChartererVoyage = "SELECT DISTINCT ChartererVoyageNumber FROM DRHeaders ORDER BY ChartererVoyageNumber DESC"

        SQLOwnerVoyageCommand = New SqlCommand(SQLOwnerVoyage, sqlConnection1)
        SQLChartererVoyageCommand = New SqlCommand(SQLChartererVoyage, sqlConnection1)

        cmbFromOVNumber.Properties.Items.Add("")
        cmbToOVNumber.Properties.Items.Add("")

        'OWNER VOYAGE
        Try
            ' The connection opened here also serves the charterer query, and it is closed only
            ' once, at the end of the routine.
            sqlConnection1.Open()
            Dim sqlReader1 As SqlDataReader = SQLOwnerVoyageCommand.ExecuteReader()
            While sqlReader1.Read()
                If sqlReader1("OwnerVoyageNumber") IsNot DBNull.Value Then
                    cmbFromOVNumber.Properties.Items.Add(sqlReader1("OwnerVoyageNumber").ToString)
                    cmbToOVNumber.Properties.Items.Add(sqlReader1("OwnerVoyageNumber").ToString)
                End If
            End While
            sqlReader1.Close()
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'CHARTERER VOYAGE
        cmbFromCVNumber.Properties.Items.Add("")
        cmbToCVNumber.Properties.Items.Add("")
        Try
            ' This runs even if the owner query failed; if the connection never opened, this call
            ' raises as well and a second message is shown.
            Dim sqlReader1 As SqlDataReader = SQLChartererVoyageCommand.ExecuteReader()
            While sqlReader1.Read()
                If sqlReader1("ChartererVoyageNumber") IsNot DBNull.Value Then
                    cmbFromCVNumber.Properties.Items.Add(sqlReader1("ChartererVoyageNumber").ToString)
                    cmbToCVNumber.Properties.Items.Add(sqlReader1("ChartererVoyageNumber").ToString)
                End If
            End While
            sqlReader1.Close()
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sqlConnection1.Close()
    End Sub

    Private Sub chkACDRNumbers_CheckedChanged(sender As Object, e As EventArgs) Handles chkACDRNumbers.CheckedChanged
        ' Each check box enables its group box when checked and disables it when unchecked, so the
        ' matching From/To selection can only be edited while its box is ticked.
        Select Case chkACDRNumbers.Checked
            Case True : gboxDRNumbers.Enabled = True
            Case False : gboxDRNumbers.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Same check box to group box pairing as for report numbers, here for owner voyages.
    ''' </summary>
    Private Sub chkACOwnerVoyageNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkACOwnerVoyageNo.CheckedChanged
        Select Case chkACOwnerVoyageNo.Checked
            Case True : gboxOwnerVoyageNumbers.Enabled = True
            Case False : gboxOwnerVoyageNumbers.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Same pairing again, here for charterer voyages.
    ''' </summary>
    Private Sub chkACChartererVoyageNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkACChartererVoyageNo.CheckedChanged
        Select Case chkACChartererVoyageNo.Checked
            Case True : gboxChartererVoyageNumbers.Enabled = True
            Case False : gboxChartererVoyageNumbers.Enabled = False
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' "Ver3" gets an error message, and any other value except "Ver4" returns silently without
        ' generating anything.
        Select Case Vessel.VesselStatus.EngineeringReportType
            Case "Ver3"
                XtraMessageBox.Show("Raport not available - VOYAGER system obsolete version.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            Case "Ver4"
            Case Else
                Exit Sub
        End Select

        ' The wait form is shown just for the duration of the report generation call.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        Call procGenerateEngineeringReport_V4()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
    End Sub

End Class
