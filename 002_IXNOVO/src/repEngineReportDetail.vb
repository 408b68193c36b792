''' <summary>
''' Fills a detail control's labels from one engine report item, works out a colour code from the
''' item's PercentGone, and draws a vertical bar from that code and percentage. The constructor sets
''' the number, last report, actual and remaining labels, then the colour, and finally calls
''' procSetBar. The chosen code stays readable afterwards through Color.
''' </summary>
Public Class repEngineReportDetail
    Private _Colour As String
    ''' <summary>
    ''' Backed by _Colour, which stays Nothing when PercentGone is negative, because no colour
    ''' branch covers values below zero.
    ''' </summary>
    Public Property Color As String
        Get
            Return _Colour
        End Get
        Set(value As String)
            _Colour = value
        End Set
    End Property
    Public Sub New(ByRef relEngineReportItem As clsEREngineReportItem)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With relEngineReportItem

            'No
            If .ItemCode.Length = 11 Then
                ' An 11-character item code supplies its last character as the number. Any other
                ' length shows the engine cylinder count instead.
                Me.lblNo.Text = .ItemCode.Substring(10, 1)
            Else
                Me.lblNo.Text = .EngineCylinderCount
            End If

            'last report date with run hours
            If .IsJobReported Then
                If .PeriodType = "H" Then
                    ' Hour-based items show the date and the run hours on two lines, separated by
                    ' a line feed.
                    Me.lblLastReport.Text = .LastReportDueDate.ToShortDateString & vbLf & .LastReportRunHours
                Else
                    Me.lblLastReport.Text = .LastReportDueDate.ToShortDateString
                End If
            Else
                Me.lblLastReport.Text = "-"
            End If


            'Actual run hours
            Me.lblActualRunHours.Text = .ActualRunHours.ToString

            'Remain run hours
            Select Case .PeriodType
                Case "H"
                    ' Example: last report at 1000 hours, Period 500, DifferAdvance 20 and actual
                    ' 1300 give 220. Unlike the day-based cases, the result is not clamped and can
                    ' go negative.
                    Me.lblRemainRunHours.Text = (.LastReportRunHours + .Period + .DifferAdvance - .ActualRunHours).ToString

                Case "D"
                    ' The due date is the last report date plus Period days plus DifferAdvance
                    ' days. A due date already past shows "0 days" rather than a negative count.
                    If (.LastReportDueDate.AddDays(.Period).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        Me.lblRemainRunHours.Text = (.LastReportDueDate.AddDays(.Period).AddDays(.DifferAdvance) - Date.Today).Days & " days"
                    Else
                        Me.lblRemainRunHours.Text = "0 days"
                    End If

                Case "W"
                    ' Weeks are converted to 7 days each.
                    If (.LastReportDueDate.AddDays(.Period * 7).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        Me.lblRemainRunHours.Text = (.LastReportDueDate.AddDays(.Period * 7).AddDays(.DifferAdvance) - Date.Today).Days & " days"
                    Else
                        Me.lblRemainRunHours.Text = "0 days"
                    End If

                Case "M"
                    ' Months are approximated as 30 days each.
                    If (.LastReportDueDate.AddDays(.Period * 30).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        Me.lblRemainRunHours.Text = (.LastReportDueDate.AddDays(.Period * 30).AddDays(.DifferAdvance) - Date.Today).Days & " days"
                    Else
                        Me.lblRemainRunHours.Text = "0 days"
                    End If

                Case "Y"
                    ' Years are approximated as 365 days each.
                    If (.LastReportDueDate.AddDays(.Period * 365).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        Me.lblRemainRunHours.Text = (.LastReportDueDate.AddDays(.Period * 365).AddDays(.DifferAdvance) - Date.Today).Days & " days"
                    Else
                        Me.lblRemainRunHours.Text = "0 days"
                    End If
            End Select

            'Set Colour

            If .PeriodType = "H" Then
                ' For hours, the item is green below the RunHoursAlert threshold, orange from the
                ' threshold up to 100, and red above 100.
                If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then
                    _Colour = "G"
                End If
                If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then
                    _Colour = "O"
                End If

                If .PercentGone > 100 Then
                    _Colour = "R"
                End If
            Else
                ' Other period types have no early warning, so orange applies only at exactly 100.
                If .PercentGone >= 0 And .PercentGone < 100 Then
                    _Colour = "G"
                End If
                If .PercentGone = 100 Then
                    _Colour = "O"
                End If

                If .PercentGone > 100 Then
                    _Colour = "R"
                End If
            End If

            procSetBar(_Colour, relEngineReportItem.PercentGone)

        End With

    End Sub

    Private Sub procSetBar(relColour As String, relPercentGone As Integer)

        Dim dblFactor As Single = 1

        ' A code that matches none of these cases leaves the border colour unchanged.
        Select Case relColour
            Case "D"
                Me.shpBar.BorderColor = System.Drawing.Color.Silver
            Case "G"
                Me.shpBar.BorderColor = System.Drawing.Color.Green

            Case "O"
                Me.shpBar.BorderColor = System.Drawing.Color.Orange

            Case "R"
                Me.shpBar.BorderColor = System.Drawing.Color.Red

        End Select

        ' 2.12 maps 0–100 percent onto a bar 212 units tall.
        dblFactor = 2.12

        If relPercentGone <= 100 Then
            Me.shpBar.HeightF = relPercentGone * dblFactor
            ' The top is moved down by the bar height, so the bar grows upward from a fixed bottom
            ' at 212. For example, 50 percent gives height 106 and top 106.
            Me.shpBar.TopF = 212 - (relPercentGone * dblFactor)
        Else
            ' Anything above 100 percent is capped at full height.
            Me.shpBar.HeightF = 212
            Me.shpBar.TopF = 0
        End If

    End Sub
End Class
