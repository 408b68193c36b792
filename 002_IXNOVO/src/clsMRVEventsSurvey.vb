' Holds one fuel consumption survey for a single fuel type and scales the logged consumptions of a
' list of events against it. A caller builds the object, either with defaults or from an event
' plus a fuel type and surveyed quantity. It then fills LogMRVEventsCorrectedList with
' clsLogMRVEvent items and calls CalculateCorrections. That method sums the logged consumption,
' derives SurveyCorrectionFactor, subtracts a correction from each event's ME, AE and boiler
' figures, shifts the remaining-on-board figures and appends a text log to SurveysRemarks.
' ConsumedQuantity and CummulativeCorrections hold the numeric results afterwards.
Imports System.Collections.Concurrent

Public Class clsMRVEventsSurvey
    Implements IDisposable

    ''' <summary>
    ''' Set by the first Dispose call and read only by the guard in Dispose(Boolean).
    ''' </summary>
    Private disposedValue As Boolean

    ''' <summary>
    ''' Only marks the instance as disposed. The guarded block is empty, so nothing is released, and
    ''' repeated calls change nothing further.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If

        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Events the survey applies to. Each element is cast to clsLogMRVEvent when read, so an
    ''' element of any other type makes CalculateCorrections throw InvalidCastException. Index 0 and
    ''' the last index supply the "from … to" dates in the remarks, so that text reads as a range
    ''' only when the list is in date order.
    ''' </summary>
    Public LogMRVEventsCorrectedList As ArrayList

    Private _SurveyDate As Date
    Public Property SurveyDate As Date
        Get
            Return _SurveyDate
        End Get
        Set(value As Date)
            _SurveyDate = value
        End Set
    End Property

    Private _LogMRVEventCount As Integer
    ''' <summary>
    ''' Is -1 after the parameterless constructor and otherwise copied from the event's
    ''' EventsListCount; CalculateCorrections does not read it.
    ''' </summary>
    Public Property LogMRVEventCount As Integer
        Get
            Return _LogMRVEventCount
        End Get
        Set(value As Integer)
            _LogMRVEventCount = value
        End Set
    End Property

    Private _FuelType As String
    ''' <summary>
    ''' Chooses the branch in CalculateCorrections. Only "HFO", "LFO" and "MGO" lead to any
    ''' correction.
    ''' </summary>
    Public Property FuelType As String
        Get
            Return _FuelType
        End Get
        Set(value As String)
            _FuelType = value
        End Set
    End Property

    Private _SurveyedQuantity As Double
    Public Property SurveyedQuantity As Double
        Get
            Return _SurveyedQuantity
        End Get
        Set(value As Double)
            _SurveyedQuantity = value
        End Set
    End Property

    Private _CummulativeCorrections As Double
    ''' <summary>
    ''' Written at the end of CalculateCorrections with the sum of all per-part corrections over the
    ''' list.
    ''' </summary>
    Public Property CummulativeCorrections As Double
        Get
            Return _CummulativeCorrections
        End Get
        Set(value As Double)
            _CummulativeCorrections = value
        End Set
    End Property

    Private _ConsumedQuantity As Double
    ''' <summary>
    ''' Sum of the ME, AE and boiler consumption of the selected fuel over the list.
    ''' CalculateCorrections adds to it with += and never resets it, so a second call adds onto the
    ''' first total.
    ''' </summary>
    Public Property ConsumedQuantity As Double
        Get
            Return _ConsumedQuantity
        End Get
        Set(value As Double)
            _ConsumedQuantity = value
        End Set
    End Property

    Private _SurveyCorrectionFactor As Double
    ''' <summary>
    ''' SurveyedQuantity / ConsumedQuantity, or 0 when the consumed total is 0, which makes every
    ''' correction 0.
    ''' </summary>
    Public Property SurveyCorrectionFactor As Double
        Get
            Return _SurveyCorrectionFactor
        End Get
        Set(value As Double)
            _SurveyCorrectionFactor = value
        End Set
    End Property

    Private _SurveysRemarks As String
    Public Property SurveysRemarks As String
        Get
            Return _SurveysRemarks
        End Get
        Set(value As String)
            _SurveysRemarks = value
        End Set
    End Property

    ''' <summary>
    ''' With these defaults, CalculateCorrections on an empty list with no fuel type produces only
    ''' header remarks and zero corrections.
    ''' </summary>
    Sub New() ' Constructeur sans params
        LogMRVEventsCorrectedList = New ArrayList()

        _SurveyDate = Date.Today
        _LogMRVEventCount = -1
        _FuelType = ""
        _SurveyedQuantity = 0
        _CummulativeCorrections = 0
        _ConsumedQuantity = 0
        _SurveyCorrectionFactor = 0
        _SurveysRemarks = ""
    End Sub

    ''' <summary>
    ''' Takes the survey date and event count from the given event. That event is not added to
    ''' LogMRVEventsCorrectedList; the caller fills the list separately.
    ''' </summary>
    Sub New(LogMRVEvent As clsLogMRVEvent, EventFuelType As String, EventFuelTypeSurveyedQuantity As Double)    ' Constructeur    
        LogMRVEventsCorrectedList = New ArrayList()

        _SurveyDate = LogMRVEvent.DateEvent
        _LogMRVEventCount = LogMRVEvent.EventsListCount
        _FuelType = EventFuelType
        _SurveyedQuantity = EventFuelTypeSurveyedQuantity
        _CummulativeCorrections = 0
        _ConsumedQuantity = 0
        _SurveyCorrectionFactor = 0
        _SurveysRemarks = ""
    End Sub

    ''' <summary>
    ''' Must run after LogMRVEventsCorrectedList has been filled. It changes the listed events'
    ''' consumption and ROB values in place and reports to SurveysRemarks every value that ends up
    ''' below zero.
    ''' </summary>
    Sub CalculateCorrections()
        Dim TotalFuelCorrectionSurveyList As Double = 0
        Dim FuelTypeCorrectionQuantity As Double = 0

        ' Appends rather than replaces, so the remarks from earlier calls are kept.
        _SurveysRemarks &= vbCrLf
        _SurveysRemarks &= vbCrLf & "" & _FuelType & " consumption survey"
        _SurveysRemarks &= vbCrLf & "Survey date: " & _SurveyDate.ToShortDateString

        ' Guards the index 0 and Count - 1 reads, which would fail on an empty list.
        If LogMRVEventsCorrectedList.Count <> 0 Then
            _SurveysRemarks &= vbCrLf & "Events corrected from " & CType(LogMRVEventsCorrectedList(0), clsLogMRVEvent).DateEvent.ToShortDateString & " to " & CType(LogMRVEventsCorrectedList(LogMRVEventsCorrectedList.Count - 1), clsLogMRVEvent).DateEvent.ToShortDateString
        Else
            _SurveysRemarks &= vbCrLf & "Events corrected from - to -"
        End If

        _SurveysRemarks &= vbCrLf & "Surveyed quantity [t]: " & _SurveyedQuantity.ToString

        ' Any other FuelType skips all three branches. The factor and consumed total then stay
        ' unchanged, and the reported correction is 0.
        Select Case _FuelType
            Case "HFO"
                ' Only a sum is built here, so the reverse order has no effect on the result.
                For SurveyEventCounter = LogMRVEventsCorrectedList.Count - 1 To 0 Step -1
                    With CType(LogMRVEventsCorrectedList(SurveyEventCounter), clsLogMRVEvent)
                        _ConsumedQuantity += .MEConsumptionHFO + .AEConsumptionHFO + .BoilerConsumptionHFO
                    End With
                Next

                ' Avoids dividing by zero when the events log no consumption of this fuel.
                If _ConsumedQuantity <> 0 Then
                    _SurveyCorrectionFactor = _SurveyedQuantity / _ConsumedQuantity
                Else
                    _SurveyCorrectionFactor = 0
                End If

                ' Example: ME 2, AE 1 and boiler 1 give a consumed total of 4. A surveyed quantity
                ' of 2 gives a factor of 0.5. The corrections are 1, 0.5 and 0.5, leaving ME 1, AE
                ' 0.5 and boiler 0.5, and the running total grows by 2.
                For SurveyEventCounter = LogMRVEventsCorrectedList.Count - 1 To 0 Step -1
                    With CType(LogMRVEventsCorrectedList(SurveyEventCounter), clsLogMRVEvent)
                        ' Each part is rounded to three decimals on its own, so the summed
                        ' corrections can differ slightly from an unrounded total.
                        FuelTypeCorrectionQuantity = Math.Round(.MEConsumptionHFO * _SurveyCorrectionFactor, 3)
                        .MEConsumptionHFO -= FuelTypeCorrectionQuantity
                        ' The value goes negative when the correction exceeds the logged figure,
                        ' for example when the factor is above 1. The negative value is kept and
                        ' is only reported.
                        If .MEConsumptionHFO < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - ME HFO consumption quantity corrected= " & .MEConsumptionHFO.ToString & " - below 0"
                        End If
                        TotalFuelCorrectionSurveyList += FuelTypeCorrectionQuantity
                        FuelTypeCorrectionQuantity = Math.Round(.AEConsumptionHFO * _SurveyCorrectionFactor, 3)
                        .AEConsumptionHFO -= FuelTypeCorrectionQuantity
                        If .AEConsumptionHFO < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - AE HFO consumption quantity corrected= " & .AEConsumptionHFO.ToString & " - below 0"
                        End If
                        TotalFuelCorrectionSurveyList += FuelTypeCorrectionQuantity
                        FuelTypeCorrectionQuantity = Math.Round(.BoilerConsumptionHFO * _SurveyCorrectionFactor, 3)
                        .BoilerConsumptionHFO -= FuelTypeCorrectionQuantity
                        If .BoilerConsumptionHFO < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - Boiler HFO consumption quantity corrected= " & .BoilerConsumptionHFO.ToString & " - below 0"
                        End If
                        TotalFuelCorrectionSurveyList += FuelTypeCorrectionQuantity
                        ' This adds the running total, not this event's share. Because the loop
                        ' runs from the last index down, the last event gets only its own
                        ' correction, while each earlier event also gets the corrections of every
                        ' event after it.
                        .HFOROB += TotalFuelCorrectionSurveyList
                        If .HFOROB < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - ROB HFO quantity corrected= " & .HFOROB.ToString & " - below 0"
                        End If
                    End With
                Next
            ' Same steps as the HFO branch, applied to the LFO consumption and LFOROB fields.
            Case "LFO"
                For SurveyEventCounter = LogMRVEventsCorrectedList.Count - 1 To 0 Step -1
                    With CType(LogMRVEventsCorrectedList(SurveyEventCounter), clsLogMRVEvent)
                        _ConsumedQuantity += .MEConsumptionLFO + .AEConsumptionLFO + .BoilerConsumptionLFO
                    End With
                Next

                If _ConsumedQuantity <> 0 Then
                    _SurveyCorrectionFactor = _SurveyedQuantity / _ConsumedQuantity
                Else
                    _SurveyCorrectionFactor = 0
                End If

                For SurveyEventCounter = LogMRVEventsCorrectedList.Count - 1 To 0 Step -1
                    With CType(LogMRVEventsCorrectedList(SurveyEventCounter), clsLogMRVEvent)
                        FuelTypeCorrectionQuantity = Math.Round(.MEConsumptionLFO * _SurveyCorrectionFactor, 3)
                        .MEConsumptionLFO -= FuelTypeCorrectionQuantity
                        If .MEConsumptionLFO < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - ME LFO consumption quantity corrected= " & .MEConsumptionLFO.ToString & " - below 0"
                        End If
                        TotalFuelCorrectionSurveyList += FuelTypeCorrectionQuantity
                        FuelTypeCorrectionQuantity = Math.Round(.AEConsumptionLFO * _SurveyCorrectionFactor, 3)
                        .AEConsumptionLFO -= FuelTypeCorrectionQuantity
                        If .AEConsumptionLFO < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - AE LFO consumption quantity corrected= " & .AEConsumptionLFO.ToString & " - below 0"
                        End If
                        TotalFuelCorrectionSurveyList += FuelTypeCorrectionQuantity
                        FuelTypeCorrectionQuantity = Math.Round(.BoilerConsumptionLFO * _SurveyCorrectionFactor, 3)
                        .BoilerConsumptionLFO -= FuelTypeCorrectionQuantity
                        If .BoilerConsumptionLFO < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - Boiler LFO consumption quantity corrected= " & .BoilerConsumptionLFO.ToString & " - below 0"
                        End If
                        TotalFuelCorrectionSurveyList += FuelTypeCorrectionQuantity
                        .LFOROB += TotalFuelCorrectionSurveyList
                        If .LFOROB < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - ROB LFO quantity corrected= " & .LFOROB.ToString & " - below 0"
                        End If
                    End With
                Next
            ' Same steps as the HFO branch, applied to the MGO consumption and MGOROB fields.
            Case "MGO"
                For SurveyEventCounter = LogMRVEventsCorrectedList.Count - 1 To 0 Step -1
                    With CType(LogMRVEventsCorrectedList(SurveyEventCounter), clsLogMRVEvent)
                        _ConsumedQuantity += .MEConsumptionMGO + .AEConsumptionMGO + .BoilerConsumptionMGO
                    End With
                Next

                If _ConsumedQuantity <> 0 Then
                    _SurveyCorrectionFactor = _SurveyedQuantity / _ConsumedQuantity
                Else
                    _SurveyCorrectionFactor = 0
                End If

                For SurveyEventCounter = LogMRVEventsCorrectedList.Count - 1 To 0 Step -1
                    With CType(LogMRVEventsCorrectedList(SurveyEventCounter), clsLogMRVEvent)
                        FuelTypeCorrectionQuantity = Math.Round(.MEConsumptionMGO * _SurveyCorrectionFactor, 3)
                        .MEConsumptionMGO -= FuelTypeCorrectionQuantity
                        If .MEConsumptionMGO < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - ME MGO consumption quantity corrected= " & .MEConsumptionMGO.ToString & " - below 0"
                        End If
                        TotalFuelCorrectionSurveyList += FuelTypeCorrectionQuantity
                        FuelTypeCorrectionQuantity = Math.Round(.AEConsumptionMGO * _SurveyCorrectionFactor, 3)
                        .AEConsumptionMGO -= FuelTypeCorrectionQuantity
                        If .AEConsumptionMGO < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - AE MGO consumption quantity corrected= " & .AEConsumptionMGO.ToString & " - below 0"
                        End If
                        TotalFuelCorrectionSurveyList += FuelTypeCorrectionQuantity
                        FuelTypeCorrectionQuantity = Math.Round(.BoilerConsumptionMGO * _SurveyCorrectionFactor, 3)
                        .BoilerConsumptionMGO -= FuelTypeCorrectionQuantity
                        If .BoilerConsumptionMGO < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - Boiler MGO consumption quantity corrected= " & .BoilerConsumptionMGO.ToString & " - below 0"
                        End If
                        TotalFuelCorrectionSurveyList += FuelTypeCorrectionQuantity
                        .MGOROB += TotalFuelCorrectionSurveyList
                        If .MGOROB < 0 Then
                            _SurveysRemarks &= vbCrLf & "Event dated " & .DateEvent.ToShortDateString & " " & .TimeEvent & " - ROB MGO quantity corrected= " & .MGOROB.ToString & " - below 0"
                        End If
                    End With
                Next
        End Select

        ' Equals the running total after the last event processed, which is the sum of every
        ' rounded correction in the list.
        _CummulativeCorrections = TotalFuelCorrectionSurveyList
        _SurveysRemarks &= vbCrLf & "Corrections quantity [t]: " & Math.Round(_CummulativeCorrections, 3).ToString
    End Sub
End Class
