' Loads owner and charterer voyage numbers for the chosen date range from DRHeaders into the
' From/To combo boxes. It keeps the filter choices in form-level fields: dates, daily report,
' owner voyage and charterer voyage ranges, and the cargo operation. Each change to those fields
' calls procRefreshLstPorts with the current values. The three range checkboxes exclude each
' other. On OK, funValidateControls must run first, because it fills the export and import port
' collections that the clsOperatingReport constructor receives before funExportToExcel is called.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class dlgDROperatingReport
    Inherits DevExpress.XtraEditors.XtraForm

    'Fields

    'Controls

    Private Sub procRefreshCmbVoyages()

        'Clear controls from previous instances
        cmbFromOVNumber.Properties.Items.Clear()
        ' All four lists are emptied before the connection string is checked, so an empty string
        ' leaves them with no items at all, not even the blank entry.
        cmbToOVNumber.Properties.Items.Clear()
        cmbFromCVNumber.Properties.Items.Clear()
        cmbToCVNumber.Properties.Items.Clear()

        If Vessel.DatabaseConnectionString <> "" Then

            'Fill controls with data from database
            Dim strConnectionToMdb As String = Vessel.DatabaseConnectionString
            ' One connection serves both commands. It is opened in the first Try and only closed
            ' after both readers have run.
            Dim cnMdb As New SqlConnection(strConnectionToMdb)

            'Queries for owner and charterer voyage numbers within the period
            Dim strCmdOVNumbers As String
            ' DISTINCT keeps each voyage number once, and DESC puts the highest first. BETWEEN
            ' includes both ends, so a header whose DateDREnd equals the final date is listed.
            strCmdOVNumbers = "SELECT DISTINCT OwnerVoyageNumber FROM DRHeaders WHERE IsDeleted='False' AND DateDREnd BETWEEN @BeginDate AND @EndDate ORDER BY OwnerVoyageNumber DESC"
            Dim strCmdCVNumbers As String
            strCmdCVNumbers = "SELECT DISTINCT ChartererVoyageNumber FROM DRHeaders WHERE IsDeleted='False' AND DateDREnd BETWEEN @BeginDate AND @EndDate ORDER BY ChartererVoyageNumber DESC"

            Dim cmdOVNumbersMDB As New SqlCommand(strCmdOVNumbers, cnMdb)
            'Add start date and end date
            cmdOVNumbersMDB.Parameters.AddWithValue("@BeginDate", dtpInitialDate.DateTime)
            ' The parameters take the editors' full DateTime values, not the date-only
            ' datDateBegin/datDateEnd fields. Any time part shown in the editors therefore bounds
            ' the query.
            cmdOVNumbersMDB.Parameters.AddWithValue("@EndDate", dtpFinalDate.DateTime)
            Dim cmdCVNumbersMDB As New SqlCommand(strCmdCVNumbers, cnMdb)
            'Add start date and end date
            cmdCVNumbersMDB.Parameters.AddWithValue("@BeginDate", dtpInitialDate.DateTime)
            cmdCVNumbersMDB.Parameters.AddWithValue("@EndDate", dtpFinalDate.DateTime)

            'Add empty item to controls
            cmbFromOVNumber.Properties.Items.Add("")
            ' The leading blank entry lets the user clear a bound. funValidateControls rejects a
            ' blank bound only while the matching checkbox is checked.
            cmbToOVNumber.Properties.Items.Add("")

            Try

                ' Opening inside the Try means a connection failure is shown in a message box
                ' rather than thrown. The charterer query below then runs on an unopened
                ' connection and reports its own error.
                cnMdb.Open()
                ' Despite its name, this reader returns owner voyage numbers.
                Dim drLoadingPorts As SqlDataReader = cmdOVNumbersMDB.ExecuteReader

                While drLoadingPorts.Read

                    ' NULL voyage numbers are skipped. Each other value goes into both combos, so
                    ' the From and To lists always hold the same items in the same order.
                    If Not drLoadingPorts.Item("OwnerVoyageNumber") Is DBNull.Value Then

                        cmbFromOVNumber.Properties.Items.Add(drLoadingPorts.Item("OwnerVoyageNumber").ToString)
                        cmbToOVNumber.Properties.Items.Add(drLoadingPorts.Item("OwnerVoyageNumber").ToString)

                    End If

                End While
                ' The reader is closed so the charterer command can execute its own reader on the
                ' same connection.
                drLoadingPorts.Close()

            Catch ex As Exception

                ' After the error is shown, the method carries on to the charterer lists.
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)

            End Try

            'Add empty item to controls
            cmbFromCVNumber.Properties.Items.Add("")
            cmbToCVNumber.Properties.Items.Add("")

            Try
                ' No Open is called here. This query depends on the connection still being open
                ' from the owner voyage block.
                Dim drLoadingPorts As SqlDataReader = cmdCVNumbersMDB.ExecuteReader

                While drLoadingPorts.Read

                    If Not drLoadingPorts.Item("ChartererVoyageNumber") Is DBNull.Value Then

                        cmbFromCVNumber.Properties.Items.Add(drLoadingPorts.Item("ChartererVoyageNumber").ToString)
                        cmbToCVNumber.Properties.Items.Add(drLoadingPorts.Item("ChartererVoyageNumber").ToString)

                    End If

                End While
                drLoadingPorts.Close()

            Catch ex As Exception

                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)

            End Try

            'Close connection
            cnMdb.Close()

        End If
    End Sub
    ''' <summary>
    ''' Checking copies the current combo texts into the fields and unchecks the other two boxes. If
    ''' one of those was checked, its own handler runs first, blanks its fields and refreshes the
    ''' ports. Unchecking blanks this filter's fields, so the range is passed on as empty.
    ''' </summary>
    Private Sub chkACDRNumbers_CheckedChanged(sender As Object, e As EventArgs) Handles chkACDRNumbers.CheckedChanged

        Select Case chkACDRNumbers.Checked

            Case True

                'Controls
                gboxDRNumbers.Enabled = True

                'Fields
                strFromDRNumber = cmbFromDRNumber.Text
                ' Taking the texts at check time matters because the combo handlers only update
                ' the fields when a selection changes afterwards.
                strToDRNumber = cmbToDRNumber.Text
                chkACOwnerVoyageNo.Checked = False
                chkACChartererVoyageNo.Checked = False

            Case False

                'Controls
                gboxDRNumbers.Enabled = False

                'Fields
                strFromDRNumber = ""
                strToDRNumber = ""

        End Select

        'Refresh list of ports
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)

    End Sub
    ''' <summary>
    ''' Mirrors the daily report handler for the owner voyage range. Checking unchecks the charterer
    ''' and daily report boxes, and unchecking blanks strFromOVNumber and strToOVNumber before the
    ''' refresh.
    ''' </summary>
    Private Sub chkACOwnerVoyageNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkACOwnerVoyageNo.CheckedChanged

        Select Case chkACOwnerVoyageNo.Checked

            Case True

                'Controls
                gboxOwnerVoyageNumbers.Enabled = True

                'Fields
                strFromOVNumber = cmbFromOVNumber.Text
                strToOVNumber = cmbToOVNumber.Text
                chkACChartererVoyageNo.Checked = False
                chkACDRNumbers.Checked = False

            Case False

                'Controls
                gboxOwnerVoyageNumbers.Enabled = False

                'Fields
                strFromOVNumber = ""
                strToOVNumber = ""

        End Select

        'Refresh list of ports
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)


    End Sub
    ''' <summary>
    ''' Mirrors the daily report handler for the charterer voyage range, again leaving at most one
    ''' of the three ranges active.
    ''' </summary>
    Private Sub chkACChartererVoyageNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkACChartererVoyageNo.CheckedChanged

        Select Case chkACChartererVoyageNo.Checked

            Case True

                'Controls
                gboxChartererVoyageNumbers.Enabled = True

                'Fields
                strFromCVNumber = cmbFromCVNumber.Text
                strToCVNumber = cmbToCVNumber.Text
                chkACOwnerVoyageNo.Checked = False
                chkACDRNumbers.Checked = False

            Case False

                'Controls
                gboxChartererVoyageNumbers.Enabled = False

                'Fields
                strFromCVNumber = ""
                strToCVNumber = ""

        End Select

        'Refresh list of ports
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)


    End Sub
    ''' <summary>
    ''' Index 0 sets "L" and index 1 sets "D". Any other index leaves strOperation as it was. The
    ''' port list is not refreshed here, and the value is only read when the report is built.
    ''' </summary>
    Private Sub radgroupCargo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupCargo.SelectedIndexChanged

        Select Case radgroupCargo.SelectedIndex

            Case 0
                strOperation = "L"
            Case 1
                strOperation = "D"

        End Select

    End Sub
    ''' <summary>
    ''' Each of the six combo handlers stores its combo text into one range field, then refreshes
    ''' the ports with the full current filter set.
    ''' </summary>
    Private Sub cmbFromOVNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFromOVNumber.SelectedIndexChanged

        strFromOVNumber = cmbFromOVNumber.Text
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)

    End Sub
    Private Sub cmbToOVNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbToOVNumber.SelectedIndexChanged

        strToOVNumber = cmbToOVNumber.Text
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)

    End Sub
    Private Sub cmbFromCVNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFromCVNumber.SelectedIndexChanged

        strFromCVNumber = cmbFromCVNumber.Text
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)

    End Sub
    Private Sub cmbToCVNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbToCVNumber.SelectedIndexChanged

        strToCVNumber = cmbToCVNumber.Text
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)

    End Sub
    Private Sub cmbFromDRNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFromDRNumber.SelectedIndexChanged

        strFromDRNumber = cmbFromDRNumber.Text
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)

    End Sub
    Private Sub cmbToDRNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbToDRNumber.SelectedIndexChanged

        strToDRNumber = cmbToDRNumber.Text
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)

    End Sub
    ''' <summary>
    ''' Only the date part is stored, so 14:30 on a day becomes midnight of that day. The daily
    ''' report and voyage combos are rebuilt first, then the port list, so all three match the new
    ''' period.
    ''' </summary>
    Private Sub dtpInitialDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpInitialDate.EditValueChanged

        datDateBegin = dtpInitialDate.DateTime.Date
        procRefreshCmbDRNumbers()
        procRefreshCmbVoyages()
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)

    End Sub
    ''' <summary>
    ''' Same sequence as the initial date handler, applied to the end of the period.
    ''' </summary>
    Private Sub dtpFinalDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpFinalDate.EditValueChanged

        datDateEnd = dtpFinalDate.DateTime.Date
        procRefreshCmbDRNumbers()
        procRefreshCmbVoyages()
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)

    End Sub
    ''' <summary>
    ''' OK validates, builds the report from the current fields and collections, then exports. The
    ''' form stays open in every case.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        'Validate controls
        Dim strError As String = ""
        strError = funValidateControls()

        'Periods must to be filled and at least one checkbox must to be checked
        If strError <> "" Then

            XtraMessageBox.Show(strError, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ' Returning here skips report creation entirely, so no report object is built from an
            ' invalid selection.
            Return

        End If

        ' colExportPortsCollection and colImportPortsCollection were just refilled by
        ' funValidateControls. Calling this constructor without that step would pass stale or
        ' empty collections.
        OperatingReport = New clsOperatingReport(colExportPortsCollection, colImportPortsCollection, datDateBegin, datDateEnd, strOperation, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber, False, Vessel.DatabaseConnectionString)

        'Export data
        If funExportToExcel() = False Then

            ' This message is shown whenever funExportToExcel returns False, whatever the cause.
            XtraMessageBox.Show("Data not exported to Ms Excel. Check if Ms Excel is already installed on curent machine", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)

        End If

    End Sub
    ''' <summary>
    ''' Returns every error found, joined together with each one ending in vbLf. An empty string
    ''' means the input is valid. Only in that case are the two port collections cleared and
    ''' refilled as a side effect.
    ''' </summary>
    Private Function funValidateControls() As String

        Dim intCounter As Integer

        'Validate not empty  controls
        Dim strErrorMessage As String = ""

        'Validate not empty  controls
        If chkACDRNumbers.Checked = True AndAlso (cmbFromDRNumber.Text = "" Or cmbToDRNumber.Text = "") Then
            ' Or evaluates both sides, so a blank From bound or a blank To bound each produces
            ' this message.
            strErrorMessage = strErrorMessage & " Daily Reports range must be set. Empty field not alowed" & vbLf
        End If
        If chkACOwnerVoyageNo.Checked = True AndAlso (cmbFromOVNumber.Text = "" Or cmbToOVNumber.Text = "") Then
            strErrorMessage = strErrorMessage & " Owner voyage numbers range must be set. Empty field not alowed" & vbLf
        End If
        If chkACChartererVoyageNo.Checked = True AndAlso (cmbFromCVNumber.Text = "" Or cmbToCVNumber.Text = "") Then
            strErrorMessage = strErrorMessage & " Charterer voyage number range must be set. Empty field not alowed" & vbLf
        End If

        'Loading ports. Same port can't be both import and export
        For intCounter = 0 To lstchkExportPorts.Items.Count - 1
            ' Items are compared by position in the two lists. A port checked in both is therefore
            ' detected only when both lists hold the same ports in the same order. The loop runs
            ' over the export list's count.
            If (lstchkExportPorts.GetItemCheckState(intCounter) = CheckState.Checked) And (lstchkImportPorts.GetItemCheckState(intCounter) = CheckState.Checked) Then
                ' Each offending port adds its own line. Two ports checked in both lists give two
                ' messages.
                strErrorMessage = strErrorMessage & " port: " & lstchkExportPorts.Items(intCounter).ToString & " can't be marked as Import and Export as well" & vbLf
            End If
        Next

        'Create collection to be used as parameter for clsOperatingReport
        If strErrorMessage = "" Then

            ' Clearing before refilling stops a second OK press from appending earlier selections
            ' to the new ones.
            colExportPortsCollection.Clear()
            colImportPortsCollection.Clear()

            'Export ports
            For intCounter = 0 To lstchkExportPorts.Items.Count - 1
                If lstchkExportPorts.GetItemCheckState(intCounter) = CheckState.Checked Then
                    ' The stored string is the ListBoxItem's Value, not its displayed text.
                    colExportPortsCollection.Add(CType(lstchkExportPorts.Items(intCounter), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString)
                End If
            Next

            'Import ports
            For intCounter = 0 To lstchkImportPorts.Items.Count - 1
                If lstchkImportPorts.GetItemCheckState(intCounter) = CheckState.Checked Then
                    colImportPortsCollection.Add(CType(lstchkImportPorts.Items(intCounter), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString)
                End If
            Next

        End If

        ' The caller shows this text as-is. Its content decides whether the report is built.
        Return strErrorMessage

    End Function

End Class
