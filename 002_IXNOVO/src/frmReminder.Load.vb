' Sets up the reminder form when it opens. On a screen whose horizontal DPI is not 96, Load first
' shrinks the fonts of the form, its two pop-up menus, group boxes, tab control, buttons, filter
' editors, labels, four grids and every listed grid column. It then restores the saved form size,
' calls the data routine and sets up the buttons. Shown runs after Load: it reads the saved layout
' again, applies or records the splitTables splitter position, and only then clears
' flagLoadingData. Everything Load does, including procGetData and procSetUpButtons, therefore
' happens while that flag still holds whatever value it had before.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmReminder
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Deffine Load & Unload "

    ''' <summary>
    ''' Runs the whole opening sequence in a fixed order: font scaling, disposing the measuring
    ''' Graphics, restoring the form size, loading data, then button setup. Fonts are replaced
    ''' before the size is restored and before any data is shown, so the grids are filled with their
    ''' final fonts already in place.
    ''' </summary>
    Private Sub frmReminder_Load(ByVal sender As Object, ByVal e As EventArgs) _
        Handles MyBase.Load
        ' The Graphics object is used only to read the display's horizontal DPI. It is disposed
        ' right after the scaling block, on both the 96 DPI and the non-96 DPI path.
        Dim gDev11 As System.Drawing.Graphics = Me.CreateGraphics()
        ' Only DpiX is tested and used as the divisor; DpiY is never read. At exactly 96 DPI the
        ' block is skipped and every designer font stays as it is. Any other value, higher or
        ' lower, triggers the rescale.
        If gDev11.DpiX <> 96 Then
            ' Most lines use the factor 100 / DpiX. For example, at 120 DPI a 9 pt font becomes 9
            ' * 100 / 120 = 7.5 pt, and at 144 DPI it becomes 6.25 pt. The two-argument Font
            ' constructor keeps only the family and the new size, so the result has Regular style
            ' and point units whatever the designer font had.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily,
                Me.Font.Size * 100 / gDev11.DpiX)
            ' The two pop-up menus use 96 / DpiX instead of 100 / DpiX, so they end up slightly
            ' smaller than the other controls. At 120 DPI a 9 pt menu font becomes 9 * 96 / 120 =
            ' 7.2 pt, while a 9 pt button font becomes 7.5 pt. Changing either factor changes the
            ' relative sizes of the menus and the rest of the form.
            Me.popmnuJobReports.Font = New System.Drawing.Font(Me.popmnuJobReports.Font.FontFamily,
                Me.popmnuJobReports.Font.Size * 96 / gDev11.DpiX)
            Me.popmnuJobs.Font = New System.Drawing.Font(Me.popmnuJobs.Font.FontFamily,
                Me.popmnuJobs.Font.Size * 96 / gDev11.DpiX)
            ' For the group boxes only the caption appearance font is replaced. The group box's
            ' own Font is not touched by this block.
            Me.gboxButtons.AppearanceCaption.Font = New System.Drawing.Font(Me.gboxButtons.AppearanceCaption.Font.FontFamily,
                Me.gboxButtons.AppearanceCaption.Font.Size * 100 / gDev11.DpiX)
            Me.gboxJobReports.AppearanceCaption.Font = New System.Drawing.Font(Me.gboxJobReports.AppearanceCaption.Font.FontFamily,
                Me.gboxJobReports.AppearanceCaption.Font.Size * 100 / gDev11.DpiX)
            Me.gboxFilter.AppearanceCaption.Font = New System.Drawing.Font(Me.gboxFilter.AppearanceCaption.Font.FontFamily,
                Me.gboxFilter.AppearanceCaption.Font.Size * 100 / gDev11.DpiX)
            Me.gboxJobsTasksDocuments.AppearanceCaption.Font = New System.Drawing.Font(Me.gboxJobsTasksDocuments.AppearanceCaption.Font.FontFamily,
                Me.gboxJobsTasksDocuments.AppearanceCaption.Font.Size * 100 / gDev11.DpiX)
            ' The tab control gets two separate replacements. Appearance.Font covers the page
            ' header appearance and, on the next line, Font is the control's own font. Each is
            ' scaled from its own current size.
            Me.tabJobsTasksDocuments.Appearance.Font = New System.Drawing.Font(Me.tabJobsTasksDocuments.Appearance.Font.FontFamily,
                Me.tabJobsTasksDocuments.Appearance.Font.Size * 100 / gDev11.DpiX)
            Me.tabJobsTasksDocuments.Font = New System.Drawing.Font(Me.tabJobsTasksDocuments.Font.FontFamily,
                Me.tabJobsTasksDocuments.Font.Size * 100 / gDev11.DpiX)
            ' The buttons below are handled one by one. A button added to the designer later keeps
            ' its unscaled font unless a matching line is added here.
            Me.cbtSearchAllCriteria.Font = New System.Drawing.Font(Me.cbtSearchAllCriteria.Font.FontFamily,
                Me.cbtSearchAllCriteria.Font.Size * 100 / gDev11.DpiX)
            Me.cbtEditJob.Font = New System.Drawing.Font(Me.cbtEditJob.Font.FontFamily,
                Me.cbtEditJob.Font.Size * 100 / gDev11.DpiX)
            Me.cbtViewJob.Font = New System.Drawing.Font(Me.cbtViewJob.Font.FontFamily,
                Me.cbtViewJob.Font.Size * 100 / gDev11.DpiX)
            Me.cbtEditReport.Font = New System.Drawing.Font(Me.cbtEditReport.Font.FontFamily,
                Me.cbtEditReport.Font.Size * 100 / gDev11.DpiX)
            Me.cbtViewReport.Font = New System.Drawing.Font(Me.cbtViewReport.Font.FontFamily,
                Me.cbtViewReport.Font.Size * 100 / gDev11.DpiX)
            Me.cbtPrint.Font = New System.Drawing.Font(Me.cbtPrint.Font.FontFamily,
                Me.cbtPrint.Font.Size * 100 / gDev11.DpiX)
            Me.cbtPrintCheckList.Font = New System.Drawing.Font(Me.cbtPrintCheckList.Font.FontFamily,
                Me.cbtPrintCheckList.Font.Size * 100 / gDev11.DpiX)
            ' The filter editors (spin value, date, the three checked combos and the two text
            ' boxes) are scaled in the same way, each from its own current font size.
            Me.spinValueAhead.Font = New System.Drawing.Font(Me.spinValueAhead.Font.FontFamily,
                Me.spinValueAhead.Font.Size * 100 / gDev11.DpiX)
            Me.dtpDateAhead.Font = New System.Drawing.Font(Me.dtpDateAhead.Font.FontFamily,
                Me.dtpDateAhead.Font.Size * 100 / gDev11.DpiX)
            Me.cmbchkUsers.Font = New System.Drawing.Font(Me.cmbchkUsers.Font.FontFamily,
                Me.cmbchkUsers.Font.Size * 100 / gDev11.DpiX)
            Me.cmbchkJobTypes.Font = New System.Drawing.Font(Me.cmbchkJobTypes.Font.FontFamily,
                Me.cmbchkJobTypes.Font.Size * 100 / gDev11.DpiX)
            Me.cmbchkDevices.Font = New System.Drawing.Font(Me.cmbchkDevices.Font.FontFamily,
                Me.cmbchkDevices.Font.Size * 100 / gDev11.DpiX)
            Me.txtComponentNumber.Font = New System.Drawing.Font(Me.txtComponentNumber.Font.FontFamily,
                Me.txtComponentNumber.Font.Size * 100 / gDev11.DpiX)
            Me.txtCriticalEquipmentNumber.Font = New System.Drawing.Font(Me.txtCriticalEquipmentNumber.Font.FontFamily,
                Me.txtCriticalEquipmentNumber.Font.Size * 100 / gDev11.DpiX)
            ' The two labels are scaled individually, like every other control in this block.
            Me.LabelControl1.Font = New System.Drawing.Font(Me.LabelControl1.Font.FontFamily,
                Me.LabelControl1.Font.Size * 100 / gDev11.DpiX)
            Me.LabelControl2.Font = New System.Drawing.Font(Me.LabelControl2.Font.FontFamily,
                Me.LabelControl2.Font.Size * 100 / gDev11.DpiX)
            ' Scaling the grid control's Font does not cover the columns. Each column's header and
            ' cell appearance fonts are rescaled separately in the lines that follow, for this
            ' grid and for each grid after it.
            Me.gridJobReports.Font = New System.Drawing.Font(Me.gridJobReports.Font.FontFamily,
                Me.gridJobReports.Font.Size * 100 / gDev11.DpiX)
            ' The header and cell appearances of a column are separate Font objects, so each needs
            ' its own line. Scaling only one of them would leave the header and the cells at
            ' different sizes.
            Me.colJobNumber.AppearanceHeader.Font = New System.Drawing.Font(Me.colJobNumber.AppearanceHeader.Font.FontFamily,
                Me.colJobNumber.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colJobNumber.AppearanceCell.Font = New System.Drawing.Font(Me.colJobNumber.AppearanceCell.Font.FontFamily,
                Me.colJobNumber.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colJobTitle.AppearanceHeader.Font = New System.Drawing.Font(Me.colJobTitle.AppearanceHeader.Font.FontFamily,
                Me.colJobTitle.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colJobTitle.AppearanceCell.Font = New System.Drawing.Font(Me.colJobTitle.AppearanceCell.Font.FontFamily,
                Me.colJobTitle.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colDateTime.AppearanceHeader.Font = New System.Drawing.Font(Me.colDateTime.AppearanceHeader.Font.FontFamily,
                Me.colDateTime.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colDateTime.AppearanceCell.Font = New System.Drawing.Font(Me.colDateTime.AppearanceCell.Font.FontFamily,
                Me.colDateTime.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colRunHours.AppearanceHeader.Font = New System.Drawing.Font(Me.colRunHours.AppearanceHeader.Font.FontFamily,
                Me.colRunHours.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colRunHours.AppearanceCell.Font = New System.Drawing.Font(Me.colRunHours.AppearanceCell.Font.FontFamily,
                Me.colRunHours.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colDetails.AppearanceHeader.Font = New System.Drawing.Font(Me.colDetails.AppearanceHeader.Font.FontFamily,
                Me.colDetails.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colDetails.AppearanceCell.Font = New System.Drawing.Font(Me.colDetails.AppearanceCell.Font.FontFamily,
                Me.colDetails.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colLogUserName.AppearanceHeader.Font = New System.Drawing.Font(Me.colLogUserName.AppearanceHeader.Font.FontFamily,
                Me.colLogUserName.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colLogUserName.AppearanceCell.Font = New System.Drawing.Font(Me.colLogUserName.AppearanceCell.Font.FontFamily,
                Me.colLogUserName.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colLogUserPosition.AppearanceHeader.Font = New System.Drawing.Font(Me.colLogUserPosition.AppearanceHeader.Font.FontFamily,
                Me.colLogUserPosition.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colLogUserPosition.AppearanceCell.Font = New System.Drawing.Font(Me.colLogUserPosition.AppearanceCell.Font.FontFamily,
                Me.colLogUserPosition.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colLogConfirmName.AppearanceHeader.Font = New System.Drawing.Font(Me.colLogConfirmName.AppearanceHeader.Font.FontFamily,
                Me.colLogConfirmName.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colLogConfirmName.AppearanceCell.Font = New System.Drawing.Font(Me.colLogConfirmName.AppearanceCell.Font.FontFamily,
                Me.colLogConfirmName.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colLogConfirmPosition.AppearanceHeader.Font = New System.Drawing.Font(Me.colLogConfirmPosition.AppearanceHeader.Font.FontFamily,
                Me.colLogConfirmPosition.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colLogConfirmPosition.AppearanceCell.Font = New System.Drawing.Font(Me.colLogConfirmPosition.AppearanceCell.Font.FontFamily,
                Me.colLogConfirmPosition.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colWorkOrderPercent.AppearanceHeader.Font = New System.Drawing.Font(Me.colWorkOrderPercent.AppearanceHeader.Font.FontFamily,
                Me.colWorkOrderPercent.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colWorkOrderPercent.AppearanceCell.Font = New System.Drawing.Font(Me.colWorkOrderPercent.AppearanceCell.Font.FontFamily,
                Me.colWorkOrderPercent.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            ' Second grid: the grid's own font first, then the header and cell fonts of each of
            ' its columns, down to the next grid.
            Me.gridJobs.Font = New System.Drawing.Font(Me.gridJobs.Font.FontFamily,
                Me.gridJobs.Font.Size * 100 / gDev11.DpiX)
            Me.mycolPercentGone.AppearanceHeader.Font = New System.Drawing.Font(Me.mycolPercentGone.AppearanceHeader.Font.FontFamily,
                Me.mycolPercentGone.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.mycolPercentGone.AppearanceCell.Font = New System.Drawing.Font(Me.mycolPercentGone.AppearanceCell.Font.FontFamily,
                Me.mycolPercentGone.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colCriticalEquipmentNumber.AppearanceHeader.Font = New System.Drawing.Font(Me.colCriticalEquipmentNumber.AppearanceHeader.Font.FontFamily,
                Me.colCriticalEquipmentNumber.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colCriticalEquipmentNumber.AppearanceCell.Font = New System.Drawing.Font(Me.colCriticalEquipmentNumber.AppearanceCell.Font.FontFamily,
                Me.colCriticalEquipmentNumber.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.myIsJobLayout.AppearanceHeader.Font = New System.Drawing.Font(Me.myIsJobLayout.AppearanceHeader.Font.FontFamily,
                Me.myIsJobLayout.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.myIsJobLayout.AppearanceCell.Font = New System.Drawing.Font(Me.myIsJobLayout.AppearanceCell.Font.FontFamily,
                Me.myIsJobLayout.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colNumberJob.AppearanceHeader.Font = New System.Drawing.Font(Me.colNumberJob.AppearanceHeader.Font.FontFamily,
                Me.colNumberJob.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colNumberJob.AppearanceCell.Font = New System.Drawing.Font(Me.colNumberJob.AppearanceCell.Font.FontFamily,
                Me.colNumberJob.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.mycolDue.AppearanceHeader.Font = New System.Drawing.Font(Me.mycolDue.AppearanceHeader.Font.FontFamily,
                Me.mycolDue.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.mycolDue.AppearanceCell.Font = New System.Drawing.Font(Me.mycolDue.AppearanceCell.Font.FontFamily,
                Me.mycolDue.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.mycolLastReport.AppearanceHeader.Font = New System.Drawing.Font(Me.mycolLastReport.AppearanceHeader.Font.FontFamily,
                Me.mycolLastReport.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.mycolLastReport.AppearanceCell.Font = New System.Drawing.Font(Me.mycolLastReport.AppearanceCell.Font.FontFamily,
                Me.mycolLastReport.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colTitleJob.AppearanceHeader.Font = New System.Drawing.Font(Me.colTitleJob.AppearanceHeader.Font.FontFamily,
                Me.colTitleJob.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colTitleJob.AppearanceCell.Font = New System.Drawing.Font(Me.colTitleJob.AppearanceCell.Font.FontFamily,
                Me.colTitleJob.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colSurveyNumber.AppearanceHeader.Font = New System.Drawing.Font(Me.colSurveyNumber.AppearanceHeader.Font.FontFamily,
                Me.colSurveyNumber.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colSurveyNumber.AppearanceCell.Font = New System.Drawing.Font(Me.colSurveyNumber.AppearanceCell.Font.FontFamily,
                Me.colSurveyNumber.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colNumberComponent.AppearanceHeader.Font = New System.Drawing.Font(Me.colNumberComponent.AppearanceHeader.Font.FontFamily,
                Me.colNumberComponent.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colNumberComponent.AppearanceCell.Font = New System.Drawing.Font(Me.colNumberComponent.AppearanceCell.Font.FontFamily,
                Me.colNumberComponent.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colIncharged.AppearanceHeader.Font = New System.Drawing.Font(Me.colIncharged.AppearanceHeader.Font.FontFamily,
                Me.colIncharged.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colIncharged.AppearanceCell.Font = New System.Drawing.Font(Me.colIncharged.AppearanceCell.Font.FontFamily,
                Me.colIncharged.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colConfirmPosition.AppearanceHeader.Font = New System.Drawing.Font(Me.colConfirmPosition.AppearanceHeader.Font.FontFamily,
                Me.colConfirmPosition.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colConfirmPosition.AppearanceCell.Font = New System.Drawing.Font(Me.colConfirmPosition.AppearanceCell.Font.FontFamily,
                Me.colConfirmPosition.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            ' Third grid: the same pattern of grid font, then each column's header and cell fonts.
            Me.gridTasks.Font = New System.Drawing.Font(Me.gridTasks.Font.FontFamily,
                Me.gridTasks.Font.Size * 100 / gDev11.DpiX)
            Me.mycolTAPercentGone.AppearanceHeader.Font = New System.Drawing.Font(Me.mycolTAPercentGone.AppearanceHeader.Font.FontFamily,
                Me.mycolTAPercentGone.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.mycolTAPercentGone.AppearanceCell.Font = New System.Drawing.Font(Me.mycolTAPercentGone.AppearanceCell.Font.FontFamily,
                Me.mycolTAPercentGone.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colTALayoutNo.AppearanceHeader.Font = New System.Drawing.Font(Me.colTALayoutNo.AppearanceHeader.Font.FontFamily,
                Me.colTALayoutNo.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colTALayoutNo.AppearanceCell.Font = New System.Drawing.Font(Me.colTALayoutNo.AppearanceCell.Font.FontFamily,
                Me.colTALayoutNo.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colTANumber.AppearanceHeader.Font = New System.Drawing.Font(Me.colTANumber.AppearanceHeader.Font.FontFamily,
                Me.colTANumber.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colTANumber.AppearanceCell.Font = New System.Drawing.Font(Me.colTANumber.AppearanceCell.Font.FontFamily,
                Me.colTANumber.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colTADateDue.AppearanceHeader.Font = New System.Drawing.Font(Me.colTADateDue.AppearanceHeader.Font.FontFamily,
                Me.colTADateDue.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colTADateDue.AppearanceCell.Font = New System.Drawing.Font(Me.colTADateDue.AppearanceCell.Font.FontFamily,
                Me.colTADateDue.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colTATitle.AppearanceHeader.Font = New System.Drawing.Font(Me.colTATitle.AppearanceHeader.Font.FontFamily,
                Me.colTATitle.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colTATitle.AppearanceCell.Font = New System.Drawing.Font(Me.colTATitle.AppearanceCell.Font.FontFamily,
                Me.colTATitle.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colTAStatus.AppearanceHeader.Font = New System.Drawing.Font(Me.colTAStatus.AppearanceHeader.Font.FontFamily,
                Me.colTAStatus.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colTAStatus.AppearanceCell.Font = New System.Drawing.Font(Me.colTAStatus.AppearanceCell.Font.FontFamily,
                Me.colTAStatus.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            ' Fourth grid: the same pattern again. Its last column is the final line of the
            ' scaling block.
            Me.gridDocuments.Font = New System.Drawing.Font(Me.gridDocuments.Font.FontFamily,
                Me.gridDocuments.Font.Size * 100 / gDev11.DpiX)
            Me.colDOCReferenceNumber.AppearanceHeader.Font = New System.Drawing.Font(Me.colDOCReferenceNumber.AppearanceHeader.Font.FontFamily,
                Me.colDOCReferenceNumber.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colDOCReferenceNumber.AppearanceCell.Font = New System.Drawing.Font(Me.colDOCReferenceNumber.AppearanceCell.Font.FontFamily,
                Me.colDOCReferenceNumber.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.mycolDOCPercentGone.AppearanceHeader.Font = New System.Drawing.Font(Me.mycolDOCPercentGone.AppearanceHeader.Font.FontFamily,
                Me.mycolDOCPercentGone.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.mycolDOCPercentGone.AppearanceCell.Font = New System.Drawing.Font(Me.mycolDOCPercentGone.AppearanceCell.Font.FontFamily,
                Me.mycolDOCPercentGone.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colDOCExpiryDate.AppearanceHeader.Font = New System.Drawing.Font(Me.colDOCExpiryDate.AppearanceHeader.Font.FontFamily,
                Me.colDOCExpiryDate.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colDOCExpiryDate.AppearanceCell.Font = New System.Drawing.Font(Me.colDOCExpiryDate.AppearanceCell.Font.FontFamily,
                Me.colDOCExpiryDate.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colDOCDocumentName.AppearanceHeader.Font = New System.Drawing.Font(Me.colDOCDocumentName.AppearanceHeader.Font.FontFamily,
                Me.colDOCDocumentName.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colDOCDocumentName.AppearanceCell.Font = New System.Drawing.Font(Me.colDOCDocumentName.AppearanceCell.Font.FontFamily,
                Me.colDOCDocumentName.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
            Me.colDOCIncharged.AppearanceHeader.Font = New System.Drawing.Font(Me.colDOCIncharged.AppearanceHeader.Font.FontFamily,
                Me.colDOCIncharged.AppearanceHeader.Font.Size * 100 / gDev11.DpiX)
            Me.colDOCIncharged.AppearanceCell.Font = New System.Drawing.Font(Me.colDOCIncharged.AppearanceCell.Font.FontFamily,
                Me.colDOCIncharged.AppearanceCell.Font.Size * 100 / gDev11.DpiX)
        End If
        ' Disposed after the If block, so the Graphics object is released on both the scaled and
        ' the unscaled path.
        gDev11.Dispose()
        ' Called with False here, and its return value is discarded. Shown calls it again with the
        ' same argument and keeps the returned layout.
        Call GetFormSize(Me, False)
        ' Runs after the form size is restored and before the buttons are set up. flagLoadingData
        ' is still not cleared at this point.
        Call procGetData()
        ' Comes last in Load, after data loading, so the button setup runs once the grids have
        ' been filled.
        Call procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Runs after Load has finished and the form is first displayed. The splitter is placed here,
    ''' not in Load, and the loading flag is cleared only at the very end.
    ''' </summary>
    Private Sub frmReminder_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Shown
        ' ========== Set Form Globals ==========
        SplittersPostionsInitial = GetFormSize(Me, False)
        ' Final starts from the same layout that was read at show time. This assignment happens
        ' before Position1 may be overwritten with the live splitter position below.
        SplittersPostionsFinal = SplittersPostionsInitial
        With SplittersPostionsInitial
            ' -1 marks a stored layout with no splitter position. Any other value is taken as the
            ' pixel position for splitTables. For example, a stored 350 moves the splitter to 350.
            If .Position1 <> -1 Then
                splitTables.SplitterPosition = .Position1
            Else
                ' With no stored position, the designer or current splitter position is written
                ' back into Position1. For example, a splitter at 280 makes Position1 = 280, so
                ' later code reading the initial layout sees a real position instead of -1.
                .Position1 = splitTables.SplitterPosition
            End If
        End With
        ' Cleared only here, after the splitter has been placed. Any code that checks
        ' flagLoadingData sees loading as finished only from this point, never during Load,
        ' procGetData or procSetUpButtons.
        flagLoadingData = False
    End Sub


#End Region
#Region " Proc - Get Data "

    ''' <summary>
    ''' Called exactly once from Load, between restoring the form size and setting up the buttons,
    ''' while flagLoadingData has not yet been cleared by Shown.
    ''' </summary>
    Private Sub procGetData()
    End Sub


#End Region

End Class
