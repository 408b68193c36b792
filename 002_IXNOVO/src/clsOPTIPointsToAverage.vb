''' <summary>
''' Averages the fuel values of a group of survey points that share one Tm range. clsOPTIPointSingle
''' carries one point: Tm values, range bounds, trim, weather factor, corrected fuel value and an
''' inclusion flag. clsOPTIPointsToAverage is created with the range and trim, and the caller fills
''' its PointsToAverage list with clsOPTIPointSingle items. AveragePoints then fits fuel against
''' weather factor by least squares, drops outliers with a widening tolerance and refits on the
''' points it kept. It returns a new point whose fuel is the fitted intercept. The call rewrites
''' IsEnclosedToCalculation on the listed points and leaves its statistics in the STAT_ properties.
''' </summary>
Public Class clsOPTIPointSingle
    Implements IDisposable

#Region " Private Members "

    Private disposedValue As Boolean = False        ' To detect redundant calls

#End Region


#Region " Constructors "

    Public Sub New()
        ' Every new point starts included; AveragePoints clears the flag for outliers.
        _IsEnclosedToCalculation = True
        _Tm = 0.0
        _Trim = 0.0
        _TmIntegrated = 0.0
        _TmRangeFrom = 0
        _TmRangeTo = 0
        ' The description is " - " with no numbers, in the same layout the other constructor fills
        ' with the range bounds.
        _TmRangeDescription = " - "
        _WeatherFactor = 0.0
        _FuelSurveyCorrectionME1NM = 0.0
    End Sub

    ''' <summary>
    ''' Tmid goes to Tm and FuelConsumed goes to FuelSurveyCorrectionME1NM; Weather stays Double
    ''' while the other numbers are Single.
    ''' </summary>
    Public Sub New(Tmid As Single, TmidIntegrated As Single, TmRangeFrom As Single, TmRangeTo As Single, Trim As Single, Weather As Double, FuelConsumed As Single)
        _IsEnclosedToCalculation = True
        _Tm = Tmid
        _Trim = Trim
        _TmIntegrated = TmidIntegrated
        _TmRangeFrom = TmRangeFrom
        _TmRangeTo = TmRangeTo
        ' FormatNumber gives two decimals, so 7.5 and 8 read as "7.50 - 8.00" under a culture that
        ' uses a point as the decimal sign.
        _TmRangeDescription = FormatNumber(TmRangeFrom, 2) & " - " & FormatNumber(TmRangeTo, 2)
        _WeatherFactor = Weather
        _FuelSurveyCorrectionME1NM = FuelConsumed
    End Sub

#End Region


#Region " Member Variables"


    ''' <summary>
    ''' Only points with this flag set enter the refit in AveragePoints.
    ''' </summary>
    Public Property IsEnclosedToCalculation As Boolean

    Public Property Tm As Single

    Public Property TmIntegrated As Single

    Public Property TmRangeFrom As Single

    Public Property TmRangeTo As Single

    Public Property TmRangeDescription As String

    Public Property Trim As Single

    Public Property WeatherFactor As Double

    Public Property FuelSurveyCorrectionME1NM As Single


#End Region


#Region " IDisposable'Support"

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released here; the flag only records the call, and the object stays usable
        ' afterwards.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region


End Class

Public Class clsOPTIPointsToAverage
    Implements IDisposable

#Region " Private Members "

    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' The range bounds are kept only in private fields and are copied into the point that
    ''' AveragePoints returns.
    ''' </summary>
    Private TRangeFrom As Single
    Private TRangeTo As Single

#End Region


