' On load, the dialog shrinks its fonts when the screen is not at 96 dpi and fixes its border. It
' then hides the Excel-generation label and progress bar, loads the vessel by item stamp and puts
' the vessel name in the caption. While a wait form is shown, it refreshes the dates, the
' DR-number combos and the voyage combos. Whenever the dialog loses activation, frmZALVINIA is
' repainted.
Imports DevExpress.XtraSplashScreen
Partial Public Class dlgDREngineeringReport
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Repaints frmZALVINIA each time this dialog loses activation.
    ''' </summary>
    Private Sub dlgDREngineeringReport_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Refresh invalidates and repaints the other form synchronously, so it redraws at once
        ' instead of waiting for its next queued paint message.
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Vessel must be loaded before the caption is built, because the caption reads
    ''' Vessel.VesselName.
    ''' </summary>
    Private Sub dlgDREngineeringReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim graphics As Drawing.Graphics

        ' Reduce font sizes if this computer's fonts are not at 96 dpi.
        graphics = CreateGraphics()
        ' At exactly 96 dpi nothing is scaled and only the border is fixed. At any other dpi,
        ' every listed font is multiplied by 100 divided by DpiX. For example, at 120 dpi a 9 pt
        ' font becomes 9 * 100 / 120 = 7.5 pt.
        If graphics.DpiX = 96 Then
            ' The resolution is 96 dpi. Set fixed borders.
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' The form's own font is replaced first. Each child control below is then rescaled
            ' from its own current font, so its size does not depend on the form's new font.
            Font = New Drawing.Font(Font.FontFamily, Font.Size * 100 / graphics.DpiX)

            ' Only the header passes an explicit Bold style. The other controls use the
            ' family-and-size constructor, which gives a regular style.
            lblHeader.Font = New Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / graphics.DpiX, Drawing.FontStyle.Bold)
            cbtLastMonth.Font = New Drawing.Font(cbtLastMonth.Font.FontFamily, cbtLastMonth.Font.Size * 100 / graphics.DpiX)
            cbtResetDateTime.Font = New Drawing.Font(cbtResetDateTime.Font.FontFamily, cbtResetDateTime.Font.Size * 100 / graphics.DpiX)
            cbtOK.Font = New Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / graphics.DpiX)
            cbtCancel.Font = New Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / graphics.DpiX)
            cmbFromDRNumber.Font = New Drawing.Font(cmbFromDRNumber.Font.FontFamily, cmbFromDRNumber.Font.Size * 100 / graphics.DpiX)
            cmbToDRNumber.Font = New Drawing.Font(cmbToDRNumber.Font.FontFamily, cmbToDRNumber.Font.Size * 100 / graphics.DpiX)
            cmbFromOVNumber.Font = New Drawing.Font(cmbFromOVNumber.Font.FontFamily, cmbFromOVNumber.Font.Size * 100 / graphics.DpiX)
            cmbToOVNumber.Font = New Drawing.Font(cmbToOVNumber.Font.FontFamily, cmbToOVNumber.Font.Size * 100 / graphics.DpiX)
            cmbFromCVNumber.Font = New Drawing.Font(cmbFromCVNumber.Font.FontFamily, cmbFromCVNumber.Font.Size * 100 / graphics.DpiX)
            cmbToCVNumber.Font = New Drawing.Font(cmbToCVNumber.Font.FontFamily, cmbToCVNumber.Font.Size * 100 / graphics.DpiX)
            dtpInitialDate.Font = New Drawing.Font(dtpInitialDate.Font.FontFamily, dtpInitialDate.Font.Size * 100 / graphics.DpiX)
            dtpFinalDate.Font = New Drawing.Font(dtpFinalDate.Font.FontFamily, dtpFinalDate.Font.Size * 100 / graphics.DpiX)
            chkACChartererVoyageNo.Font = New Drawing.Font(chkACChartererVoyageNo.Font.FontFamily, chkACChartererVoyageNo.Font.Size * 100 / graphics.DpiX)
            chkACDRNumbers.Font = New Drawing.Font(chkACDRNumbers.Font.FontFamily, chkACDRNumbers.Font.Size * 100 / graphics.DpiX)
            chkACOwnerVoyageNo.Font = New Drawing.Font(chkACOwnerVoyageNo.Font.FontFamily, chkACOwnerVoyageNo.Font.Size * 100 / graphics.DpiX)
            LabelControl1.Font = New Drawing.Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / graphics.DpiX)
            LabelControl2.Font = New Drawing.Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / graphics.DpiX)
            LabelControl3.Font = New Drawing.Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / graphics.DpiX)
            LabelControl4.Font = New Drawing.Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / graphics.DpiX)
            LabelControl5.Font = New Drawing.Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / graphics.DpiX)
            LabelControl6.Font = New Drawing.Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / graphics.DpiX)
            LabelControl7.Font = New Drawing.Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / graphics.DpiX)
            LabelControl8.Font = New Drawing.Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100 / graphics.DpiX)
            lblGenerateExcel.Font = New Drawing.Font(lblGenerateExcel.Font.FontFamily, lblGenerateExcel.Font.Size * 100 / graphics.DpiX)

            'Set fixed borders.
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object from CreateGraphics was only needed to read DpiX, so its GDI+
        ' resources are released here.
        graphics.Dispose()

        '190926 data reporting format change
        'Hide the label
        lblGenerateExcel.Visible = False
        'Hide the progress bar
        pbarGenerateExcel.Visible = False

        'Load information about the selected vessel.
        Vessel.LoadByItemStamp(flgVesselItemStamp)

        'Set properties to be disaplyed
        Text = "Engineering Report - " & Vessel.VesselName

        'Show a splash form with animation.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' The refresh runs while the wait form is visible, so the user sees the animation during
        ' the data loads.
        procRefreshData()

        ' CloseForm is called only after procRefreshData returns, so the wait form covers the
        ' whole refresh.
        SplashScreenManager.CloseForm()
    End Sub

    ''' <summary>
    ''' Runs three refreshes in a fixed order: the dates first, then the DR-number combos, then the
    ''' voyage combos.
    ''' </summary>
    Private Sub procRefreshData()
        'Invoke corresponding future events to update data
        procRefreshDates()
        procRefreshCmbDRNumbers()
        procRefreshCmbVoyages()
    End Sub
End Class
