' Works out a voyage's start and end date-times from daily report header rows in the database, and
' turns weather observations into a single rounded adjustment factor. The date routine writes the
' shared fields datDateInitial and datDateFinal and then clamps both to datDateInitialFixed, so
' that field must be set before it runs. The weather routine reads WeatherSeaState,
' WeatherWindForce and WeatherHullDirection and multiplies a sea-state weight, a wind-against-sea
' ratio and a direction sign. The class also carries the standard Visual Basic dispose pattern.
Imports System.Data.SqlClient

Partial Public Class clsFuelGraphPoint
    Implements IDisposable

    Private Sub FixSingleOwnerVoyageNumberDates(VoyageNumberType As String, VoyageNumber As String)
        If _ConnectionString <> "" Then
            Dim ConnMain As New SqlConnection(_ConnectionString)
            ' BETWEEN is given the same value for both bounds, so it matches one voyage number
            ' exactly. Ordering by DateDREnd makes the last row read the one with the latest end
            ' date.
            Dim sql As String = "SELECT OwnerVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE OwnerVoyageNumber BETWEEN @From AND @To AND IsDeleted='False' ORDER BY DateDREnd ASC"
            Dim sql2 As String = "SELECT ChartererVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE ChartererVoyageNumber BETWEEN @From AND @To AND IsDeleted='False' ORDER BY DateDREnd ASC"
            Dim CMD As New SqlCommand(sql, ConnMain)
            Dim CMD2 As New SqlCommand(sql2, ConnMain)
            ' "OVN" matches on the owner voyage number and "CVN" on the charterer one. Any other
            ' type, or an empty connection string, leaves the dates untouched.
            Select Case VoyageNumberType
                Case "OVN"
                    Try
                        CMD.Parameters.AddWithValue("@From", VoyageNumber)
                        CMD.Parameters.AddWithValue("@To", VoyageNumber)
                        ConnMain.Open()
                        ' Acts as a first-row flag, so only the earliest-ordered row sets the
                        ' start date-time.
                        Dim intCount As Integer = 1
                        Dim READER As SqlDataReader = CMD.ExecuteReader
                        Do While READER.Read
                            If READER("OwnerVoyageNumber") IsNot DBNull.Value Then
                                If intCount = 1 Then
                                    ' HourFrom is read as text: characters 0-1 are hours and 3-4
                                    ' are minutes. For example, "08:30" on a DateDRBegin of
                                    ' midnight gives 08:30 on that day.
                                    datDateInitial = CDate(READER("DateDRBegin")).AddHours(CDbl(READER("HourFrom").ToString.Substring(0, 2))).AddMinutes(CDbl(READER("HourFrom").ToString.Substring(3, 2)))
                                    intCount += 1
                                End If
                                ' Overwritten on every row, so the value left after the loop comes
                                ' from the row with the latest DateDREnd.
                                datDateFinal = CDate(READER("DateDREnd")).AddHours(CDbl(READER("HourTo").ToString.Substring(0, 2))).AddMinutes(CDbl(READER("HourTo").ToString.Substring(3, 2)))
                            End If
                        Loop
                        ' If no rows matched, both fields keep their earlier values and are still
                        ' clamped. Neither can end up before datDateInitialFixed.
                        If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then datDateInitial = datDateInitialFixed
                        If datDateFinal.ToBinary < datDateInitialFixed.ToBinary Then datDateFinal = datDateInitialFixed
                        READER.Close()
                    Catch ex As Exception
                        ' Errors are shown to the user rather than rethrown. The dates may already
                        ' be partly updated when this happens.
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        ' Runs on both success and failure, so the connection is never left open
                        ' by this method.
                        ConnMain.Close()
                    End Try
                Case "CVN"
                    Try
                        CMD2.Parameters.AddWithValue("@From", VoyageNumber)
                        CMD2.Parameters.AddWithValue("@To", VoyageNumber)
                        ConnMain.Open()
                        Dim intCount As Integer = 1
                        Dim READER As SqlDataReader = CMD2.ExecuteReader
                        Do While READER.Read
                            If READER("ChartererVoyageNumber") IsNot DBNull.Value Then
                                If intCount = 1 Then
                                    datDateInitial = CDate(READER("DateDRBegin")).AddHours(CDbl(READER("HourFrom").ToString.Substring(0, 2))).AddMinutes(CDbl(READER("HourFrom").ToString.Substring(3, 2)))
                                    intCount += 1
                                End If
                                datDateFinal = CDate(READER("DateDREnd")).AddHours(CDbl(READER("HourTo").ToString.Substring(0, 2))).AddMinutes(CDbl(READER("HourTo").ToString.Substring(3, 2)))
                            End If
                        Loop
                        If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then datDateInitial = datDateInitialFixed
                        If datDateFinal.ToBinary < datDateInitialFixed.ToBinary Then datDateFinal = datDateInitialFixed
                        READER.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        ConnMain.Close()
                    End Try
                Case Else

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns MultiplyFactor × SpeedPercentage × HullFactor, rounded to one decimal. A sea state
    ''' outside 0–12 or an unlisted hull direction leaves a factor at 0, so the result is 0.
    ''' </summary>
    Private Function funFixWeatherFactor() As Single
        Dim MultiplyFactor As Single = 0
        Dim SpeedPercentage As Single = 0
        Dim HullFactor As Single = 0

        Select Case WeatherSeaState
            Case 0
                MultiplyFactor = 0.05
                ' Sea state 0 adds 0.5 to avoid dividing by zero. For example, wind force 2 gives
                ' 1 + 2.5/1 = 3.5.
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState + 0.5) / (2 * (WeatherSeaState + 0.5)))
            Case 1
                MultiplyFactor = 0.15
                ' For example, sea state 4 with wind force 6 gives 1 + 2/8 = 1.25. Wind equal to
                ' the sea state gives exactly 1, and weaker wind gives less than 1.
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 2
                MultiplyFactor = 0.5
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 3
                MultiplyFactor = 0.5
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 4
                MultiplyFactor = 1
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 5
                MultiplyFactor = 1
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 6
                MultiplyFactor = 1.5
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 7
                MultiplyFactor = 1.5
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 8
                MultiplyFactor = 2
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 9
                MultiplyFactor = 2.5
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 10
                MultiplyFactor = 3.5
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 11
                MultiplyFactor = 4.5
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 12
                MultiplyFactor = 5.5
                SpeedPercentage = 1 + CSng((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
        End Select

        ' Head-on and side directions give negative factors and astern directions give positive
        ' ones. The magnitude is largest for "F" at -2.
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
        ' For example, sea state 4, wind 6 and direction "F" give 1 × 1.25 × -2 = -2.5. Sea state
        ' 0, wind 2 and direction "A" give 0.05 × 3.5 × 0.8 = 0.14, which rounds to 0.1.
        Return Math.Round(MultiplyFactor * SpeedPercentage * HullFactor, 1)
    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No resources are released in either branch; the method only records that disposal
        ' happened.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(disposing As Boolean).
        Dispose(True)
        ' Tells the garbage collector it need not run a finalizer for this instance after explicit
        ' disposal.
        GC.SuppressFinalize(Me)
    End Sub

End Class
