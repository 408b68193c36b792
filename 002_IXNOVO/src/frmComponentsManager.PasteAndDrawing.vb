' Pastes a previously copied job or component under the component selected in the form, and shows
' the drawings attached to the selected component or spare part. Both paste handlers build a new
' object from the selected component, copy fields from frmZALVINIA.JobCopied or
' frmZALVINIA.ComponentCopied, save it with UpdateNew and then refresh the form's lists so the new
' record is selected. The drawing handlers use flagSelectingMode, the selected list indexes and
' the path at Vessel.VesselPaths.VesselPathCollection(2) to find a drawing file by the ItemStamp
' chosen in cmbDrawing. A grid event supplies the item-type icon column of the search results.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declarations"

#End Region


    ''' <summary>
    ''' Pastes frmZALVINIA.JobCopied as a new job under the selected component. With no component
    ''' selected, nothing happens.
    ''' </summary>
    Private Sub PasteJobCOM_Click(sender As Object, e As EventArgs) Handles PasteJobCOM.Click
        If SelectedComponentItemStamp <> "" Then

            ' The new job is bound to the selected component and the current vessel's connection
            ' strings, so its ConnectionString can be compared with the copied job's to tell a
            ' same-database paste from a cross-database one.
            Dim JobCopy = New clsMAJob(ComponentList(SelectedComponentListIndex), Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

            ' Equal connection strings mean the copied job comes from the same database, so it is
            ' pasted whether or not it references a layout or an advanced report.
            If JobCopy.ConnectionString = frmZALVINIA.JobCopied.ConnectionString Then

                ' Department must be assigned before SetJobNumber and LayoutItemStamp before
                ' GetLayoutDataByItemStamp, because both calls read those already-copied
                ' properties.
                With JobCopy
                    .AdvanceDiffer = frmZALVINIA.JobCopied.AdvanceDiffer
                    .AdvancedReportItemStamp = frmZALVINIA.JobCopied.AdvancedReportItemStamp
                    .APNCode = frmZALVINIA.JobCopied.APNCode
                    .APNFunction = frmZALVINIA.JobCopied.APNFunction
                    .APNNumber = frmZALVINIA.JobCopied.APNNumber
                    .APNRangeH = frmZALVINIA.JobCopied.APNRangeH
                    .APNRangeL = frmZALVINIA.JobCopied.APNRangeL
                    .APNUnit = frmZALVINIA.JobCopied.APNUnit
                    .ConfirmPosition = frmZALVINIA.JobCopied.ConfirmPosition
                    .Department = frmZALVINIA.JobCopied.Department
                    .Description = frmZALVINIA.JobCopied.Description
                    .DeviceTitle = frmZALVINIA.JobCopied.DeviceTitle
                    .DueDate = frmZALVINIA.JobCopied.DueDate
                    .DueRunHours = frmZALVINIA.JobCopied.DueRunHours
                    .Incharged = frmZALVINIA.JobCopied.Incharged
                    .IsConfirmRequired = frmZALVINIA.JobCopied.IsConfirmRequired
                    .IsCriticalEquipment = frmZALVINIA.JobCopied.IsCriticalEquipment
                    .CriticalEquipmentNumber = frmZALVINIA.JobCopied.CriticalEquipmentNumber
                    .IsDeleted = frmZALVINIA.JobCopied.IsDeleted
                    ' The pasted job is always saved as unreported and active, whatever the source
                    ' state, while IsDeleted is carried over as it is.
                    .IsReported = False
                    .IsActive = True
                    .JobTitle = frmZALVINIA.JobCopied.JobTitle
                    .JobType = frmZALVINIA.JobCopied.JobType
                    .LastReportDate = frmZALVINIA.JobCopied.LastReportDate
                    .LastReportRunHours = frmZALVINIA.JobCopied.LastReportRunHours
                    .LastReportWeekNumber = frmZALVINIA.JobCopied.LastReportWeekNumber
                    .LayoutItemStamp = frmZALVINIA.JobCopied.LayoutItemStamp
                    .MultireportMasterJob = frmZALVINIA.JobCopied.MultireportMasterJob
                    .PercentGone = frmZALVINIA.JobCopied.PercentGone
                    .Period = frmZALVINIA.JobCopied.Period
                    .PeriodType = frmZALVINIA.JobCopied.PeriodType
                    .RunHoursAlert = frmZALVINIA.JobCopied.RunHoursAlert
                    .SurveyNumber = frmZALVINIA.JobCopied.SurveyNumber
                    .GetLayoutDataByItemStamp(.LayoutItemStamp)

                    ' The first letter of the source job number picks the job-number series; for
                    ' example a source number starting with "O" leads to SetJobNumber(.Department,
                    ' "Overhaul", False). A letter not listed leaves the number as the constructor
                    ' set it, and an empty JobNumber makes Substring throw.
                    Dim JobCode = frmZALVINIA.JobCopied.JobNumber.Substring(0, 1)
                    Select Case JobCode
                        Case "A"
                            .SetJobNumber(.Department, "Automation", False)
                        Case "C"
                            .SetJobNumber(.Department, "Checking", False)
                        Case "I"
                            .SetJobNumber(.Department, "Inspection", False)
                        Case "M"
                            .SetJobNumber(.Department, "Megatest", False)
                        Case "O"
                            .SetJobNumber(.Department, "Overhaul", False)
                        Case "R"
                            .SetJobNumber(.Department, "Renewal", False)
                        Case "T"
                            .SetJobNumber(.Department, "Training", False)
                        Case "S"
                            .SetJobNumber(.Department, "Survey", False)

                    End Select

                    ' Due dates and hours are recomputed after the job number is set, and the
                    ' record is written only afterwards by UpdateNew.
                    .SetDueDatesHours(False)

                    .UpdateNew(False, "")

                End With

                ' Reloads the job list and selects the just-saved job by its ItemStamp.
                RefreshDataJobs(JobCopy.ItemStamp, "New")

            Else
                ' Across databases a job is pasted only when it references neither a layout nor an
                ' advanced report; otherwise an error box is shown and nothing is saved.
                If frmZALVINIA.JobCopied.LayoutItemStamp = "" And frmZALVINIA.JobCopied.AdvancedReportItemStamp = "" Then

                    ' Job is the same object as JobCopy and the steps match the same-database
                    ' branch, so a change to one branch needs the same change in the other.
                    Dim Job = JobCopy
                    With Job
                        .AdvanceDiffer = frmZALVINIA.JobCopied.AdvanceDiffer
                        .AdvancedReportItemStamp = frmZALVINIA.JobCopied.AdvancedReportItemStamp
                        .APNCode = frmZALVINIA.JobCopied.APNCode
                        .APNFunction = frmZALVINIA.JobCopied.APNFunction
                        .APNNumber = frmZALVINIA.JobCopied.APNNumber
                        .APNRangeH = frmZALVINIA.JobCopied.APNRangeH
                        .APNRangeL = frmZALVINIA.JobCopied.APNRangeL
                        .APNUnit = frmZALVINIA.JobCopied.APNUnit
                        .ConfirmPosition = frmZALVINIA.JobCopied.ConfirmPosition
                        .Department = frmZALVINIA.JobCopied.Department
                        .Description = frmZALVINIA.JobCopied.Description
                        .DeviceTitle = frmZALVINIA.JobCopied.DeviceTitle
                        .DueDate = frmZALVINIA.JobCopied.DueDate
                        .DueRunHours = frmZALVINIA.JobCopied.DueRunHours
                        .Incharged = frmZALVINIA.JobCopied.Incharged
                        .IsConfirmRequired = frmZALVINIA.JobCopied.IsConfirmRequired
                        .IsCriticalEquipment = frmZALVINIA.JobCopied.IsCriticalEquipment
                        .CriticalEquipmentNumber = frmZALVINIA.JobCopied.CriticalEquipmentNumber
                        .IsDeleted = frmZALVINIA.JobCopied.IsDeleted
                        .IsReported = False
                        .IsActive = True
                        .JobTitle = frmZALVINIA.JobCopied.JobTitle
                        .JobType = frmZALVINIA.JobCopied.JobType
                        .LastReportDate = frmZALVINIA.JobCopied.LastReportDate
                        .LastReportRunHours = frmZALVINIA.JobCopied.LastReportRunHours
                        .LastReportWeekNumber = frmZALVINIA.JobCopied.LastReportWeekNumber
                        .LayoutItemStamp = frmZALVINIA.JobCopied.LayoutItemStamp
                        .MultireportMasterJob = frmZALVINIA.JobCopied.MultireportMasterJob
                        .PercentGone = frmZALVINIA.JobCopied.PercentGone
                        .Period = frmZALVINIA.JobCopied.Period
                        .PeriodType = frmZALVINIA.JobCopied.PeriodType
                        .RunHoursAlert = frmZALVINIA.JobCopied.RunHoursAlert
                        .SurveyNumber = frmZALVINIA.JobCopied.SurveyNumber
                        .GetLayoutDataByItemStamp(.LayoutItemStamp)

                        Dim JobCode = frmZALVINIA.JobCopied.JobNumber.Substring(0, 1)
                        Select Case JobCode
                            Case "A"
                                .SetJobNumber(.Department, "Automation", False)
                            Case "C"
                                .SetJobNumber(.Department, "Checking", False)
                            Case "I"
                                .SetJobNumber(.Department, "Inspection", False)
                            Case "M"
                                .SetJobNumber(.Department, "Megatest", False)
                            Case "O"
                                .SetJobNumber(.Department, "Overhaul", False)
                            Case "R"
                                .SetJobNumber(.Department, "Renewal", False)
                            Case "T"
                                .SetJobNumber(.Department, "Training", False)
                            Case "S"
                                .SetJobNumber(.Department, "Survey", False)

                        End Select

                        .SetDueDatesHours(False)

                        .UpdateNew(False, "")
                    End With

                    RefreshDataJobs(Job.ItemStamp, "New")

                Else
                    XtraMessageBox.Show("Job based on layout or advanced report. Cross-vessel copy not allowed.", "Paste job", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Pastes frmZALVINIA.ComponentCopied as a new child of the selected component. With no component
    ''' selected, nothing happens.
    ''' </summary>
    Private Sub PasteComponentCOM_Click(sender As Object, e As EventArgs) Handles PasteComponentCOM.Click
        If SelectedComponentItemStamp <> "" Then
            ' The new component is created under the selected component's number, with
            ' flagCalculatedNewComponentNumber passed to the constructor and again to IsFreeNumber
            ' below.
            Dim Component As New clsMAComponent(ComponentList(SelectedComponentListIndex).ComponentNumber, flagCalculatedNewComponentNumber, False, False, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

            ' The owner number computed for the new component must equal the copied component's
            ' owner number; otherwise an error box is shown and nothing is saved.
            If Component.ComponentNumberOwner = frmZALVINIA.ComponentCopied.ComponentNumberOwner Then


                With Component
                    .CodeNumber = frmZALVINIA.ComponentCopied.CodeNumber
                    .ComponentTitleEng = frmZALVINIA.ComponentCopied.ComponentTitleEng
                    .ComponentTitleUni = frmZALVINIA.ComponentCopied.ComponentTitleUni
                    .DeviceTitle = frmZALVINIA.ComponentCopied.DeviceTitle
                    .IsCriticalEquipment = frmZALVINIA.ComponentCopied.IsCriticalEquipment
                    ' Lock and spare flags are reset rather than copied from the source component.
                    .IsLocked = False
                    .IsRunHours = frmZALVINIA.ComponentCopied.IsRunHours
                    .IsSpareComponent = False
                    .OwnerCodeNumber = frmZALVINIA.ComponentCopied.OwnerCodeNumber
                    .Remarks = frmZALVINIA.ComponentCopied.Remarks

                    ' If the calculated number is not free, the component is neither saved nor
                    ' reported and the handler ends without a message.
                    If .IsFreeNumber(flagCalculatedNewComponentNumber) Then
                        ' ComponentNumber takes the default number before UpdateNew so the record
                        ' is saved under it.
                        .ComponentNumber = .ComponentNumberDefault
                        .UpdateNew(False, "")

                        ' The tree refresh selects that same number, and only then does
                        ' GetDataComponentSingle reload the details of the new component.
                        RefreshComponentsTree(.ComponentNumber, "New", False, False, False)
                        GetDataComponentSingle(False)
                    End If
                End With
            Else
                XtraMessageBox.Show("Destination owner component number is different than copied owner component number. Copy not allowed.", "Paste component", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows in picDrawing the drawing chosen in cmbDrawing for the selected component or spare
    ''' part, depending on flagSelectingMode.
    ''' </summary>
    Private Sub cmbDrawing_EditValueChanged(sender As Object, e As EventArgs) Handles cmbDrawing.EditValueChanged

        ' Ignored while flagLoadingData is set, so filling the combo during a data load does not
        ' trigger image loading.
        If flagLoadingData = False Then

            Select Case (flagSelectingMode)
                Case "Component"
                    ' Convert.ToString turns a Nothing edit value into an empty string, so a
                    ' cleared combo blanks the picture.
                    If Convert.ToString(cmbDrawing.EditValue) = "" Then
                        picDrawing.Image = Nothing

                    Else

                        ' Every drawing is compared by ItemStamp; the loop does not stop at the
                        ' first match, and with no match the current image is left as it is.
                        For i = 0 To ComponentList(SelectedComponentListIndex).Drawings.Count - 1
                            With ComponentList(SelectedComponentListIndex).Drawings(i)

                                If .ItemStamp = cmbDrawing.EditValue.ToString Then
                                    ' The file name is appended directly to the path from
                                    ' VesselPathCollection(2) with no separator added; a missing
                                    ' file blanks the picture instead of being passed to
                                    ' LoadAsync.
                                    Dim File As New FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & .DrawingFileName)
                                    If File.Exists = True Then
                                        ' LoadAsync returns at once and the image appears when
                                        ' loading completes.
                                        picDrawing.LoadAsync(Vessel.VesselPaths.VesselPathCollection(2).Path & .DrawingFileName)

                                    Else
                                        picDrawing.Image = Nothing

                                    End If

                                End If
                            End With
                        Next
                    End If

                ' Same lookup as the component case, against the drawings of the selected spare
                ' part.
                Case "Part"
                    If Convert.ToString(cmbDrawing.EditValue) = "" Then
                        picDrawing.Image = Nothing
                    Else
                        For i = 0 To SparePartsList(SelectedPartListIndex).Drawings.Count - 1
                            With SparePartsList(SelectedPartListIndex).Drawings(i)

                                If .ItemStamp = cmbDrawing.EditValue.ToString Then
                                    Dim File As New FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & .DrawingFileName)
                                    If File.Exists = True Then
                                        picDrawing.LoadAsync(Vessel.VesselPaths.VesselPathCollection(2).Path & .DrawingFileName)

                                    Else
                                        picDrawing.Image = Nothing

                                    End If

                                End If
                            End With
                        Next
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Opens the chosen drawing file with Process.Start, so the program associated with its file
    ''' type shows it; drawings with an empty file name are skipped.
    ''' </summary>
    Private Sub picDrawing_DoubleClick(sender As Object, e As EventArgs) Handles picDrawing.DoubleClick
        Select Case (flagSelectingMode)
            Case "Component"
                For i = 0 To ComponentList(SelectedComponentListIndex).Drawings.Count - 1
                    If ComponentList(SelectedComponentListIndex).Drawings(i).ItemStamp = Convert.ToString(cmbDrawing.EditValue) Then
                        If ComponentList(SelectedComponentListIndex).Drawings(i).DrawingFileName <> "" Then ' Non è necessario controllare l'esistenza perchè lo fa Process.Start
                            ' Any exception from Process.Start, such as for a missing file, is
                            ' shown as a not-found message instead of propagating.
                            Try
                                System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & ComponentList(SelectedComponentListIndex).Drawings(i).DrawingFileName)
                            Catch ex As Exception
                                XtraMessageBox.Show("Drawing file not found.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If
                Next
            ' Same handling for the drawings of the selected spare part.
            Case "Part"
                For i = 0 To SparePartsList(SelectedPartListIndex).Drawings.Count - 1
                    If SparePartsList(SelectedPartListIndex).Drawings(i).ItemStamp = Convert.ToString(cmbDrawing.EditValue) Then
                        If SparePartsList(SelectedPartListIndex).Drawings(i).DrawingFileName <> "" Then ' Non è necessario controllare l'esistenza perchè lo fa Process.Start
                            Try
                                System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & SparePartsList(SelectedPartListIndex).Drawings(i).DrawingFileName)
                            Catch ex As Exception
                                XtraMessageBox.Show("Drawing file not found.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If
                Next
        End Select

    End Sub

    ''' <summary>
    ''' Supplies the icon for the unbound mycolItemType column of the search grid; other columns and
    ''' requests that set data are ignored.
    ''' </summary>
    Private Sub BandedGridViewSearch_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles BandedGridViewSearch.CustomUnboundColumnData
        If e.Column.FieldName = "mycolItemType" And e.IsGetData Then

            ' e.ListSourceRowIndex indexes SearchItemList directly, so the list must be the grid's
            ' data source in the same order.
            Select Case (SearchItemList.Item(e.ListSourceRowIndex).Type)
                Case "Component"
                    e.Value = IMLTV.Images(0)
                Case "Part"
                    e.Value = IMLTV.Images(17)
                Case "Job"
                    e.Value = IMLTV.Images(63)
                Case "Work Order"
                    e.Value = IMLTV.Images(36)
                Case "Requisition Order"
                    e.Value = IMLTV.Images(41)
                Case "Log Report"
                    e.Value = IMLTV.Images(64)
                Case "Log Transaction"
                    e.Value = IMLTV.Images(65)
                ' Any type not listed above gets the image at index 32.
                Case Else
                    e.Value = IMLTV.Images(32)
            End Select
        End If

    End Sub

#Region "Designer's Generated INITIALIZE COMPONENT routine"
#End Region
End Class
