' Loads a vessel by item stamp when built; on closing it may show a splash dialog, then reports
' the close to the frame manager, keyed by the vessel's IMO number.
Partial Public Class dlgVesselOptions
    Inherits DevExpress.XtraEditors.XtraForm

    Public flagCanClose As Boolean = False
    Private flagLoadingData As Boolean = False
    Public flagOpenFrom As String = ""
    Private Vessel As New clsVessel(New clsVesselPathCollection)

    Public Sub New(VesselItemStamp As String)

        ' This call is required by the designer.
        InitializeComponent()
        flagVesselItemStamp = VesselItemStamp
        ' Loading here matters because the close handler builds its key from the loaded IMO
        ' number.
        Vessel.LoadByItemStamp(flagVesselItemStamp)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub dlgVesselOptions_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Key example: IMO number 9876543 gives 9876543VesselOptions.
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", Vessel.VesselIMONo & "VesselOptions", 1, "View")
    End Sub

    Private Sub dlgVesselOptions_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Neither branch cancels the close; a true flag only adds the modal splash before it.
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

End Class
