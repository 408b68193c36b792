' Handles the operating-report dialog's form events. On load, it rescales the fonts when the
' screen DPI is not 96, loads the vessel for flgVesselItemStamp, titles the form and selects the
' first cargo option. It then calls procRefreshData while a WaitF splash form is shown. The reset
' button widens both date pickers to their allowed limits and rebuilds the port list from the
' form-level filter fields.
Partial Public Class dlgDROperatingReport
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Close()
    End Sub

    Private Sub dlgDROperatingReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Graphic = Me.CreateGraphics
        If Graphic.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Each size is scaled by 100 / DpiX. At 120 DPI, for example, a 9 pt font becomes 9 *
            ' 100 / 120 = 7.5 pt. The header label keeps a bold style.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / Graphic.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / Graphic.DpiX, FontStyle.Bold)
            Me.cbtResetDateTime.Font = New Font(Me.cbtResetDateTime.Font.FontFamily, Me.cbtResetDateTime.Font.Size * 100 / Graphic.DpiX)
            Me.cbtShowReport.Font = New Font(Me.cbtShowReport.Font.FontFamily, Me.cbtShowReport.Font.Size * 100 / Graphic.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / Graphic.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / Graphic.DpiX)
            Me.cmbFromOVNumber.Font = New Font(Me.cmbFromOVNumber.Font.FontFamily, Me.cmbFromOVNumber.Font.Size * 100 / Graphic.DpiX)
            Me.cmbToOVNumber.Font = New Font(Me.cmbToOVNumber.Font.FontFamily, Me.cmbToOVNumber.Font.Size * 100 / Graphic.DpiX)
            Me.cmbFromCVNumber.Font = New Font(Me.cmbFromCVNumber.Font.FontFamily, Me.cmbFromCVNumber.Font.Size * 100 / Graphic.DpiX)
            Me.cmbToCVNumber.Font = New Font(Me.cmbToCVNumber.Font.FontFamily, Me.cmbToCVNumber.Font.Size * 100 / Graphic.DpiX)
            Me.cmbFromDRNumber.Font = New Font(Me.cmbFromDRNumber.Font.FontFamily, Me.cmbFromDRNumber.Font.Size * 100 / Graphic.DpiX)
            Me.cmbToDRNumber.Font = New Font(Me.cmbToDRNumber.Font.FontFamily, Me.cmbToDRNumber.Font.Size * 100 / Graphic.DpiX)
            ' FixedDialog is set in both branches, so the border style never depends on DPI.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' Disposed only after every DpiX read, since the Graphics object comes from
        ' CreateGraphics.
        Graphic.Dispose()

        ' Must run before the title line below, which reads VesselName from the loaded vessel.
        Vessel.LoadByItemStamp(flgVesselItemStamp)
        Me.Text = "Operating Report - " + Vessel.VesselName
        Me.radgroupCargo.SelectedIndex = 0

        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        procRefreshData()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
    End Sub

    ''' <summary>
    ''' Every time this dialog loses activation, frmZALVINIA is repaired.
    ''' </summary>
    Private Sub dlgDROperatingReport_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        My.Forms.frmZALVINIA.Refresh()
    End Sub

    Private Sub cbtResetDateTime_Click(sender As Object, e As EventArgs) Handles cbtResetDateTime.Click
        ' The pickers are set to their configured minimum and maximum, so the dates span the
        ' widest range they allow.
        Me.dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue
        Me.dtpFinalDate.DateTime = dtpFinalDate.Properties.MaxValue
        ' The arguments are the stored form-level fields, not values read from the pickers.
        procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)
    End Sub

End Class
