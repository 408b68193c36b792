' Shrinks the dialog's fonts on displays that are not at 96 DPI, then loads and shows the report
' when the form opens, and closes it on cancel. The Load handler reads the horizontal DPI and
' rescales the form and a fixed set of controls by 100/dpi. It then hides the document map of the
' report viewer and calls procGetReportData, procSetUpView and procSetUpButtons in that order.
' After those calls return, it clears flagLoadingData.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class dlgJobReportNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sizing runs first, then the data, view and button setup calls. flagLoadingData is set to
    ''' False only after all three setup calls have returned, so its value is unchanged while they
    ''' run.
    ''' </summary>
    Private Sub dlgJobReportNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '-- Import some global parameters (check DPI)
        Dim gfx As System.Drawing.Graphics = CreateGraphics()
        ' Only the horizontal DPI is read, and the same factor is used for every control.
        Dim dpi As Single = gfx.DpiX
        ' The Graphics object is needed only to read the DPI, so it is released straight away.
        gfx.Dispose()

        ' This is an exact comparison, so any other value, higher or lower than 96, takes the
        ' rescaling branch.
        If dpi = 96 Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            '-- Controlli le dimensioni del carattere per evitare sovrapposizioni
            Font = New Drawing.Font(Font.FontFamily, (Font.Size * 100 / dpi))
            ' The font constructor with no style gives a regular font, so Bold is passed here to
            ' keep the header bold; the other controls end up regular.
            lblHeader.Font = New Drawing.Font(lblHeader.Font.FontFamily, (lblHeader.Font.Size * 100 / dpi), FontStyle.Bold)

            ' Each control is scaled from its own current size, so controls that started at
            ' different sizes keep the same ratio to each other.
            cbtEncloseAdvancedReport.Font = New Drawing.Font(cbtEncloseAdvancedReport.Font.FontFamily, (cbtEncloseAdvancedReport.Font.Size * 100 / dpi))
            cbtEncloseDocumentFile.Font = New Drawing.Font(cbtEncloseDocumentFile.Font.FontFamily, (cbtEncloseDocumentFile.Font.Size * 100 / dpi))
            cbtEditAdvancedReport.Font = New Drawing.Font(cbtEditAdvancedReport.Font.FontFamily, (cbtEditAdvancedReport.Font.Size * 100 / dpi))
            cbtViewAdvancedReport.Font = New Drawing.Font(cbtViewAdvancedReport.Font.FontFamily, (cbtViewAdvancedReport.Font.Size * 100 / dpi))
            cbtViewExternalReportFile.Font = New Drawing.Font(cbtViewExternalReportFile.Font.FontFamily, (cbtViewExternalReportFile.Font.Size * 100 / dpi))
            cbtCancelExternalFile.Font = New Drawing.Font(cbtCancelExternalFile.Font.FontFamily, (cbtCancelExternalFile.Font.Size * 100 / dpi))
            cbtReportLog.Font = New Drawing.Font(cbtReportLog.Font.FontFamily, (cbtReportLog.Font.Size * 100 / dpi))
            cbtPrintReport.Font = New Drawing.Font(cbtPrintReport.Font.FontFamily, (cbtPrintReport.Font.Size * 100 / dpi))
            cbtExportAdvancedReport.Font = New Drawing.Font(cbtExportAdvancedReport.Font.FontFamily, (cbtExportAdvancedReport.Font.Size * 100 / dpi))
            cbtZoomIn.Font = New Drawing.Font(cbtZoomIn.Font.FontFamily, (cbtZoomIn.Font.Size * 100 / dpi))
            cbtZoomOut.Font = New Drawing.Font(cbtZoomOut.Font.FontFamily, (cbtZoomOut.Font.Size * 100 / dpi))
            cbtZoomReset.Font = New Drawing.Font(cbtZoomReset.Font.FontFamily, (cbtZoomReset.Font.Size * 100 / dpi))

            cbtOK.Font = New Drawing.Font(cbtOK.Font.FontFamily, (cbtOK.Font.Size * 100 / dpi))
            cbtCancel.Font = New Drawing.Font(cbtCancel.Font.FontFamily, (cbtCancel.Font.Size * 100 / dpi))


            txtlblNumber.Font = New Drawing.Font(txtlblNumber.Font.FontFamily, (txtlblNumber.Font.Size * 100 / dpi))
            txtTitle.Font = New Drawing.Font(txtTitle.Font.FontFamily, (txtTitle.Font.Size * 100 / dpi))
            txtDescription.Font = New Drawing.Font(txtDescription.Font.FontFamily, (txtDescription.Font.Size * 100 / dpi))
            dtpDate.Font = New Drawing.Font(dtpDate.Font.FontFamily, (dtpDate.Font.Size * 100 / dpi))
            spinRunHours.Font = New Drawing.Font(spinRunHours.Font.FontFamily, (spinRunHours.Font.Size * 100 / dpi))
            spinPercentCompleted.Font = New Drawing.Font(spinPercentCompleted.Font.FontFamily, (spinPercentCompleted.Font.Size * 100 / dpi))
            txtlblAPNCode.Font = New Drawing.Font(txtlblAPNCode.Font.FontFamily, (txtlblAPNCode.Font.Size * 100 / dpi))
            spinAPNValue.Font = New Drawing.Font(spinAPNValue.Font.FontFamily, (spinAPNValue.Font.Size * 100 / dpi))
            cmbAPNResult.Font = New Drawing.Font(cmbAPNResult.Font.FontFamily, (cmbAPNResult.Font.Size * 100 / dpi))
            chkExchangeAdvancedReport.Font = New Drawing.Font(chkExchangeAdvancedReport.Font.FontFamily, (chkExchangeAdvancedReport.Font.Size * 100 / dpi))
            txtlblReportedBy.Font = New Drawing.Font(txtlblReportedBy.Font.FontFamily, (txtlblReportedBy.Font.Size * 100 / dpi))
            chkConfirmReport.Font = New Drawing.Font(chkConfirmReport.Font.FontFamily, (chkConfirmReport.Font.Size * 100 / dpi))
            txtlblConfirmedBy.Font = New Drawing.Font(txtlblConfirmedBy.Font.FontFamily, (txtlblConfirmedBy.Font.Size * 100 / dpi))

            lblAdvancedReportInfo.Font = New Drawing.Font(lblAdvancedReportInfo.Font.FontFamily, (lblAdvancedReportInfo.Font.Size * 100 / dpi))
            lblEnclosedFileInfo.Font = New Drawing.Font(lblEnclosedFileInfo.Font.FontFamily, (lblEnclosedFileInfo.Font.Size * 100 / dpi))
            ' These labels get the same scaling as the named controls; any control not listed in
            ' this branch keeps its designer size.
            LabelControl9.Font = New Drawing.Font(LabelControl9.Font.FontFamily, (LabelControl9.Font.Size * 100 / dpi))
            LabelControl10.Font = New Drawing.Font(LabelControl10.Font.FontFamily, (LabelControl10.Font.Size * 100 / dpi))

            ' Both branches end with a fixed dialog border, so the border style does not depend on
            ' DPI.
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If

        '-- Setup toolbox for document viewer
        docviewAdvancedReportEdit.SetDocumentMapVisibility(False)

        '-- Import report data and bind all the control 
        procGetReportData()

        '-- Set up view
        procSetUpView()

        '-- Set up buttons
        procSetUpButtons()

        '-- Settings for operation in progress
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Closes the form directly, without setting a DialogResult or saving anything.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
End Class
