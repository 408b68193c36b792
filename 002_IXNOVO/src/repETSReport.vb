' Fills a DevExpress report from an ETS report object and a user. The full constructor writes the
' vessel, the period and the voyage header, then gives the on-hire and off-hire data to two
' repETSReportSub reports and prints overall CO2 totals.
Imports DevExpress.XtraReports.UI

Public Class repETSReport
    Dim User As clsUser
    Dim ETSReport As clsETSReport

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' nUser and nETSReport must not be null, because their members are read without checks.
    ''' </summary>
    Public Sub New(ByVal nETSReport As clsETSReport, ByVal nUser As clsUser, ByVal HeaderComments As String, ByVal FooterComments As String)
        InitializeComponent()

        User = nUser
        ETSReport = nETSReport

        footlblCreatedBy.Text = User.UserSignature
        headlblHeaderComments.Text = HeaderComments
        footlblFooterComments.Text = FooterComments

        With ETSReport
            'NAME OF VESSEL
            headlblVesselName.Text = .Vessel.VesselName
            'HEADER
            headtabcellVessel.Text = .Vessel.VesselName
            headtabcellDateFrom.Text = .DateInitial.ToShortDateString + " " + .HourBeginReport
            headtabcellDateTo.Text = .DateFinal.ToShortDateString + " " + .HourEndReport
            ' The voyage text is set only when both numbers are non-empty: "A1" and "A1" gives
            ' "A1", "A1" and "A3" gives "A1 - A3".
            If .OVNumberFrom <> "" And .OVNumberTo <> "" Then
                If .OVNumberFrom = .OVNumberTo Then
                    headtabcellVoyageNo.Text = .OVNumberFrom
                Else
                    headtabcellVoyageNo.Text = .OVNumberFrom + " - " + .OVNumberTo
                End If
            Else
                headtabcellVoyageNo.Text = ""
            End If

            ' Each subreport gets only its own hire state's items and totals.
            Dim subrepETSDataONHIRE_ = New repETSReportSub(.ETSReportItemsListOnHire, .CO2EmitedSummaryOnHire, .CO2EmitedUnderEUASummaryOnHire)
            subrepETSDataONHIRE.ReportSource = subrepETSDataONHIRE_
            Dim subrepETSDataOFFHIRE_ = New repETSReportSub(.ETSReportItemsListOffHire, .CO2EmitedSummaryOffHire, .CO2EmitedUnderEUASummaryOffHire)
            subrepETSDataOFFHIRE.ReportSource = subrepETSDataOFFHIRE_

            'FOOTER SUMMARY
            tabcellEmissionSummary.Text = .CO2EmitedSummary.ToString("N3")
            ' "N3" keeps three decimals, so 1234.5 shows as "1,234.500" in en-US.
            tabcellEmisionSummaryForEUA.Text = .CO2EmitedUnderEUASummary.ToString("N3")

        End With

    End Sub
End Class
