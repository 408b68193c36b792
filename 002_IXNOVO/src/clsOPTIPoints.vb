' Builds fuel-performance points for a list of vessels and groups them into averaged draft/trim
' cells. The constructor reads each vessel's own database: Port rows set the current drafts, and
' each Sea row that passes the hour, distance, weather, draft and date filters becomes a
' clsOPTIPoint in OPTIPoints. Per fuel, it then derives a correction factor for each survey window
' from surveyed quantity over logged consumption, and writes that factor and the per-hour and
' per-nautical-mile totals into the points. CalculateOptimizationRezult must run after the
' constructor. It reads OPTIPoints, fills AveragedPoints and sets both range labels. The weather
' fields are shared state, written for each Sea row just before funFixWeatherFactor reads them.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsOPTIPoints
    Implements IDisposable

    ''' <summary>
    ''' Vessel names to process, matched against VesselName in frmZALVINIA.ZALVINIA.Vessels.
    ''' </summary>
    Private Vessels As New ArrayList
    ''' <summary>
    ''' clsOPTIPoint objects for all vessels, filled by the constructor and read by
    ''' CalculateOptimizationRezult.
    ''' </summary>
    Public OPTIPoints As New ArrayList
    ''' <summary>
    ''' One clsOPTIPointSingle for each non-empty draft/trim cell, rebuilt on every call of
    ''' CalculateOptimizationRezult.
    ''' </summary>
    Public AveragedPoints As New ArrayList
    ''' <summary>
    ''' Both labels are written through their backing fields only by CalculateOptimizationRezult, so
    ''' they stay empty until it runs.
    ''' </summary>
    Public Property TmRangeLbl As String
    Public Property TrimRangeLbl As String
    ''' <summary>
    ''' Minimum sea-leg hours a Sea row needs in order to become a point.
    ''' </summary>
    Dim PassageHours As Single
    ''' <summary>
    ''' When True, points whose EnginesNo exceeds 3 are dropped even if they have fuel consumption.
    ''' </summary>
    Private IsTimeTableVessel As Boolean
    ''' <summary>
    ''' Lower bound for the mid draft of the latest Port row, compared with &gt;=.
    ''' </summary>
    Private MinimumDraft As Single
    ''' <summary>
    ''' Cell widths, derived from the hundredths passed to CalculateOptimizationRezult.
    ''' </summary>
    Private DraftAverageRange, TrimAverageRange As Single
    ''' <summary>
    ''' Inclusive bounds on a Sea row's DateBegin.
    ''' </summary>
    Dim MinDateFrom, MaxDateTo As Date
    'Weather
    Dim WeatherSeaState As Single = 0
    Dim WeatherWindForce As Single = 0
    Dim WeatherHullDirection As String = "-"
    'Array
    Dim arrFuelTypesME As New ArrayList
    ''' <summary>
    ''' Distinct survey dates for one fuel in ascending order. Consecutive entries bound the
    ''' consumption windows.
    ''' </summary>
    Dim arrFuelSurveyDates As New ArrayList
    ''' <summary>
    ''' Receives one factor per survey window, across every fuel and vessel.
    ''' </summary>
    Dim arrFuelSurveyFactors As New ArrayList
    Dim arrMidDraftsToAverage As New ArrayList
    Dim arrMidTrimsToAverage As New ArrayList

    ''' <summary>
    ''' A WeatherFactor of "0" means a limit of 10 on the absolute weather factor. Any other text is
    ''' converted by StrToSng, and MinimumMidDraft is converted the same way.
    ''' </summary>
    Public Sub New(ByVal Vessels As ArrayList, ByVal PassageHours As Single, ByVal WeatherFactor As String, ByVal MinimumMidDraft As String, ByVal IsTimeTable As Boolean, ByVal DateFrom As Date, ByVal DateTo As Date)
        ' Declared outside the vessel loop, so when a fuel has no consumption records it keeps the
        ' date found for an earlier fuel, or the Date default.
        Dim TmpFuelSurveyDateFrom As Date
        Me.Vessels = Vessels
        Me.PassageHours = PassageHours
        Me.MinimumDraft = StrToSng(MinimumMidDraft)
        Me.IsTimeTableVessel = IsTimeTable
        ' A DateFrom equal to today is treated as no lower bound by moving it 100 years back.
        If DateFrom = Date.Today Then
            Me.MinDateFrom = DateFrom.AddYears(-100)
        Else
            Me.MinDateFrom = DateFrom
        End If
        Me.MaxDateTo = DateTo
        Me.DraftAverageRange = 0
        Me.TrimAverageRange = 0
        Dim OPTIVesselName As String = ""
        Dim ItemStamp As String = ""

        OPTIPoints.Clear()
        For a = 0 To Vessels.Count - 1
            Dim DBCon As String = ""
            ' OPTIVesselName is declared outside the loop, so after a failed match it can still
            ' hold the previous vessel's key. DBCon stays empty in that case, which is what skips
            ' the vessel.
            Try
                ' If no name matches, DBCon stays empty and the vessel is skipped. OPTIVesselName
                ' receives the ItemStamp and is the key into frmZALVINIA.ZALVINIA.Vessels. ItemStamp
                ' receives VesselName and is later compared with each point's VesselName.
                For b As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(b).Value.VesselName = Vessels(a).ToString Then
                        DBCon = frmZALVINIA.ZALVINIA.Vessels.ElementAt(b).Value.DatabaseConnectionString
                        OPTIVesselName = frmZALVINIA.ZALVINIA.Vessels.ElementAt(b).Value.ItemStamp
                        ItemStamp = frmZALVINIA.ZALVINIA.Vessels.ElementAt(b).Value.VesselName
                    End If
                Next
                'Fuels
                arrFuelTypesME.Clear()
                ' The order of this collection fixes the fuel index positions used in every later
                ' per-fuel step.
                For f As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels(OPTIVesselName).VesselFuels.FuelsCollection.Count - 1
                    arrFuelTypesME.Add(frmZALVINIA.ZALVINIA.Vessels(OPTIVesselName).VesselFuels.FuelsCollection.ElementAt(f).Value.FuelName)
                Next
            Catch ex As Exception
                ' Any failure in the lookup or the fuel list skips the whole vessel.
                DBCon = ""
            End Try
            If DBCon <> "" Then
                Dim sqlDBConnection As New SqlConnection(DBCon)
                ' Ordering by OwnerNumber and Count places each Port row before the Sea rows that
                ' follow it, so every Sea row uses the drafts of the most recent Port row.
                Dim sqlCommand As New SqlCommand("SELECT ItemStamp, Type, DateBegin, DateEnd, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance, PortName, DraftAFT, DraftFWD FROM DRItems ORDER BY OwnerNumber, Count ASC", sqlDBConnection)
                Dim sqlReader As SqlDataReader
                Try
                    sqlDBConnection.Open()
                    sqlReader = sqlCommand.ExecuteReader()
                    ' "empty" marks that no Port row has been read yet. The filter rejects Sea
                    ' rows until a Port row sets a name.
                    Dim TmpPortName As String = "empty"
                    Dim TmpDraftMidLine, TmpDraftFWD, TmpDraftAFT, TmpHours, TmpTrimLine As Single
                    Dim TmpDateBegin, TmpDateEnd As Date
                    Dim TmpWeatherFactor As Single
                    Dim TmpWeatherFactorAllowed As Single
                    While sqlReader.Read()
                        Select Case sqlReader("Type").ToString
                            Case "Port"
                                TmpPortName = sqlReader("PortName").ToString
                                TmpDraftFWD = Math.Round(CSng(sqlReader("DraftFWD")), 2)
                                TmpDraftAFT = Math.Round(CSng(sqlReader("DraftAFT")), 2)
                                ' Example: FWD 7.40 and AFT 7.80 give a mid draft of 7.60 and a
                                ' trim of -0.40.
                                TmpDraftMidLine = Math.Round(((TmpDraftFWD + TmpDraftAFT) / 2), 2)
                                TmpTrimLine = Math.Round(TmpDraftFWD - TmpDraftAFT, 2)
                            Case "Sea"
                                TmpHours = HoursToSingle(sqlReader("HourBegin").ToString, sqlReader("HourEnd").ToString)
                                ' The shared weather fields must be set before the next call,
                                ' which reads them.
                                WeatherSeaState = sqlReader("WeatherSeaState")
                                WeatherWindForce = sqlReader("WeatherWindForce")
                                WeatherHullDirection = sqlReader("WeatherHullDirection").ToString
                                TmpWeatherFactor = Math.Round(funFixWeatherFactor(), 2)
                                If WeatherFactor = "0" Then
                                    TmpWeatherFactorAllowed = 10
                                Else
                                    TmpWeatherFactorAllowed = StrToSng(WeatherFactor)
                                End If
                                ' Every condition is joined with And, so all the conversions run
                                ' for every Sea row. A failed conversion jumps to the Catch, which
                                ' ends reading for this vessel but keeps the points already added.
                                If TmpHours >= PassageHours And TmpPortName <> "empty" And CSng(sqlReader("Distance")) <> 0 And Math.Abs(TmpWeatherFactor) <= TmpWeatherFactorAllowed And TmpDraftMidLine >= MinimumDraft And CDate(sqlReader("DateBegin")) >= MinDateFrom And (CDate(sqlReader("DateBegin")) <= MaxDateTo) Then
                                    Dim tmpTime As Date
                                    ' A five-character HourBegin such as "14:30" adds 14 hours and
                                    ' 30 minutes to DateBegin. Any other length leaves the date's
                                    ' own time.
                                    If sqlReader("HourBegin").ToString.Length = 5 Then
                                        tmpTime = sqlReader("DateBegin")
                                        tmpTime = tmpTime.AddHours(CInt(sqlReader("HourBegin").ToString.Substring(0, 2)))
                                        TmpDateBegin = tmpTime.AddMinutes(CInt(sqlReader("HourBegin").ToString.Substring(3, 2)))
                                    Else : TmpDateBegin = sqlReader("DateBegin")
                                    End If
                                    If sqlReader("HourEnd").ToString.Length = 5 Then
                                        tmpTime = sqlReader("DateEnd")
                                        tmpTime = tmpTime.AddHours(CInt(sqlReader("HourEnd").ToString.Substring(0, 2)))
                                        TmpDateEnd = tmpTime.AddMinutes(CInt(sqlReader("HourEnd").ToString.Substring(3, 2)))
                                    Else : TmpDateEnd = sqlReader("DateEnd")
                                    End If
                                    Dim NewOPTIPoint As New clsOPTIPoint(Vessels(a).ToString, arrFuelTypesME, TmpDateBegin, TmpDateEnd, CSng(sqlReader("Distance")), TmpHours, TmpWeatherFactor, TmpDraftFWD, TmpDraftAFT, DBCon)
                                    ' Only points reporting fuel consumption are kept. Timetable
                                    ' vessels also need three engines or fewer.
                                    Select Case Me.IsTimeTableVessel
                                        Case Is = True
                                            If NewOPTIPoint.EnginesNo <= 3 AndAlso NewOPTIPoint.IsFuelConsumption = True Then OPTIPoints.Add(NewOPTIPoint)
                                        Case Else : If NewOPTIPoint.IsFuelConsumption = True Then OPTIPoints.Add(NewOPTIPoint)
                                    End Select
                                End If
                        End Select
                    End While
                    sqlReader.Close()
                    sqlDBConnection.Close()
                Catch ex As Exception
                    sqlDBConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' For each fuel: find the earliest consumption date, list the survey dates, and
                ' turn each window between surveys into a factor.
                For i = 0 To arrFuelTypesME.Count - 1
                    arrFuelSurveyDates.Clear()
                    ' Earliest non-deleted consumption ('C') date for this fuel. It becomes the
                    ' start of the first survey window.
                    Dim sqlCommandFuelSurveyDateFrom As New SqlCommand("SELECT MIN(OperationDate) AS MinConsumptionDate FROM DRFuelOperation WHERE OperationKind='C' AND IsDeleted='False' AND FuelName=@FuelName", sqlDBConnection)
                    sqlCommandFuelSurveyDateFrom.Parameters.AddWithValue("@FuelName", arrFuelTypesME(i).ToString)
                    Try
                        sqlDBConnection.Open()
                        Dim sqlReaderFuelSurveyDateFrom As SqlDataReader = sqlCommandFuelSurveyDateFrom.ExecuteReader()
                        While sqlReaderFuelSurveyDateFrom.Read()
                            If Not sqlReaderFuelSurveyDateFrom("MinConsumptionDate") Is DBNull.Value Then
                                TmpFuelSurveyDateFrom = sqlReaderFuelSurveyDateFrom("MinConsumptionDate")
                            End If
                        End While
                        sqlReaderFuelSurveyDateFrom.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    sqlDBConnection.Close()
                    ' Distinct non-deleted survey ('S') dates for this fuel. Each one closes a
                    ' window that began at the previous survey.
                    Dim sqlCommandFuelSurveyDates As New SqlCommand("SELECT DISTINCT OperationDate FROM DRFuelOperation WHERE OperationKind='S' AND IsDeleted='False' AND FuelName=@FuelName ORDER BY OperationDate ASC", sqlDBConnection)
                    sqlCommandFuelSurveyDates.Parameters.AddWithValue("@FuelName", arrFuelTypesME(i).ToString)
                    Try
                        sqlDBConnection.Open()
                        Dim sqlReaderFuelSurveyDate As SqlDataReader = sqlCommandFuelSurveyDates.ExecuteReader()
                        While sqlReaderFuelSurveyDate.Read()
                            If Not sqlReaderFuelSurveyDate("OperationDate") Is DBNull.Value Then
                                arrFuelSurveyDates.Add(CDate(sqlReaderFuelSurveyDate("OperationDate")))
                            End If
                        End While
                        sqlReaderFuelSurveyDate.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    sqlDBConnection.Close()
                    ' Window j runs from survey j-1, or from the earliest consumption date when j
                    ' is 0, up to survey j.
                    For j = 0 To arrFuelSurveyDates.Count - 1
                        Dim SurveyMeQty As Single = 0
                        Dim SumConsumed As Single = 0
                        Dim SurveyMEFactor As Single = 0
                        Dim FuelName As String = arrFuelTypesME(i).ToString
                        Dim SurveyDate As Date = arrFuelSurveyDates(j)
                        Dim SurveyDateFrom As Date
                        Dim SurveyDateTo As Date
                        ' Sums the quantities of all survey rows recorded on this survey date.
                        Dim sqlCommandFuelSurveyMeQty As New SqlCommand("SELECT DRNumber, Quantity FROM DRFuelOperation WHERE OperationKind='S' AND IsDeleted='False' AND FuelName=@FuelName AND OperationDate=@OperationDate", sqlDBConnection)
                        sqlCommandFuelSurveyMeQty.Parameters.AddWithValue("@FuelName", arrFuelTypesME(i).ToString)
                        sqlCommandFuelSurveyMeQty.Parameters.AddWithValue("@OperationDate", CDate(arrFuelSurveyDates(j)))
                        Try
                            sqlDBConnection.Open()
                            Dim sqlReaderFuelSurvey As SqlDataReader = sqlCommandFuelSurveyMeQty.ExecuteReader()
                            While sqlReaderFuelSurvey.Read()
                                If Not sqlReaderFuelSurvey("Quantity") Is DBNull.Value AndAlso Not sqlReaderFuelSurvey("DRNumber") Is DBNull.Value Then
                                    ' Characters 8 to 11 of DRNumber are read as an integer. A
                                    ' value of 1 sets the running total back to zero without
                                    ' adding that row, and rows read after it still add. A
                                    ' DRNumber shorter than 11 characters throws, and the Catch
                                    ' shows the message.
                                    If CInt(sqlReaderFuelSurvey("DRNumber").ToString.Substring(7, 4)) <> 1 Then
                                        SurveyMeQty += CSng(sqlReaderFuelSurvey("Quantity"))
                                    Else
                                        SurveyMeQty = 0
                                    End If
                                End If
                            End While
                            sqlReaderFuelSurvey.Close()
                        Catch ex As Exception
                            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                        sqlDBConnection.Close()
                        ' The window excludes its start date, except for the first window, and
                        ' includes its end date.
                        Dim sqlCommandFuelConsumptionMEQty As New SqlCommand("SELECT SUM(Quantity) AS SumConsumed FROM DRFuelOperation WHERE OperationKind='C' AND IsDeleted='False' AND FuelName=@FuelName AND (OperationDate>@OperationDateFrom) AND (OperationDate<=@OperationDateTo)", sqlDBConnection)
                        sqlCommandFuelConsumptionMEQty.Parameters.AddWithValue("@FuelName", arrFuelTypesME(i).ToString)
                        ' Only the first window includes its start date, so consumption on the
                        ' earliest date is counted once.
                        If j = 0 Then
                            SurveyDateFrom = TmpFuelSurveyDateFrom
                            sqlCommandFuelConsumptionMEQty.CommandText = sqlCommandFuelConsumptionMEQty.CommandText.Replace("OperationDate>@OperationDateFrom", "OperationDate>=@OperationDateFrom")
                            sqlCommandFuelConsumptionMEQty.Parameters.AddWithValue("@OperationDateFrom", SurveyDateFrom)
                        Else
                            SurveyDateFrom = arrFuelSurveyDates(j - 1)
                            sqlCommandFuelConsumptionMEQty.Parameters.AddWithValue("@OperationDateFrom", SurveyDateFrom)
                        End If
                        SurveyDateTo = arrFuelSurveyDates(j)
                        sqlCommandFuelConsumptionMEQty.Parameters.AddWithValue("@OperationDateTo", CDate(arrFuelSurveyDates(j)))
                        Try
                            sqlDBConnection.Open()
                            Dim sqlReaderFuelConsumption As SqlDataReader = sqlCommandFuelConsumptionMEQty.ExecuteReader()
                            While sqlReaderFuelConsumption.Read()
                                If Not sqlReaderFuelConsumption("SumConsumed") Is DBNull.Value Then
                                    SumConsumed = sqlReaderFuelConsumption("SumConsumed")
                                End If
                            End While
                            sqlReaderFuelConsumption.Close()
                        Catch ex As Exception
                            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                        sqlDBConnection.Close()
                        ' Factor is surveyed quantity over consumed quantity. Example: 12 surveyed
                        ' against 300 consumed gives 0.04. No consumption gives 0.
                        If SumConsumed <> 0 Then SurveyMEFactor = SurveyMeQty / SumConsumed Else SurveyMEFactor = 0
                        arrFuelSurveyFactors.Add(SurveyMEFactor)
                        ' The factor goes to each point of this vessel whose DateHourTo falls
                        ' after the window start and on or before the survey date. A point must
                        ' also have a slot for fuel i.
                        For k = 0 To OPTIPoints.Count - 1
                            If CType(OPTIPoints(k), clsOPTIPoint).VesselName = ItemStamp AndAlso CType(OPTIPoints(k), clsOPTIPoint).DateHourTo > SurveyDateFrom And
                                CType(OPTIPoints(k), clsOPTIPoint).DateHourTo <= SurveyDateTo AndAlso
                                i <= CType(OPTIPoints(k), clsOPTIPoint).FuelSurveyFactorsArr.Count - 1 Then
                                CType(OPTIPoints(k), clsOPTIPoint).FuelSurveyFactorsArr(i) = SurveyMEFactor
                            End If
                        Next 'Optipoints
                    Next 'Array survey dates
                Next 'Fuel
                ' After all fuels, totals are added onto the existing values of each point
                ' belonging to this vessel.
                For n = 0 To OPTIPoints.Count - 1
                    If CType(OPTIPoints(n), clsOPTIPoint).VesselName = ItemStamp Then
                        For m = 0 To arrFuelTypesME.Count - 1
                            If m <= CType(OPTIPoints(n), clsOPTIPoint).FuelsConsumedMEArr.Count - 1 Then
                                ' The correction for each fuel is consumption times that fuel's
                                ' factor. Example: 10.0 consumed at 0.04 gives 0.4.
                                CType(OPTIPoints(n), clsOPTIPoint).FuelSurveysArr(m) = CSng(CType(OPTIPoints(n), clsOPTIPoint).FuelsConsumedMEArr(m)) * CSng(CType(OPTIPoints(n), clsOPTIPoint).FuelSurveyFactorsArr(m))
                                CType(OPTIPoints(n), clsOPTIPoint).FuelSurveyCorrectionMEHours += Math.Round(CSng(CType(OPTIPoints(n), clsOPTIPoint).FuelSurveysArr(m)), 1)
                                CType(OPTIPoints(n), clsOPTIPoint).FuelConsumedMEHours += Math.Round(CSng(CType(OPTIPoints(n), clsOPTIPoint).FuelsConsumedMEArr(m)), 1)
                            End If
                        Next 'Fuel
                        ' Example: fuels of 10.0 and 5.0 with corrections 0.4 and 0.2 give 15.0
                        ' consumed plus 0.6, so 15.6 in total.
                        CType(OPTIPoints(n), clsOPTIPoint).FuelConsumedMEHours += CType(OPTIPoints(n), clsOPTIPoint).FuelSurveyCorrectionMEHours
                        ' A point with zero Distance keeps its previous per-mile values.
                        If Not CType(OPTIPoints(n), clsOPTIPoint).Distance = 0 Then
                            ' Both values are divided by Distance and rounded to one decimal.
                            ' Example: 15.6 over 120 gives 0.13, stored as 0.1.
                            CType(OPTIPoints(n), clsOPTIPoint).FuelSurveyCorrectionME1NM = Math.Round(CType(OPTIPoints(n), clsOPTIPoint).FuelSurveyCorrectionMEHours / CType(OPTIPoints(n), clsOPTIPoint).Distance, 1)
                            CType(OPTIPoints(n), clsOPTIPoint).FuelConsumedME1NM = Math.Round(CType(OPTIPoints(n), clsOPTIPoint).FuelConsumedMEHours / CType(OPTIPoints(n), clsOPTIPoint).Distance, 1)
                        End If
                    End If
                Next 'Optipoint
            End If 'DBCon 0 (not existing vessel)
        Next 'Vessel
    End Sub
    ''' <summary>
    ''' Both widths arrive in hundredths, so "10" becomes 0.10. They must convert to positive
    ''' values, because the edge loops below only end once the edges grow past the maximum.
    ''' </summary>
    Public Sub CalculateOptimizationRezult(ByVal DraftRangeToAverage As String, ByVal TrimRangeToAverage As String)
        DraftAverageRange = StrToSng(DraftRangeToAverage) / 100
        TrimAverageRange = StrToSng(TrimRangeToAverage) / 100

        ' Starting extremes for the scan. With no points they stay as set, only one edge is
        ' produced per axis, and AveragedPoints stays empty.
        Dim minTm As Single = 20
        Dim maxTm As Single = 0
        Dim minTrim As Single = 10
        Dim maxTrim As Single = -10
        Dim RangeMidDraft As Single = 0
        Dim arrMidDrafts As New ArrayList
        Dim RangeTrim As Single = 0
        Dim arrTrims As New ArrayList

        For z = 0 To OPTIPoints.Count - 1
            If CType(OPTIPoints(z), clsOPTIPoint).Tm < minTm Then
                minTm = CType(OPTIPoints(z), clsOPTIPoint).Tm
            End If
            If CType(OPTIPoints(z), clsOPTIPoint).Tm > maxTm Then
                maxTm = CType(OPTIPoints(z), clsOPTIPoint).Tm
            End If
            If CType(OPTIPoints(z), clsOPTIPoint).Trim < minTrim Then
                minTrim = CType(OPTIPoints(z), clsOPTIPoint).Trim
            End If
            If CType(OPTIPoints(z), clsOPTIPoint).Trim > maxTrim Then
                maxTrim = CType(OPTIPoints(z), clsOPTIPoint).Trim
            End If
        Next

        RangeMidDraft = 0
        arrMidDrafts.Clear()
        ' Steps by 0.05 from 0 to the first multiple at or above minTm, then goes back one step.
        ' Example: a minTm of 7.63 reaches 7.65 and starts at 7.60, while 7.60 itself starts at
        ' 7.55.
        Do Until RangeMidDraft >= minTm
            RangeMidDraft = Math.Round(RangeMidDraft + 0.05, 2)
        Loop
        RangeMidDraft = Math.Round(RangeMidDraft - 0.05, 2)
        arrMidDrafts.Add(RangeMidDraft)
        ' Edges grow by DraftAverageRange until one passes the maximum. For example, a start of
        ' 7.60 with a range of 0.10 and a maximum of 7.95 gives 7.60, 7.70, 7.80, 7.90 and 8.00.
        Do Until RangeMidDraft > maxTm
            RangeMidDraft = Math.Round(RangeMidDraft + DraftAverageRange, 2)
            arrMidDrafts.Add(RangeMidDraft)
        Loop

        ' Trim uses the same stepping from -10. Example: a minTrim of -0.42 reaches -0.40 and
        ' starts at -0.45.
        RangeTrim = -10
        arrTrims.Clear()
        Do Until RangeTrim >= minTrim
            RangeTrim = Math.Round(RangeTrim + 0.05, 2)
        Loop
        RangeTrim = Math.Round(RangeTrim - 0.05, 2)
        arrTrims.Add(RangeTrim)
        ' The trim edges grow by TrimAverageRange until one passes maxTrim, as the draft edges do.
        Do Until RangeTrim > maxTrim
            RangeTrim = Math.Round(RangeTrim + TrimAverageRange, 2)
            arrTrims.Add(RangeTrim)
        Loop

        ' The labels show the first and last edge of each axis.
        _TmRangeLbl = "From: " & arrMidDrafts(0).ToString & " to " & arrMidDrafts(arrMidDrafts.Count - 1).ToString
        _TrimRangeLbl = "From: " & arrTrims(0).ToString & " to " & arrTrims(arrTrims.Count - 1).ToString
        AveragedPoints.Clear()
        ' Each cell spans two neighbouring draft edges and two neighbouring trim edges. The last
        ' edge lies above the maximum, so the largest values still fall inside a cell.
        For i = 0 To arrMidDrafts.Count - 2
            For j = 0 To arrTrims.Count - 2
                Dim newOPTIPointsToAverage As New clsOPTIPointsToAverage(Math.Round(CSng(arrMidDrafts(i)), 2), Math.Round(CSng(arrMidDrafts(i)), 2), Math.Round(CSng(arrMidDrafts(i + 1)), 2), Math.Round(CSng(arrTrims(j)), 2))
                For k = 0 To OPTIPoints.Count - 1
                    ' The lower edges are inclusive and the upper edges exclusive, so a point
                    ' lands in at most one cell.
                    If CType(OPTIPoints(k), clsOPTIPoint).Tm >= Math.Round(CSng(arrMidDrafts(i)), 2) And CType(OPTIPoints(k), clsOPTIPoint).Tm < Math.Round(CSng(arrMidDrafts(i + 1)), 2) _
                        AndAlso CType(OPTIPoints(k), clsOPTIPoint).Trim >= Math.Round(CSng(arrTrims(j)), 2) And CType(OPTIPoints(k), clsOPTIPoint).Trim < Math.Round(CSng(arrTrims(j + 1)), 2) Then
                        ' Each point's FuelConsumedME1NM is carried into the cell together with
                        ' its Tm, Trim and weather factor.
                        Dim newOPTIPointsSingle As New clsOPTIPointSingle(CType(OPTIPoints(k), clsOPTIPoint).Tm, Math.Round(CSng(arrMidDrafts(i)), 2), Math.Round(CSng(arrMidDrafts(i)), 2), Math.Round(CSng(arrMidDrafts(i + 1)), 2), CType(OPTIPoints(k), clsOPTIPoint).Trim, CType(OPTIPoints(k), clsOPTIPoint).WeatherFactor, CType(OPTIPoints(k), clsOPTIPoint).FuelConsumedME1NM)
                        newOPTIPointsToAverage.PointsToAverage.Add(newOPTIPointsSingle)
                    End If
                Next 'OPTI Point
                ' Empty cells add nothing, so AveragedPoints can hold fewer entries than there are
                ' cells.
                If newOPTIPointsToAverage.PointsToAverage.Count > 0 Then
                    Dim AveragedPoint As New clsOPTIPointSingle
                    AveragedPoint = newOPTIPointsToAverage.AveragePoints()
                    AveragedPoints.Add(AveragedPoint)
                End If
            Next 'Trim
        Next 'Draft
    End Sub
    ''' <summary>
    ''' Returns SeaStateFactor × SeaStateAdd × HullFactor, rounded to one decimal. The sign follows
    ''' the hull direction, and the caller filters on the absolute value.
    ''' </summary>
    Private Function funFixWeatherFactor() As Single
        Dim SeaStateFactor As Single = 0
        Dim SeaStateAdd As Single = 0
        Dim HullFactor As Single = 0
        ' Sea states outside the whole numbers 0 to 12 match no case, which leaves SeaStateFactor
        ' at 0 and the result at 0.
        Select Case WeatherSeaState
            Case 0
                SeaStateFactor = 0.05
                ' Sea state 0 adds 0.5 to avoid dividing by zero. Example: wind 1 gives 1 + 1.5/1
                ' = 2.5, then 0.05 × 2.5 × -0.5 = -0.0625, which rounds to -0.1.
                SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState + 0.5) / (2 * (WeatherSeaState + 0.5)))
            Case 1
                SeaStateFactor = 0.15
                SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 2 : SeaStateFactor = 0.5 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 3 : SeaStateFactor = 0.5 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            ' Example: sea state 4, wind 6 and direction "F" give 1 × (1 + 2/8) × -2 = -2.5.
            Case 4 : SeaStateFactor = 1 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 5 : SeaStateFactor = 1 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 6 : SeaStateFactor = 1.5 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 7 : SeaStateFactor = 1.5 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 8 : SeaStateFactor = 2 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 9 : SeaStateFactor = 2.5 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 10 : SeaStateFactor = 3.5 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 11 : SeaStateFactor = 4.5 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 12 : SeaStateFactor = 5.5 : SeaStateAdd = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
        End Select
        ' Forward and beam directions give negative factors and aft directions positive ones. Any
        ' other code leaves HullFactor at 0.
        Select Case WeatherHullDirection
            Case "-"
                HullFactor = -0.5
            Case "F"
                HullFactor = -2
            Case "FP"
                HullFactor = -1
            Case "FS"
                HullFactor = -1
            Case "P"
                HullFactor = -0.5
            Case "S"
                HullFactor = -0.5
            Case "AP"
                HullFactor = 0.4
            Case "AS"
                HullFactor = 0.4
            Case "A"
                HullFactor = 0.8
        End Select
        Return Math.Round(SeaStateFactor * SeaStateAdd * HullFactor, 1)
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No resources are released here. The method only records that Dispose has run.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
