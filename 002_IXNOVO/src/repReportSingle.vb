''' <summary>
''' Fills a single maintenance-log report layout from one report item and its vessel, with all work
''' done in the constructor. For planned jobs it loads the related job through the vessel's
''' connection strings to show criticality, confirmation and, for job numbers starting with A or M,
''' the job's APN fields beside the reported test values. Unplanned jobs and work orders get cleared
''' flags instead.
''' </summary>
Public Class repReportSingle
    Dim Vessel As clsVessel
    Sub New(ByRef ReportEdited As clsMALogReportItem, ByRef relVessel As clsVessel)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Kept so the planned-job lookup below can reach the vessel's connection strings.
        Vessel = relVessel

        headlblVesselName.Text = relVessel.VesselName
        fotlblCreatedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

        With ReportEdited
            detlblJobNumber.Text = .JobNumber
            detlblJobTitle.Text = .JobTitle
            detlblComponent.Text = .ComponentNumber & " - " & .ComponentTitle
            ' Exact, case-sensitive string match; any other source matches no case and leaves
            ' these controls as the designer set them.
            Select Case .ReportSource
                Case "Planned job"
                    Dim relJob As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                    relJob.LoadByNumber(.JobNumber, True)
                    detchkIsCriticalEquipment.Checked = relJob.IsCriticalEquipment
                    detchkIsComfirmRequired.Checked = relJob.IsConfirmRequired
                    detlblConrimPosition.Text = relJob.ConfirmPosition
                    ' Guards Substring(0, 1) against an empty job number, which would throw.
                    If relJob.JobNumber.Length > 0 Then
                        ' Case-sensitive: a job number starting with lowercase "a" shows no APN
                        ' block.
                        If relJob.JobNumber.Substring(0, 1) = "A" Or relJob.JobNumber.Substring(0, 1) = "M" Then
                            detlblAPNCode.Text = relJob.APNCode
                            detlblAPNNumber.Text = relJob.APNNumber
                            detlblAPNFunction.Text = relJob.APNFunction
                            detlblAPNRangeH.Text = FormatNumber(relJob.APNRangeH, 1) & " " & relJob.APNUnit
                            detlblAPNRangeL.Text = FormatNumber(relJob.APNRangeL, 1) & " " & relJob.APNUnit
                            detlblAPNLocation.Text = relJob.APNLocation

                            detlblTestCode.Text = .APNCode
                            ' FormatNumber rounds to one decimal, e.g. 12.34 with unit "bar" shows
                            ' "12.3 bar".
                            detlblTestValue.Text = FormatNumber(.APNValue, 1) & " " & relJob.APNUnit
                            detlblTestResult.Text = .APNResult

                        End If
                    End If

                    detlblJobDescription.Text = relJob.Description
                Case "Unplanned job"
                    detchkIsCriticalEquipment.Checked = False
                    detchkIsComfirmRequired.Checked = False
                    detlblConrimPosition.Text = ""
                    detlblJobDescription.Text = ""
                ' Unlike unplanned jobs, the job description label is left untouched here.
                Case "Work order"
                    detchkIsCriticalEquipment.Checked = False
                    detchkIsComfirmRequired.Checked = False
                    detlblConrimPosition.Text = ""
            End Select

            detlblReportDate.Text = .DateTime.ToShortDateString
            ' A real zero reading is shown as "-", the same as no reading.
            If .RunHours <> 0 Then
                detlblRunHours.Text = .RunHours.ToString
            Else
                detlblRunHours.Text = "-"
            End If

            ' Any non-empty advanced-report text ticks the box.
            If .AdvancedReport <> "" Then
                detchkIsAdvancedReport.Checked = True
            Else
                detchkIsAdvancedReport.Checked = False
            End If

            detlblReportDescription.Text = .Details
        End With
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

End Class
