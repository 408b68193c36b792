''' <summary>
''' Builds one ETS report row for a port stay or a sea passage. The caller sets the port, date and
''' event fields and fills EngineerinReportItemsList, then calls GetData. GetData derives the
''' description, the EU voyage relation and its inclusion share, and sums fuel use into three
''' groups. It then converts that fuel to CO2 with the vessel's fuel factors and scales the total by
''' inclusion, ice-class reduction and the phase-in scope for the year.
''' </summary>
Public Class clsETSReportItem
    Implements IDisposable

    Private disposedValue As Boolean

    Private Vessel As clsVessel

    Public Property DateInitial As DateTime
    Public Property TimeInitial As String

    Public Property DateFinal As DateTime
    Public Property TimeFinal As String

    Public Property EventCount As Integer
    Public Property EventType As String

    Public Property EventDescription As String

    Public Property PortOfDepartureName As String
    Public Property PortOfDepartureCode As String
    Public Property PortOfDepartureIsEUPort As Boolean
    Public Property DepartureDate As DateTime
    Public Property DepartureTimeUTC As String

    Public Property PortOfArrivalName As String
    Public Property PortOfArrivalCode As String
    Public Property PortOfArrivalIsEUPort As Boolean
    Public Property ArrivalDate As DateTime
    Public Property ArrivalTimeUTC As String

    Public Property VoyageRelationPortStay As String

    Public Property VoyageRelationPortStayDescription As String

    Public Property HFOConsumed As Double
    Public Property LFOConsumed As Double
    Public Property MGOConsumed As Double

    Public Property HFOEF As Single
    Public Property LFOEF As Single
    Public Property MGOEF As Single

    Public Property HFOCO2Emited As Double
    Public Property LFOCO2Emited As Double
    Public Property MGOCO2Emited As Double

    Public Property CO2Emited As Double


    Public Property CO2EmitedUnderEUA As Double

    Public Property InclusionVoyageRelation As Single

    Public Property PhaseInScope As Single

    Public Property ReductionFactor As Single

    ''' <summary>
    ''' Detail rows whose per-grade fuel amounts GetData sums, so they must be added before GetData
    ''' runs.
    ''' </summary>
    Public EngineerinReportItemsList As New cls_EngineeringReportDetailItemList

    Public Sub New(ByVal nVessel As clsVessel, ByVal nEventCount As Integer, ByVal nEventType As String)
        Vessel = nVessel
        _EventCount = nEventCount
        _EventType = nEventType
    End Sub

    Public Sub GetData()

        ' Any EventType other than "Port" or "Sea" leaves the description and relation unset and
        ' InclusionVoyageRelation at 0, which makes CO2EmitedUnderEUA 0.
        Select Case _EventType
            Case "Port"
                If _PortOfArrivalName = _PortOfDepartureName Then
                    _EventDescription = _PortOfArrivalName
                Else
                    _EventDescription = "Different ports"
                End If
            Case "Sea"
                _EventDescription = "Sea passage"
        End Select


        Select Case _EventType
            Case "Port"
                ' A port stay is classed only by the arrival port's EU flag, and the departure
                ' flag is ignored.
                _VoyageRelationPortStayDescription = _PortOfArrivalCode
                Select Case _PortOfArrivalIsEUPort
                    Case True
                        _VoyageRelationPortStay = "EU"
                        _InclusionVoyageRelation = 1.0F
                    Case False
                        _VoyageRelationPortStay = "OTHER"
                        _InclusionVoyageRelation = 0.0F
                End Select

            Case "Sea"
                _VoyageRelationPortStayDescription = _PortOfDepartureCode & " > " & _PortOfArrivalCode
                ' The departure flag is the tens digit and the arrival flag is the units digit.
                ' For example, an EU departure to a non-EU arrival gives 10, which is "EU > OTHER"
                ' with half inclusion.
                Dim PortCodeFlag As Integer = 0
                If _PortOfDepartureIsEUPort = True Then PortCodeFlag += 10
                If _PortOfArrivalIsEUPort = True Then PortCodeFlag += 1

                Select Case PortCodeFlag
                    Case 11
                        _VoyageRelationPortStay = "EU > EU" : _InclusionVoyageRelation = 1.0F
                    Case 10
                        _VoyageRelationPortStay = "EU > OTHER" : _InclusionVoyageRelation = 0.5F
                    Case 1
                        _VoyageRelationPortStay = "OTHER > EU" : _InclusionVoyageRelation = 0.5F
                    Case 0
                        _VoyageRelationPortStay = "OTHER > OTHER" : _InclusionVoyageRelation = 0.0F
                End Select

        End Select


        ' Factors are looked up by these fixed fuel keys. The CF of each key's fuel is used as CO2
        ' per unit of fuel for its whole group.
        _HFOEF = Vessel.VesselFuels.FuelsCollection("HSFO 380").CF
        _LFOEF = Vessel.VesselFuels.FuelsCollection("01LS 080").CF
        _MGOEF = Vessel.VesselFuels.FuelsCollection("MGO").CF

        ' Totals are added to, not reset, so a second call to GetData adds the same consumption
        ' again.
        For i As Integer = 0 To EngineerinReportItemsList.Count - 1
            With EngineerinReportItemsList(i)
                ' The HFO group covers the 180, 380, 700 and 05700 grades. The LFO group covers
                ' the 080 grades, and the MGO group covers the MDO, MDOCB and MGO grades, each
                ' across ME, AE and OT.
                _HFOConsumed += .HSFO180_ME + .HSFO180_AE + .HSFO180_OT + .HSFO380_ME + .HSFO380_AE + .HSFO380_OT + .LSFO180_ME + .LSFO180_AE + .LSFO180_OT + .LSFO380_ME + .LSFO380_AE + .LSFO380_OT + .LS700_ME + .LS700_AE + .LS700_OT + .LS05700_ME + .LS05700_AE + .LS05700_OT
                _LFOConsumed += .LS080_ME + .LS080_AE + .LS080_OT + .LS05080_ME + .LS05080_AE + .LS05080_OT
                _MGOConsumed += .MDO_ME + .MDO_AE + .MDO_OT + .MDOCB_ME + .MDOCB_AE + .MDOCB_OT + .MGO_ME + .MGO_AE + .MGO_OT
            End With
        Next

        _HFOCO2Emited = _HFOConsumed * _HFOEF
        _LFOCO2Emited = _LFOConsumed * _LFOEF
        _MGOCO2Emited = _MGOConsumed * _MGOEF

        ' The sum is divided by 1000 and rounded to three places. For example, 2000 consumed at a
        ' factor of 3.114 gives 6228, which becomes 6.228.
        _CO2Emited = Math.Round((_HFOCO2Emited + _LFOCO2Emited + _MGOCO2Emited) / 1000, 3)


        ' The phase-in share is read for the year of DateInitial through the vessel's database
        ' connection.
        _PhaseInScope = New clsDRETSPhaseInData(_DateInitial.Year, Vessel.DatabaseConnectionString).ETSPhaseInScope

        ' Ice classes "1A Super" and "1A" get a 0.95 factor, and every other value gets 1.0.
        Select Case Vessel.IceClass
            Case "1A Super"
                _ReductionFactor = 0.95F
            Case "1A"
                _ReductionFactor = 0.95F
            Case Else
                _ReductionFactor = 1.0F
        End Select

        ' For example, 6.228 × 0.5 inclusion × 0.95 reduction × 0.4 phase-in equals 1.18332, which
        ' rounds to 1.183.
        _CO2EmitedUnderEUA = Math.Round(_CO2Emited * _InclusionVoyageRelation * _ReductionFactor * _PhaseInScope, 3)


    End Sub

    ''' <summary>
    ''' Only sets the disposed flag and releases nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            disposedValue = True
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in 'Dispose(disposing As Boolean)' method
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
