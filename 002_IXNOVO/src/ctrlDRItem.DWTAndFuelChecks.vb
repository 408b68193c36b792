' Opens two modal dialogs (DWT carried and fuel totals) from buttons on the report item control,
' but only after checking that the labels they read hold usable values. Both button handlers read
' the same MA date and From/To hour labels and pass them into the dialog constructors. When a
' check fails, an info message is shown instead of the dialog. A third handler restyles the ports
' label when its text changes.
Imports DevExpress.XtraEditors

Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl


    Private Sub cbtDWTCarriedCheck_Click(sender As Object, e As EventArgs) Handles cbtDWTCarriedCheck.Click
        ' Each failing check overwrites this code, so when several inputs are missing only the
        ' last failing check in order (hydrostatic, then drafts, then density, then cargo on
        ' board, then hours) is reported.
        Dim _errorFound As Integer = 0

        ' The list is loaded on every click, before the label checks. An empty list sets -4, and
        ' because that check runs last it overrides any earlier code.
        Dim _alHydrostaticList As New clsHydrostaticList(_DRDatabaseConnectionString)

        If funValidateTxtHourNoEmpty(lblMAFromUTC.Text) = False Then _errorFound = -1   'Hours From (LT)
        If funValidateTxtHourNoEmpty(lblMAToUTC.Text) = False Then _errorFound = -1     'Hours To (LT)
        If IsNumeric(lblCOTotalCargoOnBoard.Text) = False Then _errorFound = -5         'Total cargo on board
        If IsNumeric(lblCOWaterDensity.Text) = False Then _errorFound = -2              'Water density
        ' Or evaluates both sides, so the code is set to -3 if either draft label is not numeric.
        If IsNumeric(lblCODraftAFT.Text) = False Or IsNumeric(lblCODraftFWD.Text) = False Then _errorFound = -3   'Draft Fwd / Draft Aft
        If _alHydrostaticList.Count = 0 Then _errorFound = -4                           'hydrostatic not available

        If _errorFound = 0 Then
            ' The dialog receives the mean draft, for example AFT 10.2 and FWD 9.8 give (10.2 +
            ' 9.8) / 2 = 10.0. The numeric labels passed IsNumeric above, so the CSng conversions
            ' get parseable text.
            Dim DRDWTCarriedForm As New dlgDRDWTCarried(DRVesselIMONo,
                                                        CDate(lblMADateBegin.Text), CDate(lblMADateEnd.Text),
                                                        lblMAFromUTC.Text, lblMAToUTC.Text,
                                                        CSng(lblCOWaterDensity.Text), ((CSng(lblCODraftAFT.Text) + CSng(lblCODraftFWD.Text)) / 2),
                                                        CSng(lblCOTotalCargoOnBoard.Text), lblMAPorts.Text)
            DRDWTCarriedForm.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' once the user dismisses it.
            DRDWTCarriedForm.Dispose()
        Else
            Select Case _errorFound
                Case -1
                    XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open DWT carried window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case -2
                    XtraMessageBox.Show("Water density not set. Can't open DWT carried window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case -3
                    XtraMessageBox.Show("Draft FWD or draft AFT not set. Can't open DWT carried window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case -4
                    XtraMessageBox.Show("Hydrostatic data not availble. Can't open DWT carried window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case -5
                    XtraMessageBox.Show("Total cargo on board not set. Can't open DWT carried window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        End If

    End Sub

    Private Sub cbtFuelOnArrival_Click(sender As Object, e As EventArgs) Handles cbtFuelOnArrival.Click
        Dim _Ok As Boolean = True

        ' Only the two hour labels are validated for this dialog, and either one failing blocks
        ' it.
        If funValidateTxtHourNoEmpty(lblMAFromUTC.Text) = False Then _Ok = False
        If funValidateTxtHourNoEmpty(lblMAToUTC.Text) = False Then _Ok = False

        If _Ok Then
            Dim DRFuelTotalsForm As New dlgDRFuelTotals(DRVesselIMONo, CDate(lblMADateBegin.Text), CDate(lblMADateBegin.Text), lblMAFromUTC.Text, lblMAFromUTC.Text, tlpanlblDRNumber.Text, lblMAUnberthed.Text)
            DRFuelTotalsForm.ShowDialog()
            DRFuelTotalsForm.Dispose()
        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open report window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub lblMAPorts_TextChanged(sender As Object, e As EventArgs) Handles lblMAPorts.TextChanged
        ' Only the exact placeholder text -none- stays regular; any other text, including an empty
        ' one, is shown bold.
        If lblMAPorts.Text = "-none-" Then
            lblMAPorts.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        Else
            lblMAPorts.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
        End If
    End Sub

End Class
