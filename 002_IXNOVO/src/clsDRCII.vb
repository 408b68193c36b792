' Computes a vessel's attained CII and its A to E rating for a calendar year from records read
' over SqlClient, together with the reference figures it is compared with. One constructor can
' instead end the period at a chosen day. Each constructor sets the ice class correction and then
' runs a fixed chain: reference data from clsDRCIIData, the date range of non-zero fuel
' operations, the distinct fuel names in that range, the distance sailed, the net consumption per
' fuel group and finally the attained value. The steps pass data only through the private backing
' fields, so each query depends on _DateInitial and _DateFinal being set first. Steps that fail on
' their checked paths clear IsValidCII and append a line to Communicate, and the last step skips
' the calculation when the result is invalid.
Imports System.Data.SqlClient

''' <summary>
''' All results are exposed as properties filled during construction, and no method recalculates
''' them, so other inputs need a new instance.
''' </summary>
Public Class clsDRCII
    Implements IDisposable
    ''' <summary>
    ''' Set by Dispose(disposing) so that its body runs only once.
    ''' </summary>
    Private disposedValue As Boolean
    Private Vessel As clsVessel
    Private Fuels As clsFuels
    Private FuelsList As ArrayList
    ''' <summary>
    ''' Simulated fuel list supplied only by the simulation constructor; it stays Nothing otherwise,
    ''' and procGetDataSimulation is called only from that constructor.
    ''' </summary>
    Private CIISimulationData As clsDRCIISimulationFuelList
    ''' <summary>
    ''' Sum of CO2Emited over the simulation items; procGetCIIAttained adds it to the real CO2, and
    ''' it stays 0 when no simulation is given.
    ''' </summary>
    Private _CO2EmitedSymulated As Double
    ''' <summary>
    ''' Starts True in every constructor and is cleared by any failing step; procGetCIIAttained
    ''' calculates only while it is still True.
    ''' </summary>
    Public Property IsValidCII As Boolean
    Public Property ExcludeOffHire As Boolean
    Public Property ApplyIceClassCFactor As Boolean
    Public Property IceClassCFactor As Double
    Public Property CapacityCorrectionIceClassCFactor As Double
    ''' <summary>
    ''' Collects one message per problem, each ended with vbLf, in the order the steps ran.
    ''' </summary>
    Public Property Communicate As String
    Public Property CIIYear As Integer
    Public Property DateInitial As Date
    Public Property DateFinal As Date
    ''' <summary>
    ''' Time of construction, except in the selected-date constructor, where it becomes the last
    ''' operation date found for the year. It is also used for both range limits when the date range
    ''' cannot be read.
    ''' </summary>
    Public Property DateCalculated As Date
    Public Property CIIRequired As Single
    Public Property CIITargeted As Single
    Public Property CIIAttained As Single
    Public Property CIID1factor As Single
    Public Property CIID2factor As Single
    Public Property CIID3factor As Single
    Public Property CIID4factor As Single
    Public Property CIID1boundary As Single
    Public Property CIID2boundary As Single
    Public Property CIID3boundary As Single
    Public Property CIID4boundary As Single
    ''' <summary>
    ''' Set in procGetCIIData to 75% of the first boundary and 115% of the fourth;
    ''' procGetCIIAttained raises the maximum to the attained value when that value is higher.
    ''' </summary>
    Public Property CIIDboundaryMin As Single
    Public Property CIIDboundaryMax As Single

    Public Property CIIRating As String
    ''' <summary>
    ''' Capacity taken from the reference data's CIICapacity and used in the divisor of the attained
    ''' calculation; it is 0 when the reference data is invalid, which blocks the calculation.
    ''' </summary>
    Public Property GTDWT As Single
    Public Property DistanceGone As Single
    Public Property HFOConsumed As Double
    Public Property LFOConsumed As Double
    Public Property MGOConsumed As Double
    ''' <summary>
    ''' Each group's CF is multiplied by its consumption to give CO2, and each group keeps the CF of
    ''' the last matching fuel name read.
    ''' </summary>
    Public Property HFOCF As Single
    Public Property LFOCF As Single
    Public Property MGOCF As Single
    Public Property HFOCO2Emited As Double
    Public Property LFOCO2Emited As Double
    Public Property MGOCO2Emited As Double
    Public Property IsSymulation As Boolean
    Public Property DateFinalSymulated As Date
    Public Property DistanceGoneSymulated As Single
    ''' <summary>
    ''' Despite its name, this property reads and writes _CO2EmitedSymulated, so setting it replaces
    ''' the simulated CO2 total that procGetCIIAttained adds to the real emissions.
    ''' </summary>
    Public Property HFOConsumedSymulated As Double
        Get
            Return _CO2EmitedSymulated
        End Get
        Set(value As Double)
            _CO2EmitedSymulated = value
        End Set
    End Property
    Public Property SymulationComments As String
    ''' <summary>
    ''' Calculates over the year's span from the first to the last day that has a non-zero fuel
    ''' operation.
    ''' </summary>
    Public Sub New(ByVal nVessel As clsVessel, ByVal nYear As Integer, ByVal nExcludeOffHire As Boolean, ByVal nApplyIceClassCFactor As Boolean)
        Vessel = nVessel
        _ExcludeOffHire = nExcludeOffHire
        _ApplyIceClassCFactor = nApplyIceClassCFactor
        ' Fixed divisor applied together with the capacity correction when ApplyIceClassCFactor is
        ' set.
        _IceClassCFactor = 1.05
        If _ApplyIceClassCFactor = True Then
            ' Comparing with Nothing treats a default value (zero for a number) as missing, so
            ' both values must be set before they are used as divisors below.
            If Vessel.MRVDWT <> Nothing And Vessel.BlockCoefficient <> Nothing Then
                _CapacityCorrectionIceClassCFactor = 1
                ' An ice class not listed here keeps the factor at 1, the same as 1D, 2 and 3.
                Select Case Vessel.IceClass
                    Case "1A Super"
                        _CapacityCorrectionIceClassCFactor = (1.0151 + 228.7 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1A"
                        ' Example: MRVDWT 50,000 and block coefficient 0.8 give (1.0099 + 95.1 /
                        ' 50,000) × (0.8 / 0.8) = 1.011802; a block coefficient below 0.8 raises
                        ' the factor further.
                        _CapacityCorrectionIceClassCFactor = (1.0099 + 95.1 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1B"
                        _CapacityCorrectionIceClassCFactor = (1.0067 + 62.7 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1C"
                        _CapacityCorrectionIceClassCFactor = (1.0041 + 58.5 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1D"
                        _CapacityCorrectionIceClassCFactor = 1
                    Case "2"
                        _CapacityCorrectionIceClassCFactor = 1.0    'It is missing
                    Case "3"
                        _CapacityCorrectionIceClassCFactor = 1.0    'It is missing
                End Select
            Else
                _CapacityCorrectionIceClassCFactor = 1
            End If
        Else
            _CapacityCorrectionIceClassCFactor = 1
        End If
        _IsValidCII = True
        _Communicate = ""
        _SymulationComments = ""
        _CIIYear = nYear
        _DateCalculated = Now
        ' A year of 0 counts as missing. The call order matters: reference data first, then the
        ' date range that every later query uses, then fuel names before their consumptions, and
        ' the attained value last.
        If _CIIYear <> Nothing Then
            Call procGetCIIData()
            Call procGetDateRange()
            Call procGetFuelsData()
            Call procGetDistanceGone()
            Call procGetFuelsConsumptions()
            Call procGetCIIAttained()
        Else
            _IsValidCII = False
            _Communicate &= "Invalid year. " & vbLf
        End If
    End Sub
    ''' <summary>
    ''' Works like the yearly constructor but ends the period at a chosen day, so the result covers
    ''' the year only up to that date.
    ''' </summary>
    Public Sub New(ByVal nVessel As clsVessel, ByVal nYear As Integer, ByVal nExcludeOffHire As Boolean, ByVal nApplyIceClassCFactor As Boolean, ByVal nSelectedDate As Date)
        Dim wDateTo As Date
        Vessel = nVessel
        _ExcludeOffHire = nExcludeOffHire
        _ApplyIceClassCFactor = nApplyIceClassCFactor
        _IceClassCFactor = 1.05
        If _ApplyIceClassCFactor = True Then
            If Vessel.MRVDWT <> Nothing And Vessel.BlockCoefficient <> Nothing Then
                _CapacityCorrectionIceClassCFactor = 1
                Select Case Vessel.IceClass
                    Case "1A Super"
                        _CapacityCorrectionIceClassCFactor = (1.0151 + 228.7 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1A"
                        _CapacityCorrectionIceClassCFactor = (1.0099 + 95.1 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1B"
                        _CapacityCorrectionIceClassCFactor = (1.0067 + 62.7 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1C"
                        _CapacityCorrectionIceClassCFactor = (1.0041 + 58.5 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1D"
                        _CapacityCorrectionIceClassCFactor = 1
                    Case "2"
                        _CapacityCorrectionIceClassCFactor = 1.0    'It is missing
                    Case "3"
                        _CapacityCorrectionIceClassCFactor = 1.0    'It is missing
                End Select
            Else
                _CapacityCorrectionIceClassCFactor = 1
            End If
        Else
            _CapacityCorrectionIceClassCFactor = 1
        End If
        _IsValidCII = True
        _Communicate = ""
        _SymulationComments = ""
        _CIIYear = nYear
        _DateCalculated = Now
        If _CIIYear <> Nothing Then
            Call procGetCIIData()
            Call procGetDateRange()
            ' Extends the chosen date to 23:59 of that day, which assumes the date carries no
            ' time; 15 June at 00:00 becomes 15 June at 23:59.
            wDateTo = nSelectedDate.AddHours(23).AddMinutes(59)
            ' Must follow procGetDateRange: the year's last operation date is kept in
            ' DateCalculated before DateFinal is replaced, while DateInitial stays the year's
            ' first operation day.
            _DateCalculated = _DateFinal
            _DateFinal = wDateTo
            Call procGetFuelsData()
            Call procGetDistanceGone()
            Call procGetFuelsConsumptions()
            Call procGetCIIAttained()
        Else
            _IsValidCII = False
            _Communicate &= "Invalid year. " & vbLf
        End If
    End Sub
    ''' <summary>
    ''' Adds simulated figures on top of the real ones read for the year.
    ''' </summary>
    Public Sub New(ByVal nVessel As clsVessel, ByVal nYear As Integer, ByVal nCIISimulationData As clsDRCIISimulationFuelList, ByVal nExcludeOffHire As Boolean, ByVal nApplyIceClassCFactor As Boolean)
        Vessel = nVessel
        _ExcludeOffHire = nExcludeOffHire
        _ApplyIceClassCFactor = nApplyIceClassCFactor
        _IceClassCFactor = 1.05
        If _ApplyIceClassCFactor = True Then
            If Vessel.MRVDWT <> Nothing And Vessel.BlockCoefficient <> Nothing Then
                _CapacityCorrectionIceClassCFactor = 1
                Select Case Vessel.IceClass
                    Case "1A Super"
                        _CapacityCorrectionIceClassCFactor = (1.0151 + 228.7 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1A"
                        _CapacityCorrectionIceClassCFactor = (1.0099 + 95.1 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1B"
                        _CapacityCorrectionIceClassCFactor = (1.0067 + 62.7 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1C"
                        _CapacityCorrectionIceClassCFactor = (1.0041 + 58.5 / Vessel.MRVDWT) * (0.8 / Vessel.BlockCoefficient)
                    Case "1D"
                        _CapacityCorrectionIceClassCFactor = 1
                    Case "2"
                        _CapacityCorrectionIceClassCFactor = 1.0    'It is missing
                    Case "3"
                        _CapacityCorrectionIceClassCFactor = 1.0    'It is missing
                End Select
            Else
                _CapacityCorrectionIceClassCFactor = 1
            End If
        Else
            _CapacityCorrectionIceClassCFactor = 1
        End If
        ' Stored before the chain runs because procGetDataSimulation reads it.
        CIISimulationData = nCIISimulationData
        _IsValidCII = True
        _Communicate = ""
        _SymulationComments = ""
        _CIIYear = nYear
        _DateCalculated = Now
        If _CIIYear <> Nothing Then
            Call procGetCIIData()
            Call procGetDateRange()
            Call procGetFuelsData()
            Call procGetDistanceGone()
            Call procGetFuelsConsumptions()
            ' Runs after the real consumption is read, so the simulated CO2 and distance add to
            ' the real values rather than replace them; it must come before procGetCIIAttained.
            Call procGetDataSimulation()
            Call procGetCIIAttained()
        Else
            _IsValidCII = False
            _Communicate &= "Invalid year. " & vbLf
        End If
    End Sub
    ''' <summary>
    ''' Copies the year's reference CII, the capacity and the four rating factors, and turns each
    ''' factor into a boundary by multiplying it by the required CII.
    ''' </summary>
    Private Sub procGetCIIData()
        Dim DRCIIDataInstance As New clsDRCIIData(_CIIYear, Vessel.DatabaseConnectionString)
        With DRCIIDataInstance
            If .IsValidCIIData = True Then
                _CIIRequired = .CIIRequired
                _CIITargeted = .CIITargeted
                _GTDWT = .CIICapacity
                _CIID1factor = .CIID1factor
                _CIID2factor = .CIID2factor
                _CIID3factor = .CIID3factor
                _CIID4factor = .CIID4factor
                ' Example: a required CII of 5.0 and a first factor of 0.86 give a boundary of
                ' 4.3. This line reads the property assigned at the start of the block, which
                ' holds the same factor.
                _CIID1boundary = Math.Round(CIID1factor * _CIIRequired, 3)
                _CIID2boundary = Math.Round(.CIID2factor * _CIIRequired, 3)
                _CIID3boundary = Math.Round(.CIID3factor * _CIIRequired, 3)
                _CIID4boundary = Math.Round(.CIID4factor * _CIIRequired, 3)
                ' With that 4.3 boundary the minimum is 3.225, and a fourth boundary of 5.8 gives
                ' a maximum of 6.67.
                _CIIDboundaryMin = Math.Round(_CIID1boundary * 0.75, 3)
                _CIIDboundaryMax = Math.Round(_CIID4boundary * 1.15, 3)
            Else
                ' The zero capacity set below also blocks procGetCIIAttained on its own, since
                ' that step requires a non-zero capacity.
                _IsValidCII = False
                _Communicate &= "There is not valid reference CII data for sellected year. " & vbLf
                _CIIRequired = 0
                _CIITargeted = 0
                _GTDWT = 0
                _CIID1factor = 0
                _CIID2factor = 0
                _CIID3factor = 0
                _CIID4factor = 0
                _CIID1boundary = 0
                _CIID2boundary = 0
                _CIID3boundary = 0
                _CIID4boundary = 0
                _CIIDboundaryMin = 0
                _CIIDboundaryMax = 0
            End If
        End With
    End Sub
    ''' <summary>
    ''' Finds the first and last dates in the year that have a non-zero fuel quantity; every later
    ''' query is limited to this range.
    ''' </summary>
    Private Sub procGetDateRange()
        If Vessel.DatabaseConnectionString <> "" Then
            Dim ConnectionString As String = Vessel.DatabaseConnectionString
            Dim Connection As New SqlConnection(ConnectionString)
            Dim SelectionSQL As String = "SELECT MIN(OperationDate) as MinDate, MAX(OperationDate) as MaxDate FROM DRFuelOperation " & _
                                        "WHERE OperationDate BETWEEN @DateFirstDayOfYear AND @DateLastDayOfYear AND Quantity<>0"
            Dim Command As New SqlCommand(SelectionSQL, Connection)
            ' The limits are passed as text and cover 1 January 00:00 to 31 December 23:59 of the
            ' year.
            Command.Parameters.AddWithValue("@DateFirstDayOfYear", _CIIYear.ToString & "-01-01 00:00")
            Command.Parameters.AddWithValue("@DateLastDayOfYear", _CIIYear.ToString & "-12-31 23:59")
            Try
                Connection.Open()
                Dim DR As SqlDataReader
                DR = Command.ExecuteReader
                While DR.Read
                    ' The aggregate always returns one row. With no matching operations both
                    ' values are NULL, and converting NULL to a Date throws, which sends control
                    ' to the failure branch below.
                    _DateInitial = DR.Item("MinDate")
                    ' The time is removed so the period starts at midnight of the first reported
                    ' day (14:35:20 becomes 00:00:00).
                    _DateInitial = _DateInitial.Date
                    ' The end keeps its time of day, unlike the start.
                    _DateFinal = DR.Item("MaxDate")
                End While
                DR.Close()
                Connection.Close()
            Catch ex As Exception
                ' Both limits fall back to the construction time, so later queries cover only that
                ' instant.
                _IsValidCII = False
                _Communicate &= "Date range database retreave failed. " & vbLf
                _DateInitial = _DateCalculated
                _DateFinal = _DateCalculated
            Finally
                Connection.Close()
            End Try
        Else
            _IsValidCII = False
            _Communicate &= "Invalid vessel data. " & vbLf
            _DateInitial = _DateCalculated
            _DateFinal = _DateCalculated
        End If
    End Sub
    ''' <summary>
    ''' Loads the fuel definitions, whose CF values procGetFuelsConsumptions looks up by name, and
    ''' lists the distinct fuel names that have C or S operations in the date range.
    ''' </summary>
    Private Sub procGetFuelsData()
        Fuels = New clsFuels(Vessel.DatabaseConnectionString)
        FuelsList = New ArrayList
        ' Comparing a count with Nothing tests for zero, so an empty collection marks the result
        ' invalid, but the method still goes on.
        If Fuels.FuelsCollection.Count = Nothing Then
            _IsValidCII = False
            _Communicate &= "Fuels collection is empty. "
        End If
        If Vessel.DatabaseConnectionString <> "" Then
            Dim ConnectionString As String = Vessel.DatabaseConnectionString
            Dim Connection As New SqlConnection(ConnectionString)
            Dim SelectionSQL As String = "SELECT DISTINCT FuelName FROM DRFuelOperation " &
                                        "WHERE OperationKind IN ('C', 'S') AND OperationDate BETWEEN @DateFrom AND @DateTo AND IsDeleted='False'"
            Dim Command As New SqlCommand(SelectionSQL, Connection)
            Command.Parameters.AddWithValue("@DateFrom", _DateInitial)
            Command.Parameters.AddWithValue("@DateTo", _DateFinal)

            Try
                Connection.Open()
                Dim DR As SqlDataReader
                DR = Command.ExecuteReader
                While DR.Read
                    ' Names are kept as text; only the names matched in procGetFuelsConsumptions
                    ' count toward emissions.
                    FuelsList.Add(DR.Item("FuelName").ToString)
                End While
                DR.Close()
                Connection.Close()
            Catch ex As Exception
                _IsValidCII = False
                _Communicate &= "Fuels collection database retreave failed. " & vbLf
            End Try
        Else
            _IsValidCII = False
            _Communicate &= "Invalid vessel data. " & vbLf
        End If
    End Sub
    ''' <summary>
    ''' Sums the distance of report items that end within the date range.
    ''' </summary>
    Private Sub procGetDistanceGone()
        If Vessel.DatabaseConnectionString <> "" Then
            Dim ConnectionString As String = Vessel.DatabaseConnectionString
            Dim Connection As New SqlConnection(ConnectionString)
            Dim SelectionSQL As String = ""
            ' When off-hire is excluded, only items whose header status is 'On hire' or 'On hire
            ' T/C out' are summed; funGetFuelConsumption uses the same status filter for fuel.
            If _ExcludeOffHire = True Then
                SelectionSQL = "SELECT SUM(DRItems.Distance) as DistanceGone FROM DRItems INNER JOIN DRHeaders ON DRItems.OwnerNumber=DRHeaders.Number " &
                    "WHERE DRItems.DateEnd BETWEEN @DateFrom AND @DateTo AND DRItems.IsDeleted='False' AND (DRHeaders.Status='On hire' OR DRHeaders.Status='On hire T/C out')"
            Else
                SelectionSQL = "SELECT SUM(Distance) as DistanceGone FROM DRItems " &
                    "WHERE DateEnd BETWEEN @DateFrom AND @DateTo AND IsDeleted='False'"
            End If

            Dim Command As New SqlCommand(SelectionSQL, Connection)
            Command.Parameters.AddWithValue("@DateFrom", _DateInitial)
            Command.Parameters.AddWithValue("@DateTo", _DateFinal)

            Try
                Connection.Open()
                Dim DR As SqlDataReader
                DR = Command.ExecuteReader
                While DR.Read
                    _DistanceGone = DR.Item("DistanceGone")
                End While
                DR.Close()
                Connection.Close()
                ' Only a sum of exactly 0 is reported here. With no matching rows the sum is NULL
                ' instead, its conversion throws, and the failure is reported as a failed
                ' retrieval.
                If _DistanceGone = Nothing Then
                    _IsValidCII = False
                    _Communicate &= "Distance gone 0. " & vbLf
                End If
            Catch ex As Exception
                _IsValidCII = False
                _Communicate &= "Distance gone database retreave failed. " & vbLf
                _DistanceGone = 0
            Finally
                Connection.Close()
            End Try
        Else
            _IsValidCII = False
            _Communicate &= "Invalid vessel data. " & vbLf
            _DistanceGone = 0
        End If
    End Sub
    ''' <summary>
    ''' Sorts the fuel names into three groups, sums each group's net consumption, takes a CF for
    ''' each group, then converts each group to CO2.
    ''' </summary>
    Private Sub procGetFuelsConsumptions()
        ' Each name appears at most once because the list comes from a DISTINCT query; names
        ' outside these cases are ignored.
        For wRow = 0 To FuelsList.Count - 1
            Select Case FuelsList.Item(wRow).ToString
                Case "HSFO 180"
                    _HFOConsumed += funGetFuelConsumption("HSFO 180")
                    ' Each matching name overwrites the group CF, so when both HSFO 380 and LSFO
                    ' 380 are present, the HFO group uses the CF of whichever was read last for
                    ' all of its fuel.
                    _HFOCF = Fuels.FuelsCollection("HSFO 180").CF
                Case "HSFO 380"
                    _HFOConsumed += funGetFuelConsumption("HSFO 380")
                    _HFOCF = Fuels.FuelsCollection("HSFO 380").CF
                Case "LSFO 180"
                    _HFOConsumed += funGetFuelConsumption("LSFO 180")
                    _HFOCF = Fuels.FuelsCollection("LSFO 180").CF
                Case "LSFO 380"
                    _HFOConsumed += funGetFuelConsumption("LSFO 380")
                    _HFOCF = Fuels.FuelsCollection("LSFO 380").CF
                Case "01LS 700"
                    _HFOConsumed += funGetFuelConsumption("01LS 700")
                    _HFOCF = Fuels.FuelsCollection("01LS 700").CF
                Case "05LS 700"
                    _HFOConsumed += funGetFuelConsumption("05LS 700")
                    _HFOCF = Fuels.FuelsCollection("05LS 700").CF
                Case "01LS 080"
                    _LFOConsumed += funGetFuelConsumption("01LS 080")
                    _LFOCF = Fuels.FuelsCollection("01LS 080").CF
                Case "05LS 080"
                    _LFOConsumed += funGetFuelConsumption("05LS 080")
                    _LFOCF = Fuels.FuelsCollection("05LS 080").CF
                Case "MGO"
                    _MGOConsumed += funGetFuelConsumption("MGO")
                    _MGOCF = Fuels.FuelsCollection("MGO").CF
                Case "MDO"
                    _MGOConsumed += funGetFuelConsumption("MDO")
                    _MGOCF = Fuels.FuelsCollection("MDO").CF
                Case "MDO c/b"
                    _MGOConsumed += funGetFuelConsumption("MDO c/b")
                    _MGOCF = Fuels.FuelsCollection("MDO c/b").CF
            End Select
        Next
        ' Example: 12.5 consumed with a CF of 3.2 gives 12.5 × 1000 × 3.2 = 40,000; the results
        ' are rounded to whole numbers.
        _HFOCO2Emited = Math.Round(_HFOConsumed * 1000 * _HFOCF, 0)
        _LFOCO2Emited = Math.Round(_LFOConsumed * 1000 * _LFOCF, 0)
        _MGOCO2Emited = Math.Round(_MGOConsumed * 1000 * _MGOCF, 0)
    End Sub
    ''' <summary>
    ''' Copies the simulated end date and distance, and adds up the CO2 of every simulated fuel
    ''' item.
    ''' </summary>
    Private Sub procGetDataSimulation()
        Dim wCIISimulation As clsDRCIISimulationFuelList = CIISimulationData
        _IsSymulation = True
        _DateFinalSymulated = wCIISimulation.SimulationFinalDate
        _DistanceGoneSymulated = wCIISimulation.SimulationDistanceGone
        For wRow = 0 To wCIISimulation.Count - 1
            ' Items are read through the field; the local variable refers to the same list.
            _CO2EmitedSymulated += CIISimulationData.Item(wRow).CO2Emited
        Next
        wCIISimulation = Nothing
    End Sub
    ''' <summary>
    ''' Returns the net quantity of one fuel in the date range: the sum of its C operations minus
    ''' the sum of its S operations, for example 120.5 − 20.5 = 100.
    ''' </summary>
    Private Function funGetFuelConsumption(ByVal FuelName As String) As Single
        Dim wFuelConsumption As Single = 0                                                  'Declarations
        If Vessel.DatabaseConnectionString <> "" Then                                       'If there is a database connection string
            If FuelName <> "" Then                                                          'If there is a valid fuel name
                Dim ConnectionString As String = Vessel.DatabaseConnectionString            'Database connection string
                Dim Connection As New SqlConnection(ConnectionString)                       'New connection definition
                Dim SelectionSqlC As String = ""
                Dim SelectionSqlS As String = ""
                ' Uses the same on-hire status filter as the distance query when off-hire is
                ' excluded.
                If _ExcludeOffHire = True Then
                    SelectionSqlC = "SELECT SUM(DRFuelOperation.Quantity) As SumQuantityC " & _
                                     "FROM DRFuelOperation INNER JOIN DRHeaders ON DRFuelOperation.DRNumber=DRHeaders.Number " &
                                     "WHERE DRFuelOperation.FuelName=@FuelName AND DRFuelOperation.OperationKind='C' AND DRFuelOperation.OperationDate BETWEEN @DateFrom AND @DateTo AND DRFuelOperation.IsDeleted='False' AND (DRHeaders.Status='On hire' OR DRHeaders.Status='On hire T/C out')"
                    SelectionSqlS = "SELECT SUM(DRFuelOperation.Quantity) As SumQuantityS " & _
                                     "FROM DRFuelOperation INNER JOIN DRHeaders ON DRFuelOperation.DRNumber=DRHeaders.Number " &
                                     "WHERE DRFuelOperation.FuelName=@FuelName AND DRFuelOperation.OperationKind='S' AND DRFuelOperation.OperationDate BETWEEN @DateFrom AND @DateTo AND DRFuelOperation.IsDeleted='False' AND (DRHeaders.Status='On hire' OR DRHeaders.Status='On hire T/C out')"
                Else
                    SelectionSqlC = "SELECT SUM(Quantity) As SumQuantityC " &
                                     "FROM DRFuelOperation " & _
                                     "WHERE FuelName=@FuelName AND OperationKind='C' AND OperationDate BETWEEN @DateFrom AND @DateTo AND IsDeleted='False'"
                    SelectionSqlS = "SELECT SUM(Quantity) As SumQuantityS " &
                                     "FROM DRFuelOperation " & _
                                     "WHERE FuelName=@FuelName AND OperationKind='S' AND OperationDate BETWEEN @DateFrom AND @DateTo AND IsDeleted='False'"
                End If
                Dim CommandC As New SqlCommand(SelectionSqlC, Connection)
                ' Both commands share one connection, so they run one after the other.
                Dim CommandS As New SqlCommand(SelectionSqlS, Connection)
                CommandC.Parameters.AddWithValue("@FuelName", FuelName)
                CommandC.Parameters.AddWithValue("@DateFrom", _DateInitial)  'From SQL parameter
                CommandC.Parameters.AddWithValue("@DateTo", _DateFinal)
                CommandS.Parameters.AddWithValue("@FuelName", FuelName)
                CommandS.Parameters.AddWithValue("@DateFrom", _DateInitial)  'From SQL parameter
                CommandS.Parameters.AddWithValue("@DateTo", _DateFinal)
                Try
                    Connection.Open()                                                       'Open SQL connection
                    Dim DR As SqlDataReader
                    ' The first reader is closed before the second command runs, since by default
                    ' a connection serves only one open reader at a time.
                    DR = CommandC.ExecuteReader
                    While DR.Read
                        If Not IsDBNull(DR.Item("SumQuantityC")) Then
                            ' A NULL sum, which occurs when the fuel has no C operations, adds
                            ' nothing.
                            wFuelConsumption += CSng(DR.Item("SumQuantityC"))
                        End If
                    End While
                    DR.Close()
                    Dim DRed As SqlDataReader
                    DRed = CommandS.ExecuteReader
                    While DRed.Read
                        If Not IsDBNull(DRed.Item("SumQuantityS")) Then
                            ' Subtracting the S sum makes the result negative when S exceeds C.
                            wFuelConsumption -= CSng(DRed.Item("SumQuantityS"))
                        End If
                    End While
                    DRed.Close()
                Catch ex As Exception
                    ' On a failure the function still returns whatever was summed before it, which
                    ' is either 0 or the C total alone.
                    _IsValidCII = False
                    _Communicate &= "Fuels collection database retreave failed. " & vbLf
                Finally
                    Connection.Close()
                End Try
            Else
                _IsValidCII = False
                _Communicate &= "Empty fuel name. " & vbLf
            End If
        Else
            _IsValidCII = False
            _Communicate &= "Invalid vessel data. " & vbLf
        End If
        Return wFuelConsumption
    End Function
    ''' <summary>
    ''' Divides the total CO2, including simulated CO2, by capacity times distance, including
    ''' simulated distance, and rates the result against the four boundaries.
    ''' </summary>
    Private Sub procGetCIIAttained()
        ' Only the real distance is checked for zero; the simulated distance just adds to it.
        If _IsValidCII = True And _GTDWT <> 0 And _DistanceGone <> 0 Then
            ' Example: 3,000,000 CO2 with a capacity of 50,000 and a distance of 12 gives
            ' 3,000,000 / 600,000 = 5.0.
            _CIIAttained = Math.Round((_HFOCO2Emited + _LFOCO2Emited + _MGOCO2Emited + _CO2EmitedSymulated) / (_GTDWT * (_DistanceGone + _DistanceGoneSymulated)), 3)
            If _ApplyIceClassCFactor = True Then
                ' The ice class division happens after rounding and is not rounded again; with the
                ' 1A factor above, 5.0 / (1.05 × 1.011802) ≈ 4.706.
                _CIIAttained /= (_IceClassCFactor * _CapacityCorrectionIceClassCFactor)
            End If
            ' Ranges: A below D1, B from D1 up to D2, C from D2 to D3 inclusive, D above D3 up to
            ' D4, and E above D4. With boundaries 4.3, 4.65, 5.25 and 5.8, a value of 4.706 rates
            ' C.
            If _CIIAttained < _CIID1boundary Then
                _CIIRating = "A"
            End If
            If _CIIAttained >= _CIID1boundary And _CIIAttained < _CIID2boundary Then
                _CIIRating = "B"
            End If
            If _CIIAttained >= _CIID2boundary And _CIIAttained <= _CIID3boundary Then
                _CIIRating = "C"
            End If
            If _CIIAttained > _CIID3boundary And _CIIAttained <= _CIID4boundary Then
                _CIIRating = "D"
            End If
            If _CIIAttained > _CIID4boundary Then
                _CIIRating = "E"
            End If
            ' Raises the maximum limit so that it is never below the attained value.
            If _CIIAttained > _CIIDboundaryMax Then
                _CIIDboundaryMax = _CIIAttained
            End If
        Else
            ' IsValidCII is not changed here; the message, the zero value and the empty rating
            ' mark the missing calculation.
            _Communicate &= "CII attained could not be callculated." & vbLf
            _CIIAttained = 0
            _CIIRating = ""
        End If
    End Sub
    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records that disposal happened; nothing else is released here.
        If Not disposedValue Then
            disposedValue = True
        End If
    End Sub


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in 'Dispose(disposing As Boolean)' method
        Dispose(disposing:=True)
        ' Tells the runtime not to finalize this instance; the class declares no finalizer.
        GC.SuppressFinalize(Me)
    End Sub
End Class
