' Validates the form's inputs, builds a clsOperatingReport from its port, date and number-range
' settings, then calls funExportToReport, showing an error box if either step fails.
Imports DevExpress.XtraEditors

Partial Public Class dlgDROperatingReport
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub cbtShowReport_Click(sender As Object, e As EventArgs) Handles cbtShowReport.Click
        Dim strReturn As String = ""

        strReturn = funValidateControls()

        ' Any non-empty string is taken as the error text, so the handler stops before
        ' OperatingReport is replaced.
        If strReturn <> "" Then
            XtraMessageBox.Show(strReturn, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        OperatingReport = New clsOperatingReport(colExportPortsCollection, colImportPortsCollection, datDateBegin, datDateEnd, strOperation, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber, False, Vessel.DatabaseConnectionString)

        ' Only a return of 0 is reported as a failure.
        If funExportToReport() = 0 Then
            XtraMessageBox.Show("Unable to show report", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
