' Builds a summary engineering report for one vessel from the DR headers whose end date falls in a
' date range, optionally narrowed by DR number, owner voyage number and charterer voyage number
' ranges. The constructor stores the filter and calls procFilterBy, which queries DRHeaders
' through SqlClient and adds one clsEngineeringReportItem per matching row, keyed by its Number.
' The constructor then walks those items and sums hours, distances, generator output and fuel and
' oil consumption into EngineeringReportResults and EngineeringReportConsumptions. It also derives
' averages weighted by each item's CPP sea run hours. All of this runs once, inside the
' constructor.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Public Class clsEngineeringReport
    Implements IDisposable
#Region " Definitions (Structures) "
    ''' <summary>
    ''' Keyed by the DR Number text, so items sit in string key order rather than the query's
    ''' DateDREnd order. A second row with the same Number makes Add throw, which ends loading in
    ''' procFilterBy's catch.
    ''' </summary>
    Public EngineeringReportItems As New SortedList(Of String, clsEngineeringReportItem)
    Public EngineeringReportResults As structEngineeringReportResults 'AS SUMM
    Public EngineeringReportConsumptions As structEngineeringReportConsumptions 'AS SUMM
    '=========================================================================================================
    Private _DateBegin As DateTime
    Private _DateEnd As DateTime
    Private _FromDRNumber As String
    Private _ToDRNumber As String
    Private _FromOVNumber As String
    Private _ToOVNumber As String
    Private _FromCVNumber As String
    Private _ToCVNumber As String
    Private _VesselPrefix As String
    Private _IsTimetableVessel As Boolean
    Private _ConnectionString As String
#End Region
#Region " Properties "
    ''' <summary>
    ''' The setters only replace the stored values; the report is computed once in the constructor,
    ''' so changing a property afterwards does not reload or recalculate anything.
    ''' </summary>
    Property DateBegin() As DateTime
        Get
            Return _DateBegin
        End Get
        Set(value As DateTime)
            _DateBegin = value
        End Set
    End Property
    Property DateEnd() As DateTime
        Get
            Return _DateEnd
        End Get
        Set(value As DateTime)
            _DateEnd = value
        End Set
    End Property
    Property FromDRNumber() As String
        Get
            Return _FromDRNumber
        End Get
        Set(value As String)
            _FromDRNumber = value
        End Set
    End Property
    Property ToDRNumber() As String
        Get
            Return _ToDRNumber
        End Get
        Set(value As String)
            _ToDRNumber = value
        End Set
    End Property
    Property FromOVNumber() As String
        Get
            Return _FromOVNumber
        End Get
        Set(value As String)
            _FromOVNumber = value
        End Set
    End Property
    Property ToOVNumber() As String
        Get
            Return _ToOVNumber
        End Get
        Set(value As String)
            _ToOVNumber = value
        End Set
    End Property
    Property FromCVNumber() As String
        Get
            Return _FromCVNumber
        End Get
        Set(value As String)
            _FromCVNumber = value
        End Set
    End Property
    Property ToCVNumber() As String
        Get
            Return _ToCVNumber
        End Get
        Set(value As String)
            _ToCVNumber = value
        End Set
    End Property
    Property VesselPrefix() As String
        Get
            Return _VesselPrefix
        End Get
        Set(value As String)
            _VesselPrefix = value
        End Set
    End Property
    Property IsTimetableVessel() As Boolean
        Get
            Return _IsTimetableVessel
        End Get
        Set(value As Boolean)
            _IsTimetableVessel = value
        End Set
    End Property
    ''' <summary>
    ''' When this is empty, procFilterBy skips the query entirely, leaving EngineeringReportItems
    ''' empty and every total at zero.
    ''' </summary>
    Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
#End Region
#Region " Constructor "
    Public Sub New(ByVal BeginDate As DateTime,
                   ByVal EndDate As DateTime,
                   ByVal DRNumberFrom As String,
                   ByVal DRNumberTo As String,
                   ByVal OVNumberFrom As String,
                   ByVal OVNumberTo As String,
                   ByVal CVNumberFrom As String,
                   ByVal CVNumberTo As String,
                   ByVal VesselPrefix As String,
                   ByVal IsTimetableVessel As Boolean,
                   ByVal VesselConnectionString As String)

        _VesselPrefix = VesselPrefix
        _IsTimetableVessel = IsTimetableVessel

        _DateBegin = BeginDate
        _DateEnd = EndDate
        _FromDRNumber = DRNumberFrom
        _ToDRNumber = DRNumberTo
        _FromOVNumber = OVNumberFrom
        _ToOVNumber = OVNumberTo
        _FromCVNumber = CVNumberFrom
        _ToCVNumber = CVNumberTo
        _ConnectionString = VesselConnectionString

        ' Must run before the totals loop because it is what fills EngineeringReportItems. The OV
        ' and CV arguments come from the properties, which at this point return the fields
        ' assigned just above.
        Call procFilterBy(_DateBegin, _DateEnd, _FromDRNumber, _ToDRNumber, FromOVNumber, ToOVNumber, FromCVNumber, ToCVNumber)

        Dim intCounter As Integer
        Dim dblTotalFuelIndexMulthipleHoursSea As Double = 0.0R
        Dim dblTotalSlipMulthipleHoursSea As Double = 0.0R
        Dim dblTotalRevolutionrMulthipleHoursSea As Double = 0.0R
        Dim dblTotalHoursSeaME As Double = 0.0
        Dim dblTotalRevolutionHours As Double = 0.0
        Dim fltTotalWeatherFactor As Single = 0.0

        For intCounter = 0 To EngineeringReportItems.Count - 1
            With EngineeringReportResults
                .TotalHoursSea += EngineeringReportItems.ElementAt(intCounter).Value.TotalHoursSea
                .TotalHoursManouvering += EngineeringReportItems.ElementAt(intCounter).Value.TotalHoursManouvering
                .TotalHoursAnchor += EngineeringReportItems.ElementAt(intCounter).Value.TotalHoursAnchor
                .TotalHoursPort += EngineeringReportItems.ElementAt(intCounter).Value.TotalHoursPort
                ' Recomputed on every pass from the running category totals, so after the last
                ' item it equals sea plus manoeuvring plus anchor plus port hours.
                .TotalHoursInPeriod = .TotalHoursSea + .TotalHoursManouvering + .TotalHoursAnchor + .TotalHoursPort
                .DistanceNauticalSea += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.TotalDistanceSea)
                .DistanceNauticalManouvering += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.TotalDistanceManouvering)
                .MERuningSea += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.TotalHoursSeaME)
                .MERuningManouvering += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.TotalHoursManouveringME)
                .SGRuning += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.SGRunHours)
                ' Each item's fuel index is weighted by its CPP sea run hours; dividing by the
                ' summed hours later gives an hours-weighted mean. Example: index 60 over 10 h and
                ' 80 over 30 h gives (600 + 2400) / 40 = 75.
                dblTotalFuelIndexMulthipleHoursSea += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.CPPFuelIndex * EngineeringReportItems.ElementAt(intCounter).Value.CPPRunHoursSea)
                dblTotalSlipMulthipleHoursSea += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.CPPSlip * EngineeringReportItems.ElementAt(intCounter).Value.CPPRunHoursSea)
                dblTotalRevolutionrMulthipleHoursSea += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.CPPRevolutions * EngineeringReportItems.ElementAt(intCounter).Value.CPPRunHoursSea)
                dblTotalHoursSeaME += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.TotalHoursSeaME)
                dblTotalRevolutionHours += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.CPPRunHoursSea)
                ' Accumulated as a Single, unlike the Double sums beside it, and averaged later
                ' with the same CPP sea hour weighting.
                fltTotalWeatherFactor += EngineeringReportItems.ElementAt(intCounter).Value.WeatherFactor * EngineeringReportItems.ElementAt(intCounter).Value.CPPRunHoursSea
                .OutputPowerSG += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.SGPowerConsumed)
                ' AE output is the sum of the four auxiliary engine figures for the item, added to
                ' the period total.
                .OutputPowerAE += CDbl(EngineeringReportItems.ElementAt(intCounter).Value.AE1PowerConsumed + EngineeringReportItems.ElementAt(intCounter).Value.AE2PowerConsumed + EngineeringReportItems.ElementAt(intCounter).Value.AE3PowerConsumed + EngineeringReportItems.ElementAt(intCounter).Value.AE4PowerConsumed)

                Dim intFuelCounter, intOilCounter As Integer
                ' Each fuel report's survey corrections are subtracted before its consumption is
                ' added; for example, 100 consumed with a correction of 5 adds 95. ME, AE and
                ' total consumption are corrected separately by their own correction fields.
                For intFuelCounter = 0 To EngineeringReportItems.ElementAt(intCounter).Value.FuelsReports.FuelsReports.Count - 1
                    EngineeringReportConsumptions.MEFuelConsumption += (EngineeringReportItems.ElementAt(intCounter).Value.FuelsReports.FuelsReports.ElementAt(intFuelCounter).Value.QuantityConsumedMETotal - EngineeringReportItems.ElementAt(intCounter).Value.FuelsReports.FuelsReports.ElementAt(intFuelCounter).Value.QuantitySurveyCorrectionME)
                    EngineeringReportConsumptions.AEFuelConsumption += (EngineeringReportItems.ElementAt(intCounter).Value.FuelsReports.FuelsReports.ElementAt(intFuelCounter).Value.QuantityConsumedAETotal - EngineeringReportItems.ElementAt(intCounter).Value.FuelsReports.FuelsReports.ElementAt(intFuelCounter).Value.QuantitySurveyCorrectionAE)
                    EngineeringReportConsumptions.TotalFuelConsumption += (EngineeringReportItems.ElementAt(intCounter).Value.FuelsReports.FuelsReports.ElementAt(intFuelCounter).Value.QuantityConsumed - EngineeringReportItems.ElementAt(intCounter).Value.FuelsReports.FuelsReports.ElementAt(intFuelCounter).Value.QuantitySurveyCorrection)
                Next intFuelCounter
                ' Cylinder and circulating oil quantities are added as reported, with no survey
                ' correction applied.
                For intOilCounter = 0 To EngineeringReportItems.ElementAt(intCounter).Value.OilsReports.OilsReports.Count - 1
                    EngineeringReportConsumptions.MECylinderOilConsumption += EngineeringReportItems.ElementAt(intCounter).Value.OilsReports.OilsReports.ElementAt(intOilCounter).Value.QuantityConsumedCylinder
                    EngineeringReportConsumptions.MECirculatOilConsumption += EngineeringReportItems.ElementAt(intCounter).Value.OilsReports.OilsReports.ElementAt(intOilCounter).Value.QuantityConsumedCirculat
                Next intOilCounter
            End With
        Next intCounter

        ' Fuel index and slip fall back to zero when no CPP sea run hours were reported.
        If CDbl(dblTotalRevolutionHours) <> 0.0R Then
            EngineeringReportResults.FuelIndexSea = dblTotalFuelIndexMulthipleHoursSea / dblTotalRevolutionHours
            EngineeringReportResults.SlipSea = (dblTotalSlipMulthipleHoursSea / dblTotalRevolutionHours)
        Else
            EngineeringReportResults.FuelIndexSea = 0.0R
            EngineeringReportResults.SlipSea = 0.0R
        End If

        ' Speed is sea distance divided by CPP sea run hours rather than TotalHoursSea; for
        ' example, 300 nm over 25 h gives 12. The per-hour consumptions use the same divisor and
        ' are narrowed to Single.
        If CDbl(dblTotalRevolutionHours) <> 0.0 Then
            EngineeringReportResults.SpeedAvSea = EngineeringReportResults.DistanceNauticalSea / dblTotalRevolutionHours
            EngineeringReportResults.RevoulutionSea = dblTotalRevolutionrMulthipleHoursSea / dblTotalRevolutionHours
            EngineeringReportResults.WeatherFactor = CSng(fltTotalWeatherFactor / dblTotalRevolutionHours)
            EngineeringReportConsumptions.FuelConsKgPerHour = CSng(EngineeringReportConsumptions.MEFuelConsumption / dblTotalRevolutionHours)
            EngineeringReportConsumptions.OilCylConsKgPerHour = CSng(EngineeringReportConsumptions.MECylinderOilConsumption / dblTotalRevolutionHours)
            EngineeringReportConsumptions.OilCircConsKgPerHour = CSng(EngineeringReportConsumptions.MECirculatOilConsumption / dblTotalRevolutionHours)
        Else
            EngineeringReportResults.SpeedAvSea = 0.0R
            EngineeringReportResults.RevoulutionSea = 0.0R
            EngineeringReportResults.WeatherFactor = 0.0
            EngineeringReportConsumptions.FuelConsKgPerHour = 0.0
            EngineeringReportConsumptions.OilCylConsKgPerHour = 0.0
            EngineeringReportConsumptions.OilCircConsKgPerHour = 0.0
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Assembles the DRHeaders query from optional filter fragments and loads the matching rows
    ''' into EngineeringReportItems. All values travel as parameters, and only the choice of
    ''' fragments changes the SQL text.
    ''' </summary>
    Private Sub procFilterBy(ByVal BeginDate As DateTime,
                             ByVal EndDate As DateTime,
                             ByVal DRNumberFrom As String,
                             ByVal DRNumberTo As String,
                             ByVal OVNumberFrom As String,
                             ByVal OVNumberTo As String,
                             ByVal CVNumberFrom As String,
                             ByVal CVNumberTo As String)

        ' The text ends at WHERE, so the first fragment appended must be a complete condition
        ' without a leading AND.
        Dim ComToExecute As String = "SELECT ItemStamp, Number, DateDREnd, OwnerVoyageNumber, ChartererVoyageNumber, IsDeleted ,IsCompleted FROM DRHeaders WHERE"
        Dim DRNumberArg As String = ""
        Dim OVNumberArg As String = ""
        Dim CVNumberArg As String = ""
        Dim DateArg As String = ""
        Dim IsDeletedArg As String = ""

        If _ConnectionString <> "" Then
            Dim VesselDBConnectionString As String = _ConnectionString
            Dim cn As New SqlClient.SqlConnection(VesselDBConnectionString)
            Dim SelectToExecute As String = ComToExecute

            'PREGATH UPITE
            If DRNumberFrom = "" And DRNumberTo = "" Then
                DRNumberArg = " Number >= ''"
            Else
                DRNumberArg = " Number BETWEEN @DRNumberFrom AND @DRNumberTo"
            End If
            If OVNumberFrom = "" And OVNumberTo = "" Then
                OVNumberArg = ""
            Else
                OVNumberArg = " AND OwnerVoyageNumber BETWEEN @OVNumberFrom AND @OVNumberTo"
            End If
            If CVNumberFrom = "" And CVNumberTo = "" Then
                CVNumberArg = ""
            Else
                CVNumberArg = " AND ChartererVoyageNumber BETWEEN @CVNumberFrom AND @CVNumberTo"
            End If
            ' Rows flagged as deleted are always excluded; IsCompleted is selected but not
            ' filtered on.
            IsDeletedArg = " AND IsDeleted = '0'"

            ' Comparing the ToBinary values orders the two dates, and a reversed range swaps the
            ' parameters inside BETWEEN. Both ends are inclusive. The ORDER BY rides on this last
            ' fragment, which is why it is appended at the end.
            If (EndDate.ToBinary - BeginDate.ToBinary) >= 0 Then
                DateArg = " AND DateDREnd BETWEEN @BeginDate AND @EndDate ORDER BY DateDREnd ASC"
            ElseIf (EndDate.ToBinary - BeginDate.ToBinary) < 0 Then
                DateArg = " AND DateDREnd BETWEEN @EndDate AND @BeginDate ORDER BY DateDREnd ASC"
            End If

            ' The order of concatenation matters: the DR fragment without AND comes first, and the
            ' date fragment, which carries ORDER BY, comes last.
            SelectToExecute = ComToExecute & DRNumberArg & OVNumberArg & CVNumberArg & IsDeletedArg & DateArg
            Dim cmd As New SqlClient.SqlCommand(SelectToExecute, cn)
            ' All eight parameters are added every time, whichever fragments actually appear in
            ' the query text.
            cmd.Parameters.AddWithValue("@DRNumberFrom", DRNumberFrom)
            cmd.Parameters.AddWithValue("@DRNumberTo", DRNumberTo)
            cmd.Parameters.AddWithValue("@OVNumberFrom", OVNumberFrom)
            cmd.Parameters.AddWithValue("@OVNumberTo", OVNumberTo)
            cmd.Parameters.AddWithValue("@CVNumberFrom", CVNumberFrom)
            cmd.Parameters.AddWithValue("@CVNumberTo", CVNumberTo)
            cmd.Parameters.AddWithValue("@BeginDate", BeginDate)
            cmd.Parameters.AddWithValue("@EndDate", EndDate)

            Try
                cn.Open()
                Dim r As SqlClient.SqlDataReader = cmd.ExecuteReader
                Do While r.Read
                    ' Each row becomes an item built from its ItemStamp plus this report's vessel
                    ' prefix, timetable flag and connection string, keyed by the row's Number.
                    EngineeringReportItems.Add(r.Item("Number").ToString, New clsEngineeringReportItem(r.Item("ItemStamp").ToString, _VesselPrefix, _IsTimetableVessel, _ConnectionString))
                Loop

                r.Close()
                cn.Close()
            Catch ex As Exception
                ' Any failure while opening, reading or adding is shown in a message box and not
                ' rethrown. Items added before the failure stay in the list, and the constructor
                ' still totals them.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on both the success and error paths; the earlier Close on success makes
                ' this a repeat, which SqlConnection.Close allows.
                cn.Close()
            End Try
        End If

    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No resources are released here; only the flag is set. The connection used in
        ' procFilterBy is opened and closed within that method.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
