' Fills one report table row from a single voyage-leg object. The constructor copies port names,
' codes, UTC dates and times, fuel consumption, conversion factors, CO2 emissions, distance, hours
' at sea, cargo and passenger figures into fixed table cells. Ports marked as EU ports get a small
' flag image inside their marker cell.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Public Class repMRVReportVoyagesSub
    Public Sub New(nMRVVoyageLeg As clsMRVVoyageLeg)
        InitializeComponent()

        Dim aMRVVoyageLeg = nMRVVoyageLeg
        tabcellDepPortNameN.Text = aMRVVoyageLeg.PortOfDepartureName
        ' The flag is added as a child control of the EU cell, not as text, so a non-EU port
        ' leaves that cell empty.
        If aMRVVoyageLeg.PortOfDepartureIsEUPort Then
            Dim aEUFlagPicture As New XRPictureBox
            aEUFlagPicture.Borders = BorderSide.None
            aEUFlagPicture.Image = My.Resources.EUFlag_16
            tabcellDepPortEU.Controls.Add(aEUFlagPicture)
        End If
        tabcellDepPortCodeN.Text = aMRVVoyageLeg.PortOfDepartureCode
        tabcellPortDepDateN.Text = aMRVVoyageLeg.DepartureDate.ToShortDateString
        tabcellPortDepTimeN.Text = aMRVVoyageLeg.DepartureTimeUTC
        tabcellArrPortNameN.Text = aMRVVoyageLeg.PortOfArrivalName
        If aMRVVoyageLeg.PortOfArrivalIsEUPort Then
            Dim aEUFlagPicture As New XRPictureBox
            aEUFlagPicture.Borders = BorderSide.None
            aEUFlagPicture.Image = My.Resources.EUFlag_16
            tabcellArrPortEU.Controls.Add(aEUFlagPicture)
        End If
        tabcellArrPortCodeN.Text = aMRVVoyageLeg.PortOfArrivalCode
        tabcellPortArrDateN.Text = aMRVVoyageLeg.ArrivalDate.ToShortDateString
        tabcellPortArrTimeN.Text = aMRVVoyageLeg.ArrivalTimeUTC
        tabcellRelationN.Text = aMRVVoyageLeg.VoyageRelation
        ' Consumption and emissions are divided by 1000 and kept to three decimals, so 12345.6
        ' becomes 12.346. The rounded Double is then turned into text in the current culture's
        ' format.
        tabcellHFOConsumptionN.Text = Math.Round(aMRVVoyageLeg.HFOConsumed / 1000, 3)
        tabcellHybridFOConsumptionN.Text = Math.Round(aMRVVoyageLeg.LFOConsumed / 1000, 3)
        tabcellMGOConsumptionN.Text = Math.Round(aMRVVoyageLeg.MGOConsumed / 1000, 3)
        tabcellHFOCFN.Text = Math.Round(aMRVVoyageLeg.HFOCF, 3)
        tabcellHybridFOCFN.Text = Math.Round(aMRVVoyageLeg.LFOCF, 3)
        tabcellMGOCFN.Text = Math.Round(aMRVVoyageLeg.MGOCF, 3)
        tabcellHFOCO2EmissionN.Text = Math.Round(aMRVVoyageLeg.HFOCO2Emited / 1000, 3)
        tabcellHybridFOCO2EmissionN.Text = Math.Round(aMRVVoyageLeg.LFOCO2Emited / 1000, 3)
        tabcellMGOCO2EmissionN.Text = Math.Round(aMRVVoyageLeg.MGOCO2Emited / 1000, 3)
        tabcellDistanceN.Text = Math.Round(aMRVVoyageLeg.DistanceGone, 1)
        tabcellTimeAtSeaN.Text = Math.Round(aMRVVoyageLeg.HoursAtSea, 2)
        ' Vessel type is matched by exact string. General cargo ships show deadweight carried and
        ' its transport work, while any unlisted type leaves both cargo cells untouched.
        Select Case aMRVVoyageLeg.VesselType
            Case Is = "Multipurpose ship"
                tabcellCargoN.Text = Math.Round(aMRVVoyageLeg.CargoCarried, 3)
                tabcellCargoWorkN.Text = Math.Round(aMRVVoyageLeg.TransportWorkCargo, 3)
            Case Is = "General cargo ship"
                tabcellCargoN.Text = Math.Round(aMRVVoyageLeg.DWTCarried, 3)
                tabcellCargoWorkN.Text = Math.Round(aMRVVoyageLeg.TransportWorkDWTCarried, 3)
            Case Is = "Ro-pax ship"
                tabcellCargoN.Text = Math.Round(aMRVVoyageLeg.CargoCarried, 3)
                tabcellCargoWorkN.Text = Math.Round(aMRVVoyageLeg.TransportWorkCargo, 3)
            Case Else
        End Select

        ' Math.Round rounds midpoints to the even neighbour, so 2.5 passengers shows as 2.
        tabcellPassengersN.Text = Math.Round(aMRVVoyageLeg.PassengersCarried, 0)
        tabcellPassengerWorkN.Text = Math.Round(aMRVVoyageLeg.TransportWorkPassengers, 3)

        ' This clears only the local reference; the passed-in leg object is unaffected.
        aMRVVoyageLeg = Nothing

    End Sub
End Class
