''' <summary>
''' One chart series, built entirely in the constructor. X-axis subranges are read from the
''' database, one clsFuelGraphPoint is created per subrange, and then normalisation, comparison
''' reordering and totals are applied in that order.
''' </summary>
Public Class clsFuelGraphSerie
    Implements IDisposable

    'PROPIEDADES DE INSTANCIA (lecturas y escrituras)
    Private _FuelName As String
    Private _DateInitial As Date
    Private _DateFinal As Date

    ''' <summary>
    ''' An empty connection string skips every query.
    ''' </summary>
    Private _ConnectionString As String
    'Cadena de conexión

    Private _Grouping As String
    'Indicador de agrupamiento (Daily, Monthly, Quarterly, Yearly, By owner voyage number, By charterer voyage number, By master)

    Private _ResultsCompare As String
    'Indicador de comparación de resultados (-none, Month to Month, Quarter to Quarter, Year to Year)

    Private _IsNormalized As Boolean
    'Indicador de nomalización de los datos

    Private _StandardRoundtripsOnly As Boolean
    'Indicador de sólo los ciclos estándar (Distancia > DistanciaPSO ó Tiempo > TiempoPSO)

    Private _StandardDistance As Single
    'Distancia "Periodo Standard de Operación (PSO)" (mayor a estos valores)

    Private _StandardTime As Single
    'Tiempo "Periodo Standard de Operación (PSO)" (mayor a estos valores)

    Private _StandardDistancePercent As Integer
    'Distancia "Periodo Standard de Operación (PSO)" (mayor a estos valores)

    Private _StandardTimePercent As Integer
    'Tiempo "Periodo Standard de Operación (PSO)" (mayor a estos valores)

    Private _FOAverageConsumption As Double
    'Consumo promedio de crudo reducido de la Submuestra

    Private _RoundtripsTotal As Integer
    'Total ciclos/viajes de la Submuestra, calculada en la suma por los clsFuelGraphPoints de la propiedad FuelGraphPoints (ArrayList).

    Private _RoundtripsStandard As Integer
    'Total ciclos/viajes estándars de la Submuestra, calculada en la suma por los clsFuelGraphPoints de la propiedad FuelGraphPoints (ArrayList).

    'Auxiliares/Desarrollo
    Private datDateInitialFixed As Date
    Private datDateFinalFixed As Date
    ''' <summary>
    ''' FuelsSelected stays empty unless the multi-fuel constructor is used. Both lists hold the
    ''' caller's List object, not a copy, so later changes made by the caller are seen here.
    ''' </summary>
    Private FuelsSelected As New List(Of String)
    Private MastersSelected As New List(Of String)

    'Coordenadas
    Public FuelSubrangesGrouped As New ArrayList
    Public FuelGraphPoints As New ArrayList

    'PROPIEDADES DE INSTANCIA (lecturas y escrituras)
    Public Property FuelName() As String
        Get
            Return _FuelName
        End Get
        Set(ByVal value As String)
            _FuelName = value
        End Set
    End Property
    ''' <summary>
    ''' Setting any of these properties after construction does not rebuild FuelSubrangesGrouped,
    ''' FuelGraphPoints or the totals, which are all computed once in the constructor.
    ''' </summary>
    Public Property DateInitial() As Date
        Get
            Return _DateInitial
        End Get
        Set(ByVal value As Date)
            _DateInitial = value
        End Set
    End Property
    Public Property DateFinal() As Date
        Get
            Return _DateFinal
        End Get
        Set(ByVal value As Date)
            _DateFinal = value
        End Set
    End Property
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
    Public Property Grouping() As String
        Get
            Return _Grouping
        End Get
        Set(ByVal value As String)
            _Grouping = value
        End Set
    End Property
    Public Property ResultsCompare() As String
        Get
            Return _ResultsCompare
        End Get
        Set(ByVal value As String)
            _ResultsCompare = value
        End Set
    End Property
    Public Property IsNormalized() As Boolean
        Get
            Return _IsNormalized
        End Get
        Set(ByVal value As Boolean)
            _IsNormalized = value
        End Set
    End Property
    Public Property StandardRoundtripsOnly() As Boolean
        Get
            Return _StandardRoundtripsOnly
        End Get
        Set(ByVal value As Boolean)
            _StandardRoundtripsOnly = value
        End Set
    End Property
    Public Property StandardDistance() As Single
        Get
            Return _StandardDistance
        End Get
        Set(ByVal value As Single)
            _StandardDistance = value
        End Set
    End Property
    Public Property StandardTime() As Single
        Get
            Return _StandardTime
        End Get
        Set(ByVal value As Single)
            _StandardTime = value
        End Set
    End Property
    Public Property StandardDistancePercent() As Integer
        Get
            Return _StandardDistancePercent
        End Get
        Set(ByVal value As Integer)
            _StandardDistancePercent = value
        End Set
    End Property
    Public Property StandardTimePercent() As Integer
        Get
            Return _StandardTimePercent
        End Get
        Set(ByVal value As Integer)
            _StandardTimePercent = value
        End Set
    End Property
    Public Property FOAverageConsumption() As Double
        Get
            Return _FOAverageConsumption
        End Get
        Set(ByVal value As Double)
            _FOAverageConsumption = value
        End Set
    End Property
    Public Property RoundtripsTotal() As Integer
        Get
            Return _RoundtripsTotal
        End Get
        Set(ByVal value As Integer)
            _RoundtripsTotal = value
        End Set
    End Property

    Public Property RoundtripsStandard() As Integer
        Get
            Return _RoundtripsStandard
        End Get
        Set(ByVal value As Integer)
            _RoundtripsStandard = value
        End Set
    End Property

    'CONSTRUCTOR DE LA CLASE
    Public Sub New(ByVal FuelName As String, _
                   ByVal DateInitial As Date, _
                   ByVal DateFinal As Date, _
                   ByVal DateInitialFixed As Date, _
                   ByVal DateFinalFixed As Date, _
                   ByVal Grouping As String, _
                   ByVal MastersCollection As List(Of String), _
                   ByVal ResultsCompare As String, _
                   ByVal IsNormalized As Boolean, _
                   ByVal StandardRoundtrip As Boolean, _
                   ByVal StandardDistance As Single, _
                   ByVal StandardTime As Single, _
                   ByVal StandardDistancePercent As Integer, _
                   ByVal StandardTimePercent As Integer, _
                   ByVal ConnectionString As String)
        'Mandatorios
        _FuelName = FuelName
        ' The fixed dates are not used by this class itself. They are passed unchanged to every
        ' point.
        datDateInitialFixed = DateInitialFixed
        datDateFinalFixed = DateFinalFixed

        'Carga los Datos Maestros seleccionados en la colección de Submuestras seleccionadas (Fija)
        MastersSelected = MastersCollection

        'Inicializa las Propiedades de Instancia (Lecturas y Escrituras/Escrituras)
        _DateInitial = DateInitial
        _DateFinal = DateFinal

        'Carga el parámetro de agrupamiento de Subrango
        _Grouping = Grouping

        'Carga los parámetros de eje X y eje Y
        _ResultsCompare = ResultsCompare
        _IsNormalized = IsNormalized

        'Carga los parámetros "Periodo Standard de Operación (PSO)"
        _StandardRoundtripsOnly = StandardRoundtrip
        _StandardDistance = StandardDistance
        _StandardDistancePercent = StandardDistancePercent
        _StandardTime = StandardTime
        _StandardTimePercent = StandardTimePercent

        'Inicializa o calcula el consumo promedio de crudo reducido de la Submuestra (Se modifica en la sección de carga de valores del eje Y).
        _FOAverageConsumption = 0

        'Total ciclos/viajes de la Submuestra, calculada en la suma por los clsFuelGraphPoints de la propiedad FuelGraphPoints (ArrayList).
        _RoundtripsTotal = 0

        'Total ciclos/viajes estándars de la Submuestra, calculada en la suma por los clsFuelGraphPoints de la propiedad FuelGraphPoints (ArrayList).
        _RoundtripsStandard = 0

        'Carga la cadena de conexión de la instancia
        _ConnectionString = ConnectionString

        'Limpia la colección de Submuestras Agrupadas en el subrango
        FuelSubrangesGrouped.Clear()

        'Carga los valores del eje X (Subrango de tiempo para la Muestra y para todas las Submuestras en su colección)
        Select Case _Grouping
            ' "-none-" and any unlisted value both leave the list empty.
            Case "-none-"
                'Limpia la colección de Submuestras Agrupadas en el subrango
                FuelSubrangesGrouped.Clear()
            Case "Daily"
                procRefreshSubrangeGroupedDays()
            Case "Monthly"
                procRefreshSubrangeGroupedMonths()
            Case "Quarterly"
                procRefreshSubrangeGroupedQuarters()
            Case "Yearly"
                procRefreshSubrangeGroupedYears()
            Case "By owner voyage number"
                procRefreshSubrangeVoyages()
            Case "By charterer voyage number"
                procRefreshSubrangeVoyages()
            Case "By master"
                procRefreshSubrangeMasters()
        End Select


        Dim x As Integer = 0

        'Limpia la colección de puntos de cada submuestra
        FuelGraphPoints.Clear()

        'Carga las Submuestras correspondientes al rango:
        'Si ya hay valores del eje X en la propiedad FuelSubrangesGrouped, crea tantos puntos de submuestra como valores haya.
        'En caso contrario, sólo se crea un punto de rango (ejemplo: Rango = 01/01/2008..31/12/2008 ==> eje X = 01/01/2008 - 31/12/2008).
        Dim FuelGraphPoint As clsFuelGraphPoint
        ' The list is also empty when Grouping is "-none-" or any unlisted value, when the
        ' connection string is empty, or when the grouping query failed or returned no rows. In
        ' all these cases the series has exactly one point covering the whole range.
        If FuelSubrangesGrouped.Count = 0 Then
            FuelGraphPoint = New clsFuelGraphPoint(_FuelName, _
                                                    _DateInitial, _
                                                    _DateFinal, _
                                                    datDateInitialFixed, _
                                                    datDateFinalFixed, _
                                                    _DateInitial.ToShortDateString & " - " & _DateFinal.ToShortDateString, _
                                                    _Grouping, _
                                                    _IsNormalized, _
                                                    _StandardRoundtripsOnly, _
                                                    _StandardDistance, _
                                                    _StandardTime, _
                                                    _StandardDistancePercent, _
                                                    _StandardTimePercent, _
                                                    _ConnectionString)
            FuelGraphPoints.Add(FuelGraphPoint)
        Else
            For x = 0 To FuelSubrangesGrouped.Count - 1
                FuelGraphPoint = New clsFuelGraphPoint(_FuelName, _
                                                        _DateInitial, _
                                                        _DateFinal, _
                                                        datDateInitialFixed, _
                                                        datDateFinalFixed, _
                                                        FuelSubrangesGrouped(x).ToString, _
                                                        _Grouping, _
                                                        _IsNormalized, _
                                                        _StandardRoundtripsOnly, _
                                                        _StandardDistance, _
                                                        _StandardTime, _
                                                        _StandardDistancePercent, _
                                                        _StandardTimePercent, _
                                                        _ConnectionString)
                FuelGraphPoints.Add(FuelGraphPoint)
            Next
        End If

        'Carga los valores del eje Y
        'Si se pide normalización, determina para el eje X el promedio de distancia recorrida y asigna los valores normalizados del eje Y (conusmo reducido normalizado)
        Dim DistancePromADNORM As Double
        Dim y As Integer = 0

        If _IsNormalized = True Then

            'Halla la distancia promedio de todas las submuestras de la colección.
            DistancePromADNORM = funFixAverageDistance()

            'Asigna y calcula los valores normalizados del eje Y (consumo reducido normalizado)
            For y = 0 To FuelGraphPoints.Count - 1
                TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueDistanceGoneNormalized = DistancePromADNORM

                If TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueDistanceGone <> 0 Then
                    ' Normalised consumption scales the point's surveyed consumption to the
                    ' series' average distance and rounds it to a whole number. For example,
                    ' consumption 120 over a distance of 400, with an average of 500, gives 120 *
                    ' 500 / 400 = 150.
                    TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueConsumptionSurveyedNormalized = CDbl(FormatNumber(TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueConsumptionSurveyed * TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueDistanceGoneNormalized / TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueDistanceGone, 0))
                Else
                    ' A point with zero distance cannot be scaled, so its raw surveyed consumption
                    ' is copied as the normalised value.
                    TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueConsumptionSurveyedNormalized = TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueConsumptionSurveyed
                End If
            Next

        End If

        'Carga los valores del eje Y
        'Si se pide resultado comparado (Month to Month, Quarter to Quarter, Year to Year), se aplica a la propiedad FuelGraphPoints (ArrayList) de la Muestra
        Select Case _ResultsCompare
            Case "-none-"
            Case "Month to Month"
                ' Reordering only happens when the grouping matches the comparison. Any other
                ' pairing, or an unlisted ResultsCompare value, keeps the order of
                ' FuelSubrangesGrouped.
                If _Grouping = "Monthly" Then
                    Dim x1 As Integer = 0
                    Dim Punto As clsFuelGraphPoint
                    Dim Lista As New SortedList(Of String, clsFuelGraphPoint)
                    For x1 = 0 To FuelGraphPoints.Count - 1
                        Punto = New clsFuelGraphPoint
                        Punto = TryCast(FuelGraphPoints(x1), clsFuelGraphPoint)
                        ' The key reads the year from the first four characters of X_Value and the
                        ' period from character 5 onward, matching the "yyyy_m" labels built in
                        ' procRefreshSubrangeGroupedMonths. The month part, passed through
                        ' NumExtender, goes before the year, so the same month of different years
                        ' sorts together. SortedList.Add throws ArgumentException on a duplicate
                        ' key, and nothing here catches it.
                        Lista.Add(NumExtender(Punto.X_Value.Substring(5, Punto.X_Value.Length - 5), 2) & "-" & Punto.X_Value.Substring(0, 4), Punto)
                    Next
                    FuelGraphPoints.Clear()
                    For x1 = 0 To Lista.Count - 1
                        FuelGraphPoints.Add(Lista.ElementAt(x1).Value)
                    Next
                End If
            Case "Quarter to Quarter"
                If _Grouping = "Quarterly" Then
                    Dim x1 As Integer = 0
                    Dim Punto As clsFuelGraphPoint
                    Dim Lista As New SortedList(Of String, clsFuelGraphPoint)
                    For x1 = 0 To FuelGraphPoints.Count - 1
                        Punto = New clsFuelGraphPoint
                        Punto = TryCast(FuelGraphPoints(x1), clsFuelGraphPoint)
                        ' Quarters are ordered the same way. The Roman numeral after "yyyy_",
                        ' passed through NumCompleter, goes first and the year second, so the same
                        ' quarter of each year sits together.
                        Lista.Add(NumCompleter(Punto.X_Value.Substring(5, Punto.X_Value.Length - 5), 3) & "-" & Punto.X_Value.Substring(0, 4), Punto)
                    Next
                    FuelGraphPoints.Clear()
                    For x1 = 0 To Lista.Count - 1
                        FuelGraphPoints.Add(Lista.ElementAt(x1).Value)
                    Next
                End If
            Case "Year to Year"
                If _Grouping = "Yearly" Then
                    Dim x1 As Integer = 0
                    Dim Punto As clsFuelGraphPoint
                    Dim Lista As New SortedList(Of String, clsFuelGraphPoint)
                    For x1 = 0 To FuelGraphPoints.Count - 1
                        Punto = New clsFuelGraphPoint
                        Punto = TryCast(FuelGraphPoints(x1), clsFuelGraphPoint)
                        ' The key is the four-digit year alone, so points come out in ascending
                        ' year order. Two points with the same year would make Add throw.
                        Lista.Add(Punto.X_Value.Substring(0, 4), Punto)
                    Next
                    FuelGraphPoints.Clear()
                    For x1 = 0 To Lista.Count - 1
                        FuelGraphPoints.Add(Lista.ElementAt(x1).Value)
                    Next
                End If
        End Select

        'Carga los los Total de ciclos/viajes de la Submuestra.
        For x = 0 To FuelGraphPoints.Count - 1
            ' The totals are sums, so the reordering above does not change them. They are computed
            ' only here.
            _RoundtripsTotal += CType(FuelGraphPoints(x), clsFuelGraphPoint).RoundtripsTotal
            _RoundtripsStandard += CType(FuelGraphPoints(x), clsFuelGraphPoint).RoundtripsStandard
            ' This uses Y_ValueConsumptionSurveyed, not the normalised value, even when
            ' IsNormalized is True.
            _FOAverageConsumption += CType(FuelGraphPoints(x), clsFuelGraphPoint).Y_ValueConsumptionSurveyed
        Next

        'Calcula el Consumo promedio de crudo reducido de la Submuestra
        If _RoundtripsStandard <> 0 Then _FOAverageConsumption /= _RoundtripsStandard

    End Sub

    'NEW Multiselección
    Public Sub New(ByVal FuelsCollection As List(Of String), _
                   ByVal DateInitial As Date, _
                   ByVal DateFinal As Date, _
                   ByVal DateInitialFixed As Date, _
                   ByVal DateFinalFixed As Date, _
                   ByVal Grouping As String, _
                   ByVal MastersCollection As List(Of String), _
                   ByVal ResultsCompare As String, _
                   ByVal IsNormalized As Boolean, _
                   ByVal StandardRoundtrip As Boolean, _
                   ByVal StandardDistance As Single, _
                   ByVal StandardTime As Single, _
                   ByVal StandardDistancePercent As Integer, _
                   ByVal StandardTimePercent As Integer, _
                   ByVal ConnectionString As String)
        'Mandatorios
        _FuelName = ""
        ' Multi-fuel form. The steps are identical, except that the fuel name is empty and each
        ' point receives FuelsSelected instead of a single name.
        FuelsSelected = FuelsCollection
        datDateInitialFixed = DateInitialFixed
        datDateFinalFixed = DateFinalFixed

        'Carga los Datos Maestros seleccionados en la colección de Submuestras seleccionadas (Fija)
        MastersSelected = MastersCollection

        'Inicializa las Propiedades de Instancia (Lecturas y Escrituras/Escrituras)
        _DateInitial = DateInitial
        _DateFinal = DateFinal

        'Carga el parámetro de agrupamiento de Subrango
        _Grouping = Grouping

        'Carga los parámetros de eje X y eje Y
        _ResultsCompare = ResultsCompare
        _IsNormalized = IsNormalized

        'Carga los parámetros "Periodo Standard de Operación (PSO)"
        _StandardRoundtripsOnly = StandardRoundtrip
        _StandardDistance = StandardDistance
        _StandardDistancePercent = StandardDistancePercent
        _StandardTime = StandardTime
        _StandardTimePercent = StandardTimePercent

        'Inicializa o calcula el consumo promedio de crudo reducido de la Submuestra (Se modifica en la sección de carga de valores del eje Y).
        _FOAverageConsumption = 0

        'Total ciclos/viajes de la Submuestra, calculada en la suma por los clsFuelGraphPoints de la propiedad FuelGraphPoints (ArrayList).
        _RoundtripsTotal = 0

        'Total ciclos/viajes estándars de la Submuestra, calculada en la suma por los clsFuelGraphPoints de la propiedad FuelGraphPoints (ArrayList).
        _RoundtripsStandard = 0

        'Carga la cadena de conexión de la instancia
        _ConnectionString = ConnectionString

        'Limpia la colección de Submuestras Agrupadas en el subrango
        FuelSubrangesGrouped.Clear()

        'Carga los valores del eje X (Subrango de tiempo para la Muestra y para todas las Submuestras en su colección)
        Select Case _Grouping
            Case "-none-"
                'Limpia la colección de Submuestras Agrupadas en el subrango
                FuelSubrangesGrouped.Clear()
            Case "Daily"
                procRefreshSubrangeGroupedDays()
            Case "Monthly"
                procRefreshSubrangeGroupedMonths()
            Case "Quarterly"
                procRefreshSubrangeGroupedQuarters()
            Case "Yearly"
                procRefreshSubrangeGroupedYears()
            Case "By owner voyage number"
                procRefreshSubrangeVoyages()
            Case "By charterer voyage number"
                procRefreshSubrangeVoyages()
            Case "By master"
                procRefreshSubrangeMasters()
        End Select


        Dim x As Integer = 0

        'Limpia la colección de puntos de cada submuestra
        FuelGraphPoints.Clear()

        'Carga las Submuestras correspondientes al rango:
        'Si ya hay valores del eje X en la propiedad FuelSubrangesGrouped, crea tantos puntos de submuestra como valores haya.
        'En caso contrario, sólo se crea un punto de rango (ejemplo: Rango = 01/01/2008..31/12/2008 ==> eje X = 01/01/2008 - 31/12/2008).
        Dim FuelGraphPoint As clsFuelGraphPoint
        If FuelSubrangesGrouped.Count = 0 Then
            ' Same single-point fallback as above, built from the list of fuels.
            FuelGraphPoint = New clsFuelGraphPoint(FuelsSelected, _
                                                    _DateInitial, _
                                                    _DateFinal, _
                                                    datDateInitialFixed, _
                                                    datDateFinalFixed, _
                                                    _DateInitial.ToShortDateString & " - " & _DateFinal.ToShortDateString, _
                                                    _Grouping, _
                                                    _IsNormalized, _
                                                    _StandardRoundtripsOnly, _
                                                    _StandardDistance, _
                                                    _StandardTime, _
                                                    _StandardDistancePercent, _
                                                    _StandardTimePercent, _
                                                    _ConnectionString)
            FuelGraphPoints.Add(FuelGraphPoint)
        Else
            For x = 0 To FuelSubrangesGrouped.Count - 1
                FuelGraphPoint = New clsFuelGraphPoint(FuelsSelected, _
                                                        _DateInitial, _
                                                        _DateFinal, _
                                                        datDateInitialFixed, _
                                                        datDateFinalFixed, _
                                                        FuelSubrangesGrouped(x).ToString, _
                                                        _Grouping, _
                                                        _IsNormalized, _
                                                        _StandardRoundtripsOnly, _
                                                        _StandardDistance, _
                                                        _StandardTime, _
                                                        _StandardDistancePercent, _
                                                        _StandardTimePercent, _
                                                        _ConnectionString)
                FuelGraphPoints.Add(FuelGraphPoint)
            Next
        End If

        'Carga los valores del eje Y
        'Si se pide normalización, determina para el eje X el promedio de distancia recorrida y asigna los valores normalizados del eje Y (conusmo reducido normalizado)
        Dim DistancePromADNORM As Double
        Dim y As Integer = 0

        If _IsNormalized = True Then

            'Halla la distancia promedio de todas las submuestras de la colección.
            DistancePromADNORM = funFixAverageDistance()

            'Asigna y calcula los valores normalizados del eje Y (consumo reducido normalizado)
            For y = 0 To FuelGraphPoints.Count - 1
                TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueDistanceGoneNormalized = DistancePromADNORM

                If TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueDistanceGone <> 0 Then
                    TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueConsumptionSurveyedNormalized = CDbl(FormatNumber(TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueConsumptionSurveyed * TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueDistanceGoneNormalized / TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueDistanceGone, 0))
                Else
                    TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueConsumptionSurveyedNormalized = TryCast(FuelGraphPoints(y), clsFuelGraphPoint).Y_ValueConsumptionSurveyed
                End If
            Next

        End If

        'Carga los valores del eje Y
        'Si se pide resultado comparado (Month to Month, Quarter to Quarter, Year to Year), se aplica a la propiedad FuelGraphPoints (ArrayList) de la Muestra
        Select Case _ResultsCompare
            Case "-none-"
            Case "Month to Month"
                If _Grouping = "Monthly" Then
                    Dim x1 As Integer = 0
                    Dim Punto As clsFuelGraphPoint
                    Dim Lista As New SortedList(Of String, clsFuelGraphPoint)
                    For x1 = 0 To FuelGraphPoints.Count - 1
                        Punto = New clsFuelGraphPoint
                        Punto = TryCast(FuelGraphPoints(x1), clsFuelGraphPoint)
                        Lista.Add(NumExtender(Punto.X_Value.Substring(5, Punto.X_Value.Length - 5), 2) & "-" & Punto.X_Value.Substring(0, 4), Punto)
                    Next
                    FuelGraphPoints.Clear()
                    For x1 = 0 To Lista.Count - 1
                        FuelGraphPoints.Add(Lista.ElementAt(x1).Value)
                    Next
                End If
            Case "Quarter to Quarter"
                If _Grouping = "Quarterly" Then
                    Dim x1 As Integer = 0
                    Dim Punto As clsFuelGraphPoint
                    Dim Lista As New SortedList(Of String, clsFuelGraphPoint)
                    For x1 = 0 To FuelGraphPoints.Count - 1
                        Punto = New clsFuelGraphPoint
                        Punto = TryCast(FuelGraphPoints(x1), clsFuelGraphPoint)
                        Lista.Add(NumCompleter(Punto.X_Value.Substring(5, Punto.X_Value.Length - 5), 3) & "-" & Punto.X_Value.Substring(0, 4), Punto)
                    Next
                    FuelGraphPoints.Clear()
                    For x1 = 0 To Lista.Count - 1
                        FuelGraphPoints.Add(Lista.ElementAt(x1).Value)
                    Next
                End If
            Case "Year to Year"
                If _Grouping = "Yearly" Then
                    Dim x1 As Integer = 0
                    Dim Punto As clsFuelGraphPoint
                    Dim Lista As New SortedList(Of String, clsFuelGraphPoint)
                    For x1 = 0 To FuelGraphPoints.Count - 1
                        Punto = New clsFuelGraphPoint
                        Punto = TryCast(FuelGraphPoints(x1), clsFuelGraphPoint)
                        Lista.Add(Punto.X_Value.Substring(0, 4), Punto)
                    Next
                    FuelGraphPoints.Clear()
                    For x1 = 0 To Lista.Count - 1
                        FuelGraphPoints.Add(Lista.ElementAt(x1).Value)
                    Next
                End If
        End Select

        'Carga los los Total de ciclos/viajes de la Submuestra.
        For x = 0 To FuelGraphPoints.Count - 1
            _RoundtripsTotal += CType(FuelGraphPoints(x), clsFuelGraphPoint).RoundtripsTotal
            _RoundtripsStandard += CType(FuelGraphPoints(x), clsFuelGraphPoint).RoundtripsStandard
            _FOAverageConsumption += CType(FuelGraphPoints(x), clsFuelGraphPoint).Y_ValueConsumptionSurveyed
        Next

        'Calcula el Consumo promedio de crudo reducido de la Submuestra
        If _RoundtripsStandard <> 0 Then _FOAverageConsumption /= _RoundtripsStandard

    End Sub

    'CARGAN Y CALCULAN SUBRANGOS PARA EL EJE X (AGRUPAMIENTO)
    Private Sub procRefreshSubrangeGroupedDays()
        'Borra todos los datos del objeto en memoria 
        FuelSubrangesGrouped.Clear()

        'Lee la cadena de conexión de la instancia
        If _ConnectionString <> "" Then

            ' Nothing is queried when the connection string is empty, which leaves the list empty.
            Dim myConnection As New SqlClient.SqlConnection(_ConnectionString)
            Dim myCommand As SqlClient.SqlCommand
            Dim myReader As SqlClient.SqlDataReader

            Dim strSql As String = "SELECT DISTINCT DateDREnd FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY DateDREnd ASC"

            myCommand = New SqlClient.SqlCommand(strSql, myConnection)
            ' The start is moved back to midnight, so 14:30:20 becomes 00:00:00 of the same day.
            ' The end is used as given, and BETWEEN includes both ends.
            myCommand.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            myCommand.Parameters.AddWithValue("@EndDate", _DateFinal)

            Try
                myConnection.Open()
                myReader = myCommand.ExecuteReader
                While myReader.Read
                    If myReader("DateDREnd") IsNot DBNull.Value Then
                        ' One label per distinct DateDREnd value, written as a short date in the
                        ' current culture.
                        FuelSubrangesGrouped.Add(CDate(myReader("DateDREnd")).ToShortDateString)
                    End If
                End While
                myReader.Close()
            Catch ex As Exception
                ' A failure is shown in a message box and not rethrown. Labels added before the
                ' failure stay in FuelSubrangesGrouped, and the constructor goes on to build
                ' points from them.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' The connection is closed whether or not the query succeeded.
            myConnection.Close()
        End If
    End Sub

    Private Sub procRefreshSubrangeGroupedMonths()
        'Borra todos los datos del objeto en memoria 
        FuelSubrangesGrouped.Clear()

        'Lee la cadena de conexión de la instancia
        If _ConnectionString <> "" Then

            Dim myConnection As New SqlClient.SqlConnection(_ConnectionString)
            Dim myCommand As SqlClient.SqlCommand
            Dim myReader As SqlClient.SqlDataReader

            Dim strSql As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear, DATEPART(m, DateDREnd) as exMonth " & _
                                    " FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC, exMonth ASC"

            myCommand = New SqlClient.SqlCommand(strSql, myConnection)
            myCommand.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            myCommand.Parameters.AddWithValue("@EndDate", _DateFinal)

            Try
                myConnection.Open()
                myReader = myCommand.ExecuteReader
                While myReader.Read
                    If myReader("exYear") IsNot DBNull.Value AndAlso myReader("exMonth") IsNot DBNull.Value Then
                        ' Labels are "year_month" with the month unpadded, such as "2008_3". The
                        ' Month to Month reordering reads this layout.
                        FuelSubrangesGrouped.Add(myReader("exYear").ToString & "_" & myReader("exMonth").ToString)
                    End If
                End While
                myReader.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            myConnection.Close()
        End If
    End Sub

    Private Sub procRefreshSubrangeGroupedQuarters()
        'Borra todos los datos del objeto en memoria 
        FuelSubrangesGrouped.Clear()

        'Lee la cadena de conexión de la instancia
        If _ConnectionString <> "" Then

            Dim myConnection As New SqlClient.SqlConnection(_ConnectionString)
            Dim myCommand As SqlClient.SqlCommand
            Dim myReader As SqlClient.SqlDataReader

            Dim strSql As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear, DATEPART(q, DateDREnd) as exQuarter " & _
                                    " FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC, exQuarter ASC"

            myCommand = New SqlClient.SqlCommand(strSql, myConnection)
            myCommand.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            myCommand.Parameters.AddWithValue("@EndDate", _DateFinal)

            Try
                myConnection.Open()
                myReader = myCommand.ExecuteReader
                While myReader.Read
                    If myReader("exYear") IsNot DBNull.Value AndAlso myReader("exQuarter") IsNot DBNull.Value Then
                        ' Quarter numbers become "_I" to "_IV". Any other value adds no label.
                        Select Case CInt(myReader("exQuarter"))
                            Case 1
                                FuelSubrangesGrouped.Add(myReader("exYear").ToString & "_I")
                            Case 2
                                FuelSubrangesGrouped.Add(myReader("exYear").ToString & "_II")
                            Case 3
                                FuelSubrangesGrouped.Add(myReader("exYear").ToString & "_III")
                            Case 4
                                FuelSubrangesGrouped.Add(myReader("exYear").ToString & "_IV")
                        End Select
                    End If
                End While
                myReader.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            myConnection.Close()
        End If
    End Sub

    Private Sub procRefreshSubrangeGroupedYears()
        'Borra todos los datos del objeto en memoria 
        FuelSubrangesGrouped.Clear()

        'Lee la cadena de conexión de la instancia
        If _ConnectionString <> "" Then

            Dim myConnection As New SqlClient.SqlConnection(_ConnectionString)
            Dim myCommand As SqlClient.SqlCommand
            Dim myReader As SqlClient.SqlDataReader

            Dim strSql As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear" & _
                                    " FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC"

            myCommand = New SqlClient.SqlCommand(strSql, myConnection)
            myCommand.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            myCommand.Parameters.AddWithValue("@EndDate", _DateFinal)

            Try
                myConnection.Open()
                myReader = myCommand.ExecuteReader
                While myReader.Read
                    If myReader("exYear") IsNot DBNull.Value Then
                        ' Year labels carry the suffix "_1-12", such as "2008_1-12". The Year to
                        ' Year reordering reads only the first four characters.
                        FuelSubrangesGrouped.Add(myReader("exYear").ToString & "_1-12")
                    End If
                End While
                myReader.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            myConnection.Close()
        End If
    End Sub

    Private Sub procRefreshSubrangeVoyages()
        'Borra todos los datos del objeto en memoria 
        FuelSubrangesGrouped.Clear()

        'Lee la cadena de conexión de la instancia
        If _ConnectionString <> "" Then

            Dim myConnection As New SqlClient.SqlConnection(_ConnectionString)
            ' The voyage queries use the start with its time intact and exclude it (>), while the
            ' end is included (<=). This differs from the date groupings, which include the whole
            ' first day.
            Dim strSqlOwner As String = "SELECT DISTINCT OwnerVoyageNumber FROM DRFuelOperation WHERE (OperationDate>@BeginDate) AND (OperationDate<=@EndDate) AND IsDeleted='False'"
            Dim strSqlCharterer As String = "SELECT DISTINCT ChartererVoyageNumber FROM DRFuelOperation WHERE (OperationDate>@BeginDate) AND (OperationDate<=@EndDate) AND IsDeleted='False'"
            Dim myCommandOwner As New SqlClient.SqlCommand(strSqlOwner, myConnection)
            myCommandOwner.Parameters.AddWithValue("@BeginDate", _DateInitial)
            myCommandOwner.Parameters.AddWithValue("@EndDate", _DateFinal)
            Dim myCommandCharterer As New SqlClient.SqlCommand(strSqlCharterer, myConnection)
            myCommandCharterer.Parameters.AddWithValue("@BeginDate", _DateInitial)
            myCommandCharterer.Parameters.AddWithValue("@EndDate", _DateFinal)
            Dim myReader As SqlClient.SqlDataReader

            ' Only the command matching Grouping is executed. Any other value leaves the list
            ' empty.
            Select Case Grouping
                Case "By owner voyage number"
                    Try
                        myConnection.Open()
                        myReader = myCommandOwner.ExecuteReader
                        While myReader.Read
                            If myReader("OwnerVoyageNumber") IsNot DBNull.Value Then
                                FuelSubrangesGrouped.Add(myReader("OwnerVoyageNumber").ToString)
                            End If
                        End While
                        myReader.Close()

                        ' ArrayList.Sort compares the labels as strings, so voyage numbers order
                        ' as text: "10" sorts before "9".
                        FuelSubrangesGrouped.Sort()

                    Catch ErrExp As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ErrExp.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Case "By charterer voyage number"
                    Try
                        myConnection.Open()
                        myReader = myCommandCharterer.ExecuteReader
                        While myReader.Read
                            If myReader("ChartererVoyageNumber") IsNot DBNull.Value Then
                                FuelSubrangesGrouped.Add(myReader("ChartererVoyageNumber").ToString)
                            End If
                        End While
                        myReader.Close()

                        FuelSubrangesGrouped.Sort()

                    Catch ErrExp As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ErrExp.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select

            myConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Groups consecutive report rows, ordered by DateDREnd, into runs of one master, keeping only
    ''' masters listed in MastersSelected. Each run becomes one label: master name, start date-time
    ''' and end date-time, separated by line feeds. A row whose master is not selected closes the
    ''' open run.
    ''' </summary>
    Private Sub procRefreshSubrangeMasters()
        'Borra todos los datos del objeto en memoria 
        Dim x As String = ""
        Dim masterlast As String = ""
        Dim datbeginsub As Date
        Dim datendsub As Date
        Dim Rows As Integer = 0
        Dim IsGrouped As Boolean = False
        Dim CountGrouped As Integer = 0

        FuelSubrangesGrouped.Clear()

        'Lee la cadena de conexión de la instancia
        If _ConnectionString <> "" Then

            Dim myConnection As New SqlClient.SqlConnection(_ConnectionString)
            Dim myCommand As SqlClient.SqlCommand
            Dim myReader As SqlClient.SqlDataReader

            Dim strSql As String = "SELECT MasterName, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY DateDREnd ASC"

            myCommand = New SqlClient.SqlCommand(strSql, myConnection)
            myCommand.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            myCommand.Parameters.AddWithValue("@EndDate", _DateFinal)

            Try
                myConnection.Open()
                myReader = myCommand.ExecuteReader
                While myReader.Read
                    If myReader("MasterName") IsNot DBNull.Value Then 'If #1
                        IsGrouped = False
                        For CountGrouped = 0 To MastersSelected.Count - 1
                            ' Matching is an exact string comparison of MasterName against each
                            ' selected entry.
                            If MastersSelected.ElementAt(CountGrouped).ToString = myReader("MasterName").ToString Then
                                IsGrouped = True
                                Rows = Rows + 1
                                If masterlast <> myReader("MasterName").ToString Then
                                    If Rows = 1 Then
                                        masterlast = myReader("MasterName").ToString
                                        ' The start of a run is DateDRBegin plus HourFrom, read as
                                        ' hours from characters 0-1 and minutes from characters
                                        ' 3-4, so "08:30" adds 8 hours and 30 minutes. A shorter
                                        ' HourFrom or HourTo makes Substring throw, which stops
                                        ' the grouping.
                                        datbeginsub = CDate(myReader("DateDRBegin")).AddHours(CInt(myReader("HourFrom").ToString.Substring(0, 2))).AddMinutes(CInt(myReader("HourFrom").ToString.Substring(3, 2)))
                                        datendsub = CDate(myReader("DateDREnd")).AddHours(CInt(myReader("HourTo").ToString.Substring(0, 2))).AddMinutes(CInt(myReader("HourTo").ToString.Substring(3, 2)))
                                    Else
                                        ' When the master changes, the finished run is stored and
                                        ' the current row opens the next one.
                                        x = masterlast & vbLf & datbeginsub.ToShortDateString & " " & datbeginsub.ToShortTimeString & vbLf & datendsub.ToShortDateString & " " & datendsub.ToShortTimeString
                                        Try
                                            FuelSubrangesGrouped.Add(x)
                                        Catch ErrExp2 As Exception
                                        End Try
                                        Rows = 1
                                        masterlast = myReader("MasterName").ToString
                                        datbeginsub = CDate(myReader("DateDRBegin")).AddHours(CInt(myReader("HourFrom").ToString.Substring(0, 2))).AddMinutes(CInt(myReader("HourFrom").ToString.Substring(3, 2)))
                                        datendsub = CDate(myReader("DateDREnd")).AddHours(CInt(myReader("HourTo").ToString.Substring(0, 2))).AddMinutes(CInt(myReader("HourTo").ToString.Substring(3, 2)))
                                    End If
                                Else
                                    ' A further row of the same master only moves the end of the
                                    ' run forward. The start stays that of the run's first row.
                                    datendsub = CDate(myReader("DateDREnd")).AddHours(CInt(myReader("HourTo").ToString.Substring(0, 2))).AddMinutes(CInt(myReader("HourTo").ToString.Substring(3, 2)))
                                End If
                            End If
                        Next
                        ' No entry in MastersSelected matched, so this row's master is not
                        ' selected. Any open run is stored, and the state is reset so the next
                        ' selected row opens a fresh run.
                        If IsGrouped = False Then 'If #1 full
                            If masterlast <> "" And Rows <> 0 Then
                                x = masterlast & vbLf & datbeginsub.ToShortDateString & " " & datbeginsub.ToShortTimeString & vbLf & datendsub.ToShortDateString & " " & datendsub.ToShortTimeString
                                Try
                                    FuelSubrangesGrouped.Add(x)
                                Catch ErrExp2 As Exception
                                End Try
                                masterlast = ""
                                Rows = 0
                            Else
                                masterlast = ""
                                Rows = 0
                            End If
                        End If 'If #1 full
                    End If
                End While

                'Si queda un grupo pendiente
                If masterlast <> "" Then
                    ' The last run is still open when the reader ends, so it is stored here.
                    x = masterlast & vbLf & datbeginsub.ToShortDateString & " " & datbeginsub.ToShortTimeString & vbLf & datendsub.ToShortDateString & " " & datendsub.ToShortTimeString
                    Try
                        If x <> vbLf & CStr("0001-01-01 00:00" & vbLf & "0001-01-01 00:00") Then
                            FuelSubrangesGrouped.Add(x)
                        End If
                    Catch ErrExp2 As Exception
                    End Try
                End If

                myReader.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            myConnection.Close()
        End If
    End Sub

    'CALCULAN VALORES DE EJE Y DE PUNTOS DE LOS RANGOS EN COLECCION (FuelGraphPoints)
    Private Function funFixAverageDistance() As Double
        'Halla la distancia promedio de todas las submuestras de la colección.
        Dim x As Integer = 0
        ' Returns the mean Y_ValueDistanceGone over all points, or 0 when there are no points.
        Dim Acumulator As Double = 0
        Dim Distance As Double = 0

        'Define la Distancia promedio de todas las submuestras de la colección.
        If FuelGraphPoints.Count <> 0 Then
            For x = 0 To FuelGraphPoints.Count - 1
                Acumulator += TryCast(FuelGraphPoints(x), clsFuelGraphPoint).Y_ValueDistanceGone
            Next
            Distance = Acumulator / FuelGraphPoints.Count
        Else
            Distance = 0
        End If

        Return Distance
    End Function

    'IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' No resources are held between calls, because each refresh method opens and closes its
        ' own connection. Disposing only sets the flag.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
