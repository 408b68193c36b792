' Fills the dialog's job report record and its editors from the item being reported, and prepares
' the embedded advanced report. procGetReportData first populates JobReportNewEdit, only in New
' mode, from the planned job, from the component for an unplanned job, or from the work order,
' depending on flagEditReportSource. In every mode it then copies that record into the form's
' editors. When the record holds an internal advanced report with XML, it rebuilds a repAR report
' from that XML and shows it in docviewAdvancedReportEdit. In New mode
' procCreateNewAdvancedReportDataList then walks that report's Detail band and creates one typed
' data entry per tagged control, so it depends on the viewer's DocumentSource having been set
' first.
Imports System.IO
Imports DevExpress.Office.Utils
Imports DevExpress.XtraReports.UI

Partial Public Class dlgJobReportNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Expects flagOpenMode, flagEditReportSource, JobReportNewEdit and the source object for the
    ''' chosen case (JobReported, JobReportedComponent or WorkOrderReported) to be set before it
    ''' runs. In any mode other than New the fill block is skipped, and the editors show whatever
    ''' the record already holds.
    ''' </summary>
    Private Sub procGetReportData()
        Select Case flagOpenMode
            Case "New"
                ' A report source matching none of the three labels leaves the record untouched,
                ' so the editors below show its prior values.
                Select Case flagEditReportSource
                    Case "Planned job"
                        With JobReportNewEdit
                            ' Identity fields come from JobReported. DateTime uses Today, so its
                            ' time part is midnight.
                            .JobNumber = JobReported.JobNumber
                            .JobTitle = JobReported.JobTitle
                            .ComponentNumber = JobReported.ComponentNumber
                            .ComponentTitle = JobReported.ComponentTitle
                            .DateTime = Today
                            .LogUserName = My.Forms.frmZALVINIA.ZALVINIA.User.UserSignature
                            ' For Polish the user's Position is used as it stands. For English it
                            ' is passed to LoadByPositionPOL and replaced by the loaded
                            ' PositionEnglish. Any other DBLanguage value leaves LogUserPosition
                            ' unchanged.
                            Select Case Vessel.VesselStatus.DBLanguage
                                Case "Polish"
                                    .LogUserPosition = My.Forms.frmZALVINIA.ZALVINIA.User.Position
                                Case "English"
                                    Dim Position As New clsPosition
                                    Position.LoadByPositionPOL(My.Forms.frmZALVINIA.ZALVINIA.User.Position)
                                    .LogUserPosition = Position.PositionEnglish
                            End Select
                            .IsConfirmRequired = JobReported.IsConfirmRequired
                            ' The confirmation flag decides the starting progress. With
                            ' confirmation required the report starts at 50 percent and not
                            ' completed; otherwise it starts at 100 percent and completed. For
                            ' example, IsConfirmRequired = True makes spinPercentCompleted show 50
                            ' further down.
                            If .IsConfirmRequired Then
                                .WorkOrderPercent = 50
                                .IsReportCompleted = False
                            Else
                                .WorkOrderPercent = 100
                                .IsReportCompleted = True
                            End If
                            ' A planned job takes run hours from the job's ActualRunHours, while
                            ' the other two sources take RunHours from JobReportedComponent.
                            .RunHours = JobReported.ActualRunHours
                            ' ReportSource records the same label that selected this branch.
                            .ReportSource = "Planned job"
                            ' Only job numbers whose first character is A or M copy the APN code;
                            ' any other prefix leaves APNCode as the record had it. Substring(0,
                            ' 1) needs a JobNumber of at least one character, or it throws.
                            Select Case JobReported.JobNumber.Substring(0, 1)
                                Case "A"
                                    .APNCode = JobReported.APNCode
                                Case "M"
                                    .APNCode = JobReported.APNCode
                            End Select
                            .AdvancedReportType = JobReported.AdvancedReportType
                            ' File clears both the embedded report and its XML, Internal copies
                            ' both from the job, and any other type leaves them as they were. Only
                            ' Internal with non-empty XML leads to the report viewer being built
                            ' below.
                            Select Case .AdvancedReportType
                                Case "File"
                                    .AdvancedReport = ""
                                    .AdvancedReportXml = ""
                                Case "Internal"
                                    .AdvancedReport = JobReported.AdvancedReportFile
                                    .AdvancedReportXml = JobReported.AdvancedReportXml
                            End Select
                        End With
                    ' Unplanned job: identity and component come from fixed values and form
                    ' fields, not from JobReported.
                    Case "Unplanned job"
                        With JobReportNewEdit
                            ' The job number is the fixed text UM 00000 and the title is empty.
                            ' The component comes from the strComponentNumber and
                            ' strComponentTitle fields.
                            .JobNumber = "UM 00000"
                            .JobTitle = ""
                            .ComponentNumber = strComponentNumber
                            .ComponentTitle = strComponentTitle
                            .DateTime = Today
                            .LogUserName = My.Forms.frmZALVINIA.ZALVINIA.User.UserSignature
                            Select Case Vessel.VesselStatus.DBLanguage
                                Case "Polish"
                                    .LogUserPosition = My.Forms.frmZALVINIA.ZALVINIA.User.Position
                                Case "English"
                                    Dim Position As New clsPosition
                                    Position.LoadByPositionPOL(My.Forms.frmZALVINIA.ZALVINIA.User.Position)
                                    .LogUserPosition = Position.PositionEnglish
                            End Select
                            ' Unplanned and work order reports are never marked as needing
                            ' confirmation, so they start at 100 percent and completed.
                            .IsConfirmRequired = False
                            .WorkOrderPercent = 100
                            .IsReportCompleted = True
                            .RunHours = JobReportedComponent.RunHours
                            .ReportSource = "Unplanned job"
                        End With
                    Case "Work order"
                        With JobReportNewEdit
                            ' Number and title come from the work order. The component values come
                            ' from the same form fields used for an unplanned job.
                            .JobNumber = WorkOrderReported.WorkOrderNumber
                            .JobTitle = WorkOrderReported.WorkOrderTitle
                            .ComponentNumber = strComponentNumber
                            .ComponentTitle = strComponentTitle
                            .DateTime = Today
                            .LogUserName = My.Forms.frmZALVINIA.ZALVINIA.User.UserSignature
                            Select Case Vessel.VesselStatus.DBLanguage
                                Case "Polish"
                                    .LogUserPosition = My.Forms.frmZALVINIA.ZALVINIA.User.Position
                                Case "English"
                                    Dim Position As New clsPosition
                                    Position.LoadByPositionPOL(My.Forms.frmZALVINIA.ZALVINIA.User.Position)
                                    .LogUserPosition = Position.PositionEnglish
                            End Select
                            .IsConfirmRequired = False
                            .WorkOrderPercent = 100
                            .IsReportCompleted = True
                            .RunHours = JobReportedComponent.RunHours
                            .ReportSource = "Work order"
                        End With
                End Select
        End Select

        ' Runs in every open mode and copies the record into the editors. Fields the New branch
        ' never sets, such as Details, LogConfirmName, APNValue and APNResult, show whatever the
        ' record already held.
        With JobReportNewEdit
            txtlblNumber.Text = .JobNumber
            txtTitle.Text = .JobTitle
            dtpDate.DateTime = .DateTime
            spinRunHours.Value = .RunHours
            spinPercentCompleted.Value = .WorkOrderPercent
            txtDescription.Text = .Details
            txtlblReportedBy.Text = .LogUserName
            txtlblConfirmedBy.Text = .LogConfirmName
            ' The confirm checkbox reflects whether a confirmer name exists, so an empty
            ' LogConfirmName leaves it unchecked.
            If .LogConfirmName <> "" Then
                chkConfirmReport.Checked = True
            Else
                chkConfirmReport.Checked = False
            End If
            txtlblAPNCode.Text = .APNCode
            spinAPNValue.Value = .APNValue
            cmbAPNResult.Text = .APNResult
            ' The viewer is built only for an Internal report with non-empty XML. Otherwise
            ' ReportMaster, the viewer source and AdvancedReportDataList are not touched here.
            If .AdvancedReportType = "Internal" AndAlso .AdvancedReportXml <> "" Then
                If flagOpenMode = "New" Then
                    ' The stored XML text is written into a memory stream as UTF-8. The stream
                    ' goes to repAR with the open mode, JobReported's AdvancedReportItemStamp, the
                    ' record, the current user and the vessel.
                    Dim ReportStream As New MemoryStream
                    ReportStream.Write(.AdvancedReportXml, System.Text.Encoding.UTF8)
                    ReportMaster = New repAR(flagOpenMode, JobReported.AdvancedReportItemStamp, JobReportNewEdit, ReportStream, My.Forms.frmZALVINIA.ZALVINIA.User, Vessel)
                    ' DocumentSource must be assigned before procCreateNewAdvancedReportDataList
                    ' runs, because that method reads the report back from the viewer.
                    docviewAdvancedReportEdit.DocumentSource = ReportMaster
                    docviewAdvancedReportEdit.InitiateDocumentCreation()
                    ' A new report gets fresh, empty data entries derived from the report layout.
                    procCreateNewAdvancedReportDataList()
                Else
                    ' The report is built the same way as in New mode; only the data list setup
                    ' below differs.
                    Dim ReportStream As New MemoryStream
                    ReportStream.Write(.AdvancedReportXml, System.Text.Encoding.UTF8)
                    ReportMaster = New repAR(flagOpenMode, JobReported.AdvancedReportItemStamp, JobReportNewEdit, ReportStream, My.Forms.frmZALVINIA.ZALVINIA.User, Vessel)
                    docviewAdvancedReportEdit.DocumentSource = ReportMaster
                    docviewAdvancedReportEdit.InitiateDocumentCreation()
                    ' Outside New mode the data list is constructed from the record's ItemStamp
                    ' and the vessel's connection string, with no walk of the report controls.
                    AdvancedReportDataList = New clsMAAdvancedReportsDataList(JobReportNewEdit.ItemStamp, Vessel.DatabaseConnectionString)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds AdvancedReportDataList with one entry per data control in the subreport's Detail
    ''' band, taking each entry's data type from the control's Tag. Tags other than Integer, Single,
    ''' Double, String, Date, Bit, Container and Table add nothing. A control whose Tag is Nothing
    ''' makes Tag.ToString throw.
    ''' </summary>
    Private Sub procCreateNewAdvancedReportDataList()
        ' Replaces any earlier list, so running this again starts from an empty list rather than
        ' adding to the old entries.
        AdvancedReportDataList = New clsMAAdvancedReportsDataList(JobReportNewEdit.ItemStamp, Vessel.DatabaseConnectionString)

        ' TryCast yields Nothing when the viewer's source is not a repAR, and the member access
        ' would then throw. The walk also relies on the subreport's source having a band named
        ' Detail.
        For Each ReportControl As XRControl In TryCast(docviewAdvancedReportEdit.DocumentSource, repAR).subrepAR.ReportSource.Bands("Detail").Controls
            ' Each entry records the control's name, the tag text as its DataType, and the
            ' record's ItemStamp. The six simple cases differ only in that DataType string.
            Select Case ReportControl.Tag.ToString
                Case "Integer"
                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                    ReportData.ControlName = ReportControl.Name
                    ReportData.DataType = "Integer"
                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                    ' Entries are added in traversal order. Band controls come in collection
                    ' order, and a container's or table's children are inserted at the point where
                    ' that control is met.
                    AdvancedReportDataList.Add(ReportData)
                Case "Single"
                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                    ReportData.ControlName = ReportControl.Name
                    ReportData.DataType = "Single"
                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                    AdvancedReportDataList.Add(ReportData)
                Case "Double"
                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                    ReportData.ControlName = ReportControl.Name
                    ReportData.DataType = "Double"
                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                    AdvancedReportDataList.Add(ReportData)
                Case "String"
                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                    ReportData.ControlName = ReportControl.Name
                    ReportData.DataType = "String"
                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                    AdvancedReportDataList.Add(ReportData)
                Case "Date"
                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                    ReportData.ControlName = ReportControl.Name
                    ReportData.DataType = "Date"
                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                    AdvancedReportDataList.Add(ReportData)
                Case "Bit"
                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                    ReportData.ControlName = ReportControl.Name
                    ReportData.DataType = "Bit"
                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                    AdvancedReportDataList.Add(ReportData)
                ' Container children are read only one level deep. A Container or Table nested
                ' inside a container is not visited, because the inner Select handles only the six
                ' simple tags.
                Case "Container"
                    For Each ContainerControl As XRControl In ReportControl.Controls
                        Select Case ContainerControl.Tag.ToString
                            Case "Integer"
                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                ReportData.ControlName = ContainerControl.Name
                                ReportData.DataType = "Integer"
                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                AdvancedReportDataList.Add(ReportData)
                            Case "Single"
                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                ReportData.ControlName = ContainerControl.Name
                                ReportData.DataType = "Single"
                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                AdvancedReportDataList.Add(ReportData)
                            Case "Double"
                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                ReportData.ControlName = ContainerControl.Name
                                ReportData.DataType = "Double"
                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                AdvancedReportDataList.Add(ReportData)
                            Case "String"
                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                ReportData.ControlName = ContainerControl.Name
                                ReportData.DataType = "String"
                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                AdvancedReportDataList.Add(ReportData)
                            Case "Date"
                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                ReportData.ControlName = ContainerControl.Name
                                ReportData.DataType = "Date"
                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                AdvancedReportDataList.Add(ReportData)
                            Case "Bit"
                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                ReportData.ControlName = ContainerControl.Name
                                ReportData.DataType = "Bit"
                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                AdvancedReportDataList.Add(ReportData)
                        End Select
                    Next
                ' Tables are walked row by row and then cell by cell. For example, a table of 2
                ' rows by 3 cells, all tagged Double, adds six Double entries named after the
                ' cells. A control tagged Table must really be an XRTable, otherwise TryCast gives
                ' Nothing and Rows throws.
                Case "Table"
                    Dim CellControl As XRControl
                    For RowIndex As Integer = 0 To TryCast(ReportControl, XRTable).Rows.Count - 1
                        ' CellControl is declared outside the loops and reused for each cell of
                        ' the current row.
                        For Each CellControl In TryCast(ReportControl, XRTable).Rows(RowIndex)
                            Select Case CellControl.Tag.ToString
                                Case "Integer"
                                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                    ReportData.ControlName = CellControl.Name
                                    ReportData.DataType = "Integer"
                                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                    AdvancedReportDataList.Add(ReportData)
                                Case "Single"
                                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                    ReportData.ControlName = CellControl.Name
                                    ReportData.DataType = "Single"
                                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                    AdvancedReportDataList.Add(ReportData)
                                Case "Double"
                                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                    ReportData.ControlName = CellControl.Name
                                    ReportData.DataType = "Double"
                                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                    AdvancedReportDataList.Add(ReportData)
                                Case "String"
                                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                    ReportData.ControlName = CellControl.Name
                                    ReportData.DataType = "String"
                                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                    AdvancedReportDataList.Add(ReportData)
                                Case "Date"
                                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                    ReportData.ControlName = CellControl.Name
                                    ReportData.DataType = "Date"
                                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                    AdvancedReportDataList.Add(ReportData)
                                Case "Bit"
                                    Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                    ReportData.ControlName = CellControl.Name
                                    ReportData.DataType = "Bit"
                                    ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                    AdvancedReportDataList.Add(ReportData)
                                ' A cell tagged Container is searched one level further, so only
                                ' its direct children with a simple type tag become entries.
                                Case "Container"
                                    ' Follows the same one-level rule as containers on the band:
                                    ' nested containers inside a cell are skipped.
                                    For Each ContainerControl As XRControl In CellControl.Controls
                                        Select Case ContainerControl.Tag.ToString
                                            Case "Integer"
                                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                                ReportData.ControlName = ContainerControl.Name
                                                ReportData.DataType = "Integer"
                                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                                AdvancedReportDataList.Add(ReportData)
                                            Case "Single"
                                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                                ReportData.ControlName = ContainerControl.Name
                                                ReportData.DataType = "Single"
                                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                                AdvancedReportDataList.Add(ReportData)
                                            Case "Double"
                                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                                ReportData.ControlName = ContainerControl.Name
                                                ReportData.DataType = "Double"
                                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                                AdvancedReportDataList.Add(ReportData)
                                            Case "String"
                                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                                ReportData.ControlName = ContainerControl.Name
                                                ReportData.DataType = "String"
                                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                                AdvancedReportDataList.Add(ReportData)
                                            Case "Date"
                                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                                ReportData.ControlName = ContainerControl.Name
                                                ReportData.DataType = "Date"
                                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                                AdvancedReportDataList.Add(ReportData)
                                            Case "Bit"
                                                Dim ReportData As New clsMAAdvancedReportsData(Vessel.DatabaseConnectionString)
                                                ReportData.ControlName = ContainerControl.Name
                                                ReportData.DataType = "Bit"
                                                ReportData.LogReportItemStamp = JobReportNewEdit.ItemStamp
                                                AdvancedReportDataList.Add(ReportData)
                                        End Select
                                    Next
                            End Select
                        Next
                    Next
            End Select
        Next
    End Sub

End Class
