' Sets up the engine report configurator window for one vessel and engine report, and passes the
' form to GetFormSize when built and to SaveFormSize after it closes. While flagCanClose is false,
' closing first asks the user to confirm.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils

Partial Public Class frmEngineReportConfigurator
    Inherits DevExpress.XtraEditors.XtraForm

    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager


    Public Sub New(ByVal relVessel As clsVessel, relEngineReport As clsEREngineReport)

        InitializeComponent()
        GetFormSize(Me, False)
        flagCanClose = True
        flagLoadingData = False
        ' Vessel must be assigned before the next two uses read its connection string and name.
        Vessel = relVessel
        flagVesselConnectionString = Vessel.DatabaseConnectionString
        ' Shows a WaitF wait form with this form as its parent.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        EngineReport = relEngineReport
        Me.Text = Vessel.VesselName & " - Engine Report configurator"
    End Sub

    Private Sub frmEngineReportConfigurator_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
    End Sub

    Private Sub frmEngineReportConfigurator_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not Me.flagCanClose Then
            Dim retRepResult As DialogResult = XtraMessageBox.Show("Close without update ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If retRepResult = DialogResult.Yes Then
                ' Setting the flag means any later close event skips the prompt.
                Me.flagCanClose = True
                e.Cancel = False
            Else
                ' Keeps the form open, and because flagCanClose stays false, the next close asks
                ' again.
                e.Cancel = True
            End If
        End If
    End Sub


End Class
