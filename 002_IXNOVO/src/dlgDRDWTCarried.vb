''' <summary>
''' A dialog that works out the deadweight carried by a vessel from a measured mid draft, water
''' density and cargo figure passed in by the caller, and shows and prints the steps. The
''' constructor only stores the inputs and turns the date and hour strings into a start and end
''' time. On load, the dialog rescales fonts for the screen DPI and loads the vessel by IMO number.
''' It then runs procRefreshData, which fills the shared fields and labels, and procSetUpButtons,
''' which reads the DWTCarried result. The print button passes those same fields to a report
''' preview.
''' </summary>
Public Class dlgDRDWTCarried

#Region "Declarations"
    Dim Vessel As New clsVessel(New clsVesselPathCollection)
    Dim flgVesselIMONo As String
    Dim PortName As String
    Dim DateInitial As Date
    Dim DateFinal As Date
    Dim WaterDensityTable As Single
    Dim WaterDensity As Single
    Dim DraftMiddle As Single
    Dim Buoyancy As Single
    Dim DisplacementTable As Single
    Dim Displacement As Single
    Dim FuelOnBoard As Single
    Dim CargoOnBoard As Single
    Dim DWTCarried As Single
    Dim FuelsReports As clsDRFuelsTotals
#End Region

#Region "Initialization"
    ''' <summary>
    ''' Each hour string is read as two hour digits at positions 0–1 and two minute digits at
    ''' positions 3–4, so "08:30" on a given date gives 08:30 that day; a string shorter than five
    ''' characters makes Substring throw.
    ''' </summary>
    Public Sub New(ByVal nVesselIMONo As String, ByVal nDateFrom As Date, ByVal nDateTo As Date, ByVal nHourFrom As String, ByVal nHourTo As String, ByVal nWaterDensity As Single, ByVal nDraft As Single, ByVal nCargoOnBoard As Single, ByVal nPortName As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        DateInitial = nDateFrom.AddHours(CDbl(nHourFrom.Substring(0, 2))).AddMinutes(CDbl(nHourFrom.Substring(3, 2)))
        DateFinal = nDateTo.AddHours(CDbl(nHourTo.Substring(0, 2))).AddMinutes(CDbl(nHourTo.Substring(3, 2)))
        PortName = nPortName
        WaterDensity = nWaterDensity
        DraftMiddle = nDraft
        CargoOnBoard = nCargoOnBoard
        flgVesselIMONo = nVesselIMONo
    End Sub
    Private Sub dlgDRDWTCarried_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim formGraphic = CreateGraphics()
        ' At exactly 96 DPI sizes are kept and only the two result labels are made bold; otherwise
        ' each font is multiplied by 100/DpiX, so at 120 DPI a 10 pt font becomes about 8.33 pt.
        If formGraphic.DpiX = 96 Then
            'Reseting controls font
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            lblDWTCarriedCaption.Font = New Font(lblDWTCarriedCaption.Font.FontFamily, lblDWTCarriedCaption.Font.Size, FontStyle.Bold)
            lblDWTCarried.Font = New Font(lblDWTCarried.Font.FontFamily, lblDWTCarried.Font.Size, FontStyle.Bold)
        Else
            'Reseting controls font
            Me.Font = New Font(Font.FontFamily, Font.Size * 100 / formGraphic.DpiX)
            cbtClose.Font = New Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / formGraphic.DpiX)
            cbtPrint.Font = New Font(cbtPrint.Font.FontFamily, cbtPrint.Font.Size * 100 / formGraphic.DpiX)


            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / formGraphic.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / formGraphic.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / formGraphic.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / formGraphic.DpiX)
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / formGraphic.DpiX)
            LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / formGraphic.DpiX)

            lblDraft.Font = New Font(lblDraft.Font.FontFamily, lblDraft.Font.Size * 100 / formGraphic.DpiX)
            lblBuoyancy.Font = New Font(lblBuoyancy.Font.FontFamily, lblBuoyancy.Font.Size * 100 / formGraphic.DpiX)
            lblWaterDensity.Font = New Font(lblWaterDensity.Font.FontFamily, lblWaterDensity.Font.Size * 100 / formGraphic.DpiX)
            lblDisplacement.Font = New Font(lblDisplacement.Font.FontFamily, lblDisplacement.Font.Size * 100 / formGraphic.DpiX)
            lblEmptyVessel.Font = New Font(lblEmptyVessel.Font.FontFamily, lblEmptyVessel.Font.Size * 100 / formGraphic.DpiX)
            lblFuelOnDeparture.Font = New Font(lblFuelOnDeparture.Font.FontFamily, lblFuelOnDeparture.Font.Size * 100 / formGraphic.DpiX)

            lblDWTCarriedCaption.Font = New Font(lblDWTCarriedCaption.Font.FontFamily, lblDWTCarriedCaption.Font.Size * 100 / formGraphic.DpiX, FontStyle.Bold)
            lblDWTCarried.Font = New Font(lblDWTCarried.Font.FontFamily, lblDWTCarried.Font.Size * 100 / formGraphic.DpiX, FontStyle.Bold)
            lblComments.Font = New Font(lblComments.Font.FontFamily, lblComments.Font.Size * 100 / formGraphic.DpiX)

            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        formGraphic.Dispose()

        ' The vessel must be loaded before procRefreshData runs, because that method reads the
        ' vessel's connection string and empty weight.
        Vessel.LoadByIMONumber(flgVesselIMONo)

        procRefreshData()
        procSetUpButtons()

    End Sub
    Private Sub procRefreshData()

        Dim hydrostaticList As New clsHydrostaticList(Vessel.DatabaseConnectionString)

        FuelsReports = New clsDRFuelsTotals(DateInitial, DateFinal, Vessel.DatabaseConnectionString)
        ' Adds the QuantityFinal of every fuel entry in the date range onto FuelOnBoard, which
        ' starts at zero because this runs once per load.
        For iFuel = 0 To FuelsReports.FuelsReports.Count - 1
            FuelOnBoard += FuelsReports.FuelsReports.ElementAt(iFuel).Value.QuantityFinal
        Next
        WaterDensityTable = hydrostaticList.GetDensity(DraftMiddle)
        Buoyancy = hydrostaticList.GetV(DraftMiddle)
        DisplacementTable = hydrostaticList.GetD(DraftMiddle)

        ' Rescales the tabulated displacement from the table's density to the measured one, e.g.
        ' 10000 / 1.025 × 1.000 ≈ 9756.1.
        Displacement = DisplacementTable / WaterDensityTable * WaterDensity

        ' The fuel total is divided by 1000 before subtraction, matching the fuel label, e.g.
        ' 9756.1 − 3000 − 250000/1000 = 6506.1.
        DWTCarried = Displacement - CSng(Vessel.MRVVesselEmptyWeight) - FuelOnBoard / 1000
        ' With no cargo the result is forced to zero whatever the hydrostatics say, and
        ' procSetUpButtons then shows the comment label.
        If CargoOnBoard = 0 Then DWTCarried = 0

        lblDraft.Text = DraftMiddle.ToString("F2")
        lblBuoyancy.Text = Buoyancy.ToString("F2")
        lblWaterDensity.Text = WaterDensity.ToString("F3")
        lblDisplacement.Text = Displacement.ToString("F2")
        lblEmptyVessel.Text = CSng(Vessel.MRVVesselEmptyWeight).ToString("F3")
        lblFuelOnDeparture.Text = (FuelOnBoard / 1000).ToString("F3")
        lblDWTCarried.Text = DWTCarried.ToString("F3")

    End Sub
    Private Sub procSetUpButtons()
        ' A zero result, from zero cargo or from the computation itself, shows the comment label.
        If DWTCarried = 0 Then
            lblComments.Visible = True
        Else
            lblComments.Visible = False
        End If
    End Sub
#End Region

#Region "Buttons"
    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub
    Private Sub cbtPrint_Click(sender As Object, e As EventArgs) Handles cbtPrint.Click

        ' The report receives FuelOnBoard unscaled, not the value divided by 1000 that the dialog
        ' displays.
        Dim report = New repDWTCarriedReport(Vessel, PortName, DateFinal, DraftMiddle, Buoyancy, WaterDensity, Displacement, FuelOnBoard, DWTCarried)
        Dim rpTool As DevExpress.XtraReports.UI.ReportPrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(report, False)
        ' Invoke the Preview window with the report. 
        rpTool.ShowRibbonPreview()

    End Sub
#End Region

End Class
