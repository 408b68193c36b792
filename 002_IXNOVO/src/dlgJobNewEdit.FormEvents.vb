' Runs the job dialog's form lifecycle. On load it scales fonts to the screen DPI, calls
' GetFormSize, runs the combo-box reload procedures, then procGetJobData and procSetUpButtons, and
' clears flagLoadingData last. Deactivate refreshes frmZALVINIA each time the dialog loses focus.
' FormClosing decides whether a close goes ahead, using flagOpenMode, owned forms and
' flagCanClose, and may show SplashUpdated modally first. FormClosed then calls SaveFormSize and
' reports the close to ZALVINIA.ManageFrame under a key built from Vessel.ItemStamp.
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Security.Permissions

Partial Public Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The order of steps matters: fonts and border are set first, then GetFormSize, then the
    ''' reload and data procedures, and flagLoadingData is set False only after all of them have
    ''' returned.
    ''' </summary>
    Private Sub dlgJobNewEdit_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        Dim localGraphicAuxiliary As System.Drawing.Graphics

        ' The Graphics object is used only to read the screen's horizontal DPI, and it is disposed
        ' once the font work is done.
        localGraphicAuxiliary = Me.CreateGraphics()

        ' The test is an exact match on 96. At 96 no control is resized; only the border and the
        ' bold job-number label are set. Every other DPI goes to the scaling branch.
        If localGraphicAuxiliary.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog


            ' This keeps the label's family and size and replaces its style with Bold only.
            txtlblJobNumber.Font = New Font(txtlblJobNumber.Font.FontFamily, txtlblJobNumber.Font.Size, FontStyle.Bold)
        Else
            ' The scaling factor is 100 / DpiX, not 96 / DpiX. For example, a 9-point font at 120
            ' DPI becomes 9 * 100 / 120 = 7.5 points, and at 144 DPI it becomes 6.25. At 72 DPI it
            ' grows to 12.5, so any DPI below 100 enlarges text.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            ' Passing FontStyle.Bold replaces the whole style, so the header is bold and carries
            ' no other style after scaling.
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / localGraphicAuxiliary.DpiX, FontStyle.Bold)

            ' The Font(FontFamily, Single) constructor used for the buttons gives a Regular style.
            ' Any bold or italic set in the designer on these controls is lost when they are
            ' rescaled.
            cbtChangeComponent.Font = New Font(cbtChangeComponent.Font.FontFamily, cbtChangeComponent.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cbtViewJobLayout.Font = New Font(cbtViewJobLayout.Font.FontFamily, cbtViewJobLayout.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cbtViewAdvancedReport.Font = New Font(cbtViewAdvancedReport.Font.FontFamily, cbtViewAdvancedReport.Font.Size * 100 / localGraphicAuxiliary.DpiX)

            cbtSaveLayout.Font = New Font(cbtSaveLayout.Font.FontFamily, cbtSaveLayout.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cbtReportExclusions.Font = New Font(cbtReportExclusions.Font.FontFamily, cbtReportExclusions.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cbtRescheduleJob.Font = New Font(cbtRescheduleJob.Font.FontFamily, cbtRescheduleJob.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cbtJobHistory.Font = New Font(cbtJobHistory.Font.FontFamily, cbtJobHistory.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cbtWorkOrdersHistory.Font = New Font(cbtWorkOrdersHistory.Font.FontFamily, cbtWorkOrdersHistory.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cbtReportsHistory.Font = New Font(cbtReportsHistory.Font.FontFamily, cbtReportsHistory.Font.Size * 100 / localGraphicAuxiliary.DpiX)

            cbtWorkOrder.Font = New Font(cbtWorkOrder.Font.FontFamily, cbtWorkOrder.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cbtReportJob.Font = New Font(cbtReportJob.Font.FontFamily, cbtReportJob.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cbtPrintJob.Font = New Font(cbtPrintJob.Font.FontFamily, cbtPrintJob.Font.Size * 100 / localGraphicAuxiliary.DpiX)

            ' OK and Cancel use the same factor as the action buttons above, so the bottom row
            ' stays in proportion with them.
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / localGraphicAuxiliary.DpiX)


            txtJobTitle.Font = New Font(txtJobTitle.Font.FontFamily, txtJobTitle.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            txtlblComponent.Font = New Font(txtlblComponent.Font.FontFamily, txtlblComponent.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            ' This is the only input-area control given Bold explicitly, which matches the 96-DPI
            ' branch so the job number looks the same at any DPI.
            txtlblJobNumber.Font = New Font(txtlblJobNumber.Font.FontFamily, txtlblJobNumber.Font.Size * 100 / localGraphicAuxiliary.DpiX, FontStyle.Bold)
            txtSurveyNumber.Font = New Font(txtSurveyNumber.Font.FontFamily, txtSurveyNumber.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            txtCriticalEquipmentNumber.Font = New Font(txtCriticalEquipmentNumber.Font.FontFamily, txtCriticalEquipmentNumber.Font.Size * 100 / localGraphicAuxiliary.DpiX)

            ' Each combo and check box is rebuilt from its own current font, so the result depends
            ' on the size the control has at this moment.
            cmbLayoutNumber.Font = New Font(cmbLayoutNumber.Font.FontFamily, cmbLayoutNumber.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cmbLayoutTitle.Font = New Font(cmbLayoutTitle.Font.FontFamily, cmbLayoutTitle.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cmbMultireportMasterJob.Font = New Font(cmbMultireportMasterJob.Font.FontFamily, cmbMultireportMasterJob.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cmbAdvancedReportTitle.Font = New Font(cmbAdvancedReportTitle.Font.FontFamily, cmbAdvancedReportTitle.Font.Size * 100 / localGraphicAuxiliary.DpiX)

            cmbDepartment.Font = New Font(cmbDepartment.Font.FontFamily, cmbDepartment.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cmbJobType.Font = New Font(cmbJobType.Font.FontFamily, cmbJobType.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            chkIsActiveJob.Font = New Font(chkIsActiveJob.Font.FontFamily, chkIsActiveJob.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            chkCriticalEquipment.Font = New Font(chkCriticalEquipment.Font.FontFamily, chkCriticalEquipment.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cmbIncharged.Font = New Font(cmbIncharged.Font.FontFamily, cmbIncharged.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cmbConfirmedBy.Font = New Font(cmbConfirmedBy.Font.FontFamily, cmbConfirmedBy.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cmbDevice.Font = New Font(cmbDevice.Font.FontFamily, cmbDevice.Font.Size * 100 / localGraphicAuxiliary.DpiX)

            ' The APN fields, including the two spin editors, get the same factor so they line up
            ' with each other.
            cmbAPNCode.Font = New Font(cmbAPNCode.Font.FontFamily, cmbAPNCode.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            cmbAPNUnit.Font = New Font(cmbAPNUnit.Font.FontFamily, cmbAPNUnit.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            spinAPNRangeH.Font = New Font(spinAPNRangeH.Font.FontFamily, spinAPNRangeH.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            spinAPNRangeL.Font = New Font(spinAPNRangeL.Font.FontFamily, spinAPNRangeL.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            txtAPNLocation.Font = New Font(txtAPNLocation.Font.FontFamily, txtAPNLocation.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            txtAPNNumber.Font = New Font(txtAPNNumber.Font.FontFamily, txtAPNNumber.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            txtAPNFunction.Font = New Font(txtAPNFunction.Font.FontFamily, txtAPNFunction.Font.Size * 100 / localGraphicAuxiliary.DpiX)

            ' The period and due-date controls, including the progress bar and the week-number
            ' label, scale the same way as the other inputs.
            cmbPeriod.Font = New Font(cmbPeriod.Font.FontFamily, cmbPeriod.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            progAlreadyGone.Font = New Font(progAlreadyGone.Font.FontFamily, progAlreadyGone.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            txtlblDifferAdvance.Font = New Font(txtlblDifferAdvance.Font.FontFamily, txtlblDifferAdvance.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            spinPeriodDate.Font = New Font(spinPeriodDate.Font.FontFamily, spinPeriodDate.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            dtpDueDate.Font = New Font(dtpDueDate.Font.FontFamily, dtpDueDate.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            dtpLastReportDateDate.Font = New Font(dtpLastReportDateDate.Font.FontFamily, dtpLastReportDateDate.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            txtlblWeekNumber.Font = New Font(txtlblWeekNumber.Font.FontFamily, txtlblWeekNumber.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            spinPeriodHours.Font = New Font(spinPeriodHours.Font.FontFamily, spinPeriodHours.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            spinDueHours.Font = New Font(spinDueHours.Font.FontFamily, spinDueHours.Font.Size * 100 / localGraphicAuxiliary.DpiX)

            txtlblLastReport.Font = New Font(txtlblLastReport.Font.FontFamily, txtlblLastReport.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            spinRunHoursAlert.Font = New Font(spinRunHoursAlert.Font.FontFamily, spinRunHoursAlert.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            dtpLastReportHours.Font = New Font(dtpLastReportHours.Font.FontFamily, dtpLastReportHours.Font.Size * 100 / localGraphicAuxiliary.DpiX)

            ' LabelControl1 through LabelControl28 are each scaled one by one with the same
            ' factor; a new label added to the form is not picked up unless a line is added here.
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl7.Font = New Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl8.Font = New Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl9.Font = New Font(LabelControl9.Font.FontFamily, LabelControl9.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl10.Font = New Font(LabelControl10.Font.FontFamily, LabelControl10.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl11.Font = New Font(LabelControl11.Font.FontFamily, LabelControl11.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl12.Font = New Font(LabelControl12.Font.FontFamily, LabelControl12.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl13.Font = New Font(LabelControl13.Font.FontFamily, LabelControl13.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl14.Font = New Font(LabelControl14.Font.FontFamily, LabelControl14.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl15.Font = New Font(LabelControl15.Font.FontFamily, LabelControl15.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl16.Font = New Font(LabelControl16.Font.FontFamily, LabelControl16.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl17.Font = New Font(LabelControl17.Font.FontFamily, LabelControl17.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl18.Font = New Font(LabelControl18.Font.FontFamily, LabelControl18.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl19.Font = New Font(LabelControl19.Font.FontFamily, LabelControl19.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl20.Font = New Font(LabelControl20.Font.FontFamily, LabelControl20.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl21.Font = New Font(LabelControl21.Font.FontFamily, LabelControl21.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl22.Font = New Font(LabelControl22.Font.FontFamily, LabelControl22.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl23.Font = New Font(LabelControl23.Font.FontFamily, LabelControl23.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl24.Font = New Font(LabelControl24.Font.FontFamily, LabelControl24.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl25.Font = New Font(LabelControl25.Font.FontFamily, LabelControl25.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl26.Font = New Font(LabelControl26.Font.FontFamily, LabelControl26.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl27.Font = New Font(LabelControl27.Font.FontFamily, LabelControl27.Font.Size * 100 / localGraphicAuxiliary.DpiX)
            LabelControl28.Font = New Font(LabelControl28.Font.FontFamily, LabelControl28.Font.Size * 100 / localGraphicAuxiliary.DpiX)

            ' FixedDialog is set at the end of this branch, matching the 96-DPI branch, so the
            ' border style is the same whichever path runs.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog

        End If

        ' The Graphics object is disposed here and is no longer needed.
        localGraphicAuxiliary.Dispose()

        ' This runs after the DPI font changes and before any data is loaded. It pairs with the
        ' SaveFormSize call in FormClosed.
        modCom.GetFormSize(Me, True)

        ' The combo reload procedures run before procGetJobData, so the combos are already filled
        ' when the job data is loaded.
        procReloadCmbDevices()

        procReloadCmbPositions()

        procReloadCmbDepartments()

        procReloadCmbLayoutsNumbers()

        procReloadCmbLayoutsTitles()

        procReloadCmbAdvancedReportsTitles()

        procReloadCmbAPNCodes()

        procReloadCmbMutireport()

        ' Job data is read only after every combo reload above has finished.
        procGetJobData()

        ' Buttons are set up after the job data has been loaded.
        procSetUpButtons()

        ' flagLoadingData is cleared here, last of all, so any code that reads it sees its earlier
        ' value throughout the loading steps.
        flagLoadingData = False

    End Sub

    Private Sub dlgJobNewEdit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' The owner form is repainted every time this dialog loses activation, for example when
        ' another window takes focus.
        frmZALVINIA.Refresh()
    End Sub


    Private Sub dlgJobNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form's size is passed to SaveFormSize before the frame is reported closed, pairing
        ' with GetFormSize on load.
        modCom.SaveFormSize(Me, Nothing)
        ' The frame key is "JOBDLG" followed by Vessel.ItemStamp, and the open mode is passed
        ' along, so ManageFrame gets the same mode the dialog ran in.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "JOBDLG" & Vessel.ItemStamp, 1, flagOpenMode)
    End Sub
    Private Sub dlgJobNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' In "View" mode this handler does nothing and the close goes ahead. The comparison is an
        ' exact string match.
        If flagOpenMode <> "View" Then
            ' While the dialog owns any open form, every close attempt is cancelled, so child
            ' windows must be closed first.
            If Me.OwnedForms.Count <> 0 Then
                e.Cancel = True
                Exit Sub
            ElseIf flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
                Exit Sub
            End If

            ' ShowDialog blocks until SplashUpdated closes, so the dialog finishes closing only
            ' after that modal form returns.
            SplashUpdated.ShowDialog(Me)

            ' The close is allowed explicitly once the splash form has returned.
            e.Cancel = False
        End If
    End Sub

End Class