#Region " Constructors "

    Public Sub New(ByVal TmidIntegrated As Single, ByVal TmRangeFrom As Single, ByVal TmRangeTo As Single, ByVal TrimIntegrated As Single)

        _TmIntegrated = TmidIntegrated
        TRangeFrom = TmRangeFrom
        TRangeTo = TmRangeTo
        _TmRangeDescription = FormatNumber(TmRangeFrom, 2) & " - " & FormatNumber(TmRangeTo, 2)
        _X_TrimIntegrated = TrimIntegrated
        _Y_FuelConsumptionAveraged = 0.0
        _STAT_WeatherFactorAverage = 0.0
        _STAT_FuelSurveyCorrectionME1NMAverage = 0.0
        _STAT_a = 0.0
        _STAT_b = 0.0


    End Sub

    ''' <summary>
    ''' Returns a point whose fuel value is the regression intercept at weather factor 0, rounded to
    ''' two decimals. Zero points give 0, one point gives its own fuel rounded, and two or more run
    ''' the fit below.
    ''' </summary>
    Public Function AveragePoints() As clsOPTIPointSingle

        Dim Ct_xy As Double = 0.0
        Dim Ct_xx As Double = 0.0
        Dim Ct_RMS_SSoR As Double = 0.0
        Dim Ct_RMS_Count As Double = 0.0
        Dim Ct_RMS As Double = 0.0

        If PointsToAverage.Count > 1 Then

            '----------------- Calculate average (arithmetic averaging) --------------------------------'

            _STAT_WeatherFactorAverage = 0.0
            _STAT_FuelSurveyCorrectionME1NMAverage = 0.0
            ' These are plain means of weather factor (x) and fuel (y) over all points, before any
            ' outliers are removed.
            For i = 0 To PointsToAverage.Count - 1
                _STAT_WeatherFactorAverage += CType(PointsToAverage.Item(i), clsOPTIPointSingle).WeatherFactor
                _STAT_FuelSurveyCorrectionME1NMAverage += CType(PointsToAverage.Item(i), clsOPTIPointSingle).FuelSurveyCorrectionME1NM
            Next
            If PointsToAverage.Count <> 0 Then
                _STAT_WeatherFactorAverage /= PointsToAverage.Count
                _STAT_FuelSurveyCorrectionME1NMAverage /= PointsToAverage.Count
            End If

            '--------- Calculate average (linear regression - atypical values off) -------------------- -'

            '(1) Calculates regression coeffs a and b  (y = a + b * X)

            Ct_xy = 0.0
            Ct_xx = 0.0
            ' Ct_xy and Ct_xx are the centred cross and square sums, and b = Ct_xy / Ct_xx. For
            ' example, the points (1,10), (2,12) and (3,14) give means 2 and 12, Ct_xy = 4, Ct_xx
            ' = 2, b = 2 and a = 12 - 2*2 = 8.
            For i = 0 To PointsToAverage.Count - 1
                Ct_xy += (CType(PointsToAverage.Item(i), clsOPTIPointSingle).WeatherFactor - _STAT_WeatherFactorAverage) * (CType(PointsToAverage.Item(i), clsOPTIPointSingle).FuelSurveyCorrectionME1NM - _STAT_FuelSurveyCorrectionME1NMAverage)
                Ct_xx += (CType(PointsToAverage.Item(i), clsOPTIPointSingle).WeatherFactor - _STAT_WeatherFactorAverage) ^ 2

            Next
            _STAT_b = 0.0 : _STAT_a = _STAT_FuelSurveyCorrectionME1NMAverage
            ' Ct_xx is zero when every point has the same weather factor. b then stays 0 and a is the mean fuel.
            If Ct_xx <> 0.0 Then
                _STAT_b = Ct_xy / Ct_xx
                _STAT_a = _STAT_FuelSurveyCorrectionME1NMAverage - _STAT_b * _STAT_WeatherFactorAverage
            End If

            '(2) Calculates root mean square of residuals

            Ct_RMS_SSoR = 0.0
            Ct_RMS_Count = 0.0
            For i = 0 To PointsToAverage.Count - 1

                ' Each residual is taken against the first fit, and the RMS divides by the full
                ' point count.
                Ct_RMS_SSoR += (CType(PointsToAverage.Item(i), clsOPTIPointSingle).FuelSurveyCorrectionME1NM - (_STAT_a + _STAT_b * CType(PointsToAverage.Item(i), clsOPTIPointSingle).WeatherFactor)) ^ 2
                Ct_RMS_Count += 1.0

            Next
            Ct_RMS = 0.0
            If Ct_RMS_Count <> 0 Then
                Ct_RMS = Math.Sqrt(Ct_RMS_SSoR / Ct_RMS_Count)
            End If

            '(3) Excludes atypical values and calculates newly the average values

            For j As Integer = 0 To 4     'MAX_ITER_REGR

                Dim Ct_TPval As Single = 0.0

                Select Case j

                    Case 0 : Ct_TPval = 1.1

                    Case 1 : Ct_TPval = 1.28155   'TPVAL_REGR_80

                    Case 2 : Ct_TPval = 1.64485   'TPVAL_REGR_90

                    Case 3 : Ct_TPval = 1.95996   'TPVAL_REGR_95

                    Case 4 : Ct_TPval = 6.0  'TPVAL_REGR_ALL

                End Select

                Dim Ct_NumberOfPoints = PointsToAverage.Count

                For i = 0 To PointsToAverage.Count - 1
                    ' A point is dropped when its residual exceeds the RMS times the current
                    ' multiple; for example, an RMS of 0.5 with multiple 1.1 drops residuals above
                    ' 0.55.
                    If Math.Abs(CType(PointsToAverage.Item(i), clsOPTIPointSingle).FuelSurveyCorrectionME1NM - (_STAT_a + _STAT_b * CType(PointsToAverage.Item(i), clsOPTIPointSingle).WeatherFactor)) > Ct_RMS * Ct_TPval Then

                        CType(PointsToAverage.Item(i), clsOPTIPointSingle).IsEnclosedToCalculation = False
                        Ct_NumberOfPoints -= 1

                    End If
                Next

                ' Leaving the loop keeps this pass's exclusions. Otherwise every flag is restored
                ' before the next, wider pass, so if even the last pass fails, all points end up
                ' included.
                If Ct_NumberOfPoints >= 2 Then Exit For

                For i = 0 To PointsToAverage.Count - 1
                    CType(PointsToAverage.Item(i), clsOPTIPointSingle).IsEnclosedToCalculation = True
                Next

            Next

            '3a) Calculates newly the average values

            _STAT_WeatherFactorAverage = 0.0
            _STAT_FuelSurveyCorrectionME1NMAverage = 0.0
            Dim Ct_PointCount As Integer = 0
            ' The loop above always ends with at least two included points, so Ct_PointCount is at
            ' least 2 here and the divisions below are defined.
            For i = 0 To PointsToAverage.Count - 1
                If CType(PointsToAverage.Item(i), clsOPTIPointSingle).IsEnclosedToCalculation Then
                    _STAT_WeatherFactorAverage += CType(PointsToAverage.Item(i), clsOPTIPointSingle).WeatherFactor
                    _STAT_FuelSurveyCorrectionME1NMAverage += CType(PointsToAverage.Item(i), clsOPTIPointSingle).FuelSurveyCorrectionME1NM
                    Ct_PointCount += 1
                End If
            Next
            If PointsToAverage.Count <> 0 Then
                _STAT_WeatherFactorAverage /= Ct_PointCount
                _STAT_FuelSurveyCorrectionME1NMAverage /= Ct_PointCount
            End If

            '3b) Calculates newly the regression coeffs a and b  (y = a + b * X)

            Ct_xy = 0.0
            Ct_xx = 0.0
            For i = 0 To PointsToAverage.Count - 1
                If CType(PointsToAverage.Item(i), clsOPTIPointSingle).IsEnclosedToCalculation Then
                    Ct_xy += (CType(PointsToAverage.Item(i), clsOPTIPointSingle).WeatherFactor - _STAT_WeatherFactorAverage) * (CType(PointsToAverage.Item(i), clsOPTIPointSingle).FuelSurveyCorrectionME1NM - _STAT_FuelSurveyCorrectionME1NMAverage)
                    Ct_xx += (CType(PointsToAverage.Item(i), clsOPTIPointSingle).WeatherFactor - _STAT_WeatherFactorAverage) ^ 2
                End If
            Next

            _STAT_b = 0.0 : _STAT_a = 0.0
            ' When all kept points share one weather factor, there is no slope. The result is then
            ' their mean fuel, and STAT_a and STAT_b stay 0.
            If Ct_xx <> 0.0 Then
                _STAT_b = Ct_xy / Ct_xx
                _STAT_a = _STAT_FuelSurveyCorrectionME1NMAverage - _STAT_b * _STAT_WeatherFactorAverage
                ' The intercept a is the fitted fuel at weather factor 0; in the example above the
                ' result is 8.00.
                _Y_FuelConsumptionAveraged = Math.Round(_STAT_a, 2)
            Else
                _Y_FuelConsumptionAveraged = Math.Round(_STAT_FuelSurveyCorrectionME1NMAverage, 2)
            End If

        Else
            If PointsToAverage.Count = 1 Then
                _Y_FuelConsumptionAveraged = Math.Round(CType(PointsToAverage.Item(0), clsOPTIPointSingle).FuelSurveyCorrectionME1NM, 2)
            Else
                _Y_FuelConsumptionAveraged = Math.Round(CDec(0), 2)
            End If
        End If

        ' The point is built through the parameterless constructor, so it is included and its Tm
        ' and WeatherFactor stay 0. Only the listed members are set, and the description is the
        ' one formatted when this object was created.
        Return New clsOPTIPointSingle With {.TmIntegrated = _TmIntegrated, .TmRangeFrom = TRangeFrom, .TmRangeTo = TRangeTo, .TmRangeDescription = _TmRangeDescription, .Trim = _X_TrimIntegrated, .FuelSurveyCorrectionME1NM = _Y_FuelConsumptionAveraged}

    End Function

#End Region


#Region " Member Variables"

    Public Property TmIntegrated As Single

    Public Property TmRangeDescription As String

    Public Property X_TrimIntegrated As Single

    Public Property Y_FuelConsumptionAveraged As Single

    ''' <summary>
    ''' The STAT_ members hold the values from the last fit of two or more points, computed over the
    ''' included points; calls with fewer points do not reset them.
    ''' </summary>
    Public Property STAT_WeatherFactorAverage As Double

    Public Property STAT_FuelSurveyCorrectionME1NMAverage As Single

    Public Property STAT_a As Single

    Public Property STAT_b As Single

    ''' <summary>
    ''' This is a public field that the caller fills before AveragePoints. Because an ArrayList
    ''' holds Object, an item of another type fails only at the CType casts inside AveragePoints.
    ''' </summary>
    Public PointsToAverage As New ArrayList

#End Region


#Region " IDisposable'Support"
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region


End Class
