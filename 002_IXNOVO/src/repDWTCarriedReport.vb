''' <summary>
''' Fills a report's labels with a vessel's departure figures, turning each constructor value into
''' text after the designer controls exist.
''' </summary>
Public Class repDWTCarriedReport

    Public Sub New(ByVal nVessel As clsVessel,
                   ByVal nPortName As String,
                   ByVal nDateDeparture As DateTime,
                   ByVal nMidDraft As Single,
                   ByVal nBuoyancy As Single,
                   ByVal nWaterDensity As Single,
                   ByVal nDisplacement As Single,
                   ByVal nFuelOnDeparture As Single,
                   ByVal nDWTCarried As Single)

        InitializeComponent()

        headlblVesselName.Text = nVessel.VesselName
        ' The footer signature comes from the user held by the frmZALVINIA form's ZALVINIA member,
        ' not from a constructor argument.
        fotlblCreatedBy.Text = My.Forms.frmZALVINIA.ZALVINIA.User.UserSignature

        detlblPortOfDeparture.Text = nPortName
        detlblDateHourOfDeparture.Text = nDateDeparture.ToString
        detlblMidDraft.Text = nMidDraft.ToString("F2")
        detlblBuoyancy.Text = nBuoyancy.ToString("F2")
        detlblWaterDensity.Text = nWaterDensity.ToString("F3")
        detlblDisplacement.Text = nDisplacement.ToString("F2")
        detlblLightweight.Text = nVessel.MRVVesselEmptyWeight.ToString("F3")
        ' Fuel is divided by 1000 before formatting, so 2500 shows as 2.500.
        detlblFuelOnDeparture.Text = (nFuelOnDeparture / 1000.0F).ToString("F3")
        detlblDWTCarried.Text = nDWTCarried.ToString("F3")

    End Sub


End Class
