' Builds the MRV emission report from one clsMRVReport, all within the constructor. Header cells
' are filled from the report and its vessel. When monitoring data is to be displayed, one voyage
' sub-report per voyage leg and one port-stay sub-report per port stay are stacked in their detail
' bands. The totals sub-report and footer text are set in either case. Page size and title
' position are chosen before any data is read, and any exception during filling is shown in a
' message box and then rethrown.
Partial Class repMRVReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' These two heading cells are relabelled from MassReportedType in the constructor.
    ''' </summary>
    Friend WithEvents cellheadTransportDataCargoDWT As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellheadTransportWorkDataCargoDWT As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellPortOfRegistry As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcelGrossTonnage As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcelIceClass As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellDateFinal As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellAllocationMethod As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellShipowner As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow22 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell24 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellShipownerAddress As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow23 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell25 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellCompany As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow24 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell30 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellCompanyAddress As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow25 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell26 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellContactPerson As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellEEDIEVI As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellDateInitial As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell32 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell51 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell55 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell56 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell52 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell57 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell58 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell60 As DevExpress.XtraReports.UI.XRTableCell

    Public Sub New(ByVal MRVReport As clsMRVReport, ByVal nCreatedBy As String, nEnforceDisplayMonitoringData As Boolean)
        Dim SumHeights As Single = 0
        ' Every control written below is reached through a field this call sets up, so all
        ' assignments have to come after it.
        Me.InitializeComponent()

        ' Without monitoring data the report is laid out for A4, so the title and page number are
        ' moved to fit the narrower page.
        If Not nEnforceDisplayMonitoringData Then
            ' When monitoring data is enforced, the paper kind set in the designer is kept.
            Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
            Me.headlblDocDescription.LeftF = 300
            Me.footlblPageInfo.LeftF = 1800
        End If

        With MRVReport
            ' The Try covers all filling, including the sub-reports, so a failure in any
            ' sub-report constructor also ends in the message box below.
            Try

                'HEADER
                Me.headlblDocDescription.Text = "MRV emission report for " & .Vessel.VesselName & " dated: " & .DateInitial.ToShortDateString & " to " & .DateFinal.ToShortDateString
                Me.tabcellHeader.Text = .Header

                'ident
                Me.headtabcellVesselName.Text = .Vessel.VesselName
                ' Vessel details come from MRVReport.Vessel, while the vessel type a few lines
                ' down is read from the report itself.
                Me.headtabcellVesselIMONo.Text = .Vessel.VesselIMONo
                Me.headtabcellVesselFlag.Text = .Vessel.VesselFlag
                Me.headtabcellPortOfRegistry.Text = .Vessel.PortOfRegistry
                Me.headtabcelGrossTonnage.Text = .Vessel.GrossTonnage
                Me.headtabcelIceClass.Text = .Vessel.IceClass
                Me.headtabcellVesselType.Text = .VesselType
                ' The allocation method is only shown for a timetable vessel; otherwise "-" is
                ' printed.
                If .IsTimetableVessel Then
                    ' The Yes/No cell follows IsTimetableVessel, so it and the allocation method
                    ' cell change together.
                    Me.headtabcellVessel300.Text = "Yes"
                    Me.headtabcellAllocationMethod.Text = .Vessel.MRVAllocationMethod
                Else
                    Me.headtabcellVessel300.Text = "No"
                    Me.headtabcellAllocationMethod.Text = "-"
                End If

                Me.headtabcellEEDIEVI.Text = .Vessel.EEDIEVI
                ' The period is printed as whole days, from the start of the first day to the last
                ' minute of the final day.
                Me.headtabcellDateInitial.Text = .DateInitial.ToShortDateString & " " & "00:00"
                Me.headtabcellDateFinal.Text = .DateFinal.ToShortDateString & " " & "23:59"
                ' IsEmissionComercial picks one of two fixed captions; there is no third value.
                If .IsEmissionComercial Then
                    Me.headtabcellVoyagesTypes.Text = "Commercial voyages"
                Else
                    Me.headtabcellVoyagesTypes.Text = "Noncommercial voyages"
                End If
                Me.headtabcellShipowner.Text = .Vessel.VesselOwner
                Me.headtabcellShipownerAddress.Text = .Vessel.VesselOwnerAddress
                Me.headtabcellCompany.Text = .Vessel.VesselCompany
                Me.headtabcellCompanyAddress.Text = .Vessel.VesselCompanyAddress
                Me.headtabcellContactPerson.Text = .Vessel.MRVContactCard
                ' The creator name comes from the constructor argument, not from the report
                ' object.
                Me.fotlblCreatedBy.Text = nCreatedBy

                ' Only these two exact strings change the transport column headings; any other
                ' value leaves the designer's heading text.
                Select Case .MassReportedType
                    Case "Cargo carried"
                        Me.cellheadTransportDataCargoDWT.Text = "Cargo [t]"
                        Me.cellheadTransportWorkDataCargoDWT.Text = "Cargo [t*NM]"
                    Case "DWT carried"
                        Me.cellheadTransportDataCargoDWT.Text = "DWT c. [t]"
                        Me.cellheadTransportWorkDataCargoDWT.Text = "DWT c. [t*NM]"
                End Select

                'VOYAGES
                If Not nEnforceDisplayMonitoringData Then
                    ' Hiding the two detail reports does not skip the totals sub-report or the
                    ' footer, which are set after this If in both cases.
                    Me.DetailReportVoyages.Visible = False
                    Me.DetailReportPorts.Visible = False
                Else
                    ' vi is shared by both loops below; each For resets it to 0.
                    Dim vi As Integer
                    ' Starting one slot above zero means the first leg lands at TopF 0 and leg i
                    ' at i*63.5; the third leg (i = 2) sits at 127.
                    SumHeights = -63.5
                    With MRVReport
                        ' A report with no voyage legs adds no sub-reports, so the DetailVoyages
                        ' band keeps only its designed contents.
                        For vi = 0 To .VoyageLegs.Count - 1
                            'Add subreports
                            SumHeights = SumHeights + 63.5
                            Dim xrsub As New DevExpress.XtraReports.UI.XRSubreport
                            ' The 63.5 spacing is only the design-time slot; CanGrow and CanShrink
                            ' let each printed sub-report take the height its content needs.
                            xrsub.CanShrink = True
                            xrsub.CanGrow = True
                            xrsub.TopF = SumHeights
                            xrsub.LeftF = 0
                            ' Each leg is passed to its own new repMRVReportVoyagesSub instance.
                            Dim rep As New repMRVReportVoyagesSub(.VoyageLegs(vi))
                            xrsub.ReportSource = rep
                            ' Voyage rows are 4990 units wide and port-stay rows 4012, so the two
                            ' bands do not share one width.
                            xrsub.WidthF = 4990
                            xrsub.HeightF = 63.5
                            ' The band is looked up by its designer name, so renaming
                            ' DetailVoyages in the designer breaks this lookup.
                            Me.DetailReportVoyages.Bands("DetailVoyages").Controls.Add(xrsub)
                        Next
                    End With

                    'PORT STAYS
                    SumHeights = -63.5
                    With MRVReport
                        ' Port stays are stacked the same way from a reset SumHeights, so three
                        ' stays sit at TopF 0, 63.5 and 127, however many voyage legs came before.
                        For vi = 0 To .PortStays.Count - 1
                            'Add subreports
                            SumHeights = SumHeights + 63.5
                            Dim xrsub As New DevExpress.XtraReports.UI.XRSubreport
                            xrsub.CanShrink = True
                            xrsub.CanGrow = True
                            xrsub.TopF = SumHeights
                            xrsub.LeftF = 0
                            Dim rep As New repMRVReportPortStaysSub(.PortStays(vi))
                            xrsub.ReportSource = rep
                            xrsub.WidthF = 4012
                            xrsub.HeightF = 63.5
                            ' Like the voyage band, DetailPorts must keep this exact name in the
                            ' designer.
                            Me.DetailReportPorts.Bands("DetailPorts").Controls.Add(xrsub)
                        Next
                    End With
                End If

                'VOYAGES TOTAL
                Dim rsub As New repMRVReportTotalSub(MRVReport)
                ' The totals sub-report receives the whole MRVReport, not a single leg or stay,
                ' and is built whether or not monitoring data is shown.
                Me.subMRVAnnualReport.ReportSource = rsub

                'Footer
                Me.tabcellCommentsInternal.Text = .CommentsInternal
                ' Internal comments and remarks are copied as stored, after all sub-reports are
                ' attached.
                Me.tabcellRemarks.Text = .Remarks

            Catch ex As Exception
                ' Any failure is reported in a message box and then passed on to the caller, so
                ' no partly filled report is returned.
                DevExpress.XtraEditors.XtraMessageBox.Show("Unable to generate MRV emission report", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A bare Throw passes on the original exception with its stack trace intact.
                Throw
            End Try
        End With

    End Sub
End Class
