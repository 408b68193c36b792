' Keeps the report dialog's date range, date subrange, graph options and comparison choice in step
' with its editors. Each date editor's change handler stores the chosen day in datDateBegin or
' datDateEnd, rebuilds the subrange combo for the current subrange kind, and then reloads the port
' list or the master combo for the grouping held in flagGroupingResult. The quick-range buttons
' reset the subrange to "-none-" and then move both date editors, so their changes flow through
' those same handlers. The graph-type handler offers the regression line only for the plain bar
' and line charts.
Partial Public Class dlgDRGraphReport
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs on every change to the start editor, including those made by the quick-range buttons
    ''' below; the same two-step refresh is repeated in the end-date handler.
    ''' </summary>
    Private Sub dtpInitialDate_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpInitialDate.EditValueChanged

        ' .Date drops the time of day, so the range is compared by whole days.
        Me.datDateBegin = Me.dtpInitialDate.DateTime.Date

        'refresh the subrange values
        Select Case Me.cmbDateSubrange.Text
            ' Subrange text matching none of these cases leaves the subrange combo untouched.
            Case "-none-"
                Me.procRefreshCmbSubrangeNone()
            Case "Months"
                Me.procRefreshCmbSubrangeMonths()
            Case "Years"
                Me.procRefreshCmbSubrangeYears()
            Case "Owner voyage numbers"
                Me.procRefreshCmbSubrangeVoyages()
            Case "Charterer voyage numbers"
                Me.procRefreshCmbSubrangeVoyages()
        End Select

        ' Runs after the subrange refresh, so it reads strSubrangeFrom and strSubrangeTo as they
        ' stand once that refresh is done.
        Select Case Me.flagGroupingResult
            Case "By owner voyage number"
                ' The subrange bounds fill the first pair of filter arguments for owner grouping
                ' and the second pair for charterer grouping; the unused pair gets empty strings.
                Me.procRefreshLstPorts(Me.datDateBegin, Me.datDateEnd, Me.strSubrangeFrom, Me.strSubrangeTo, "", "")
            Case "By charterer voyage number"
                Me.procRefreshLstPorts(Me.datDateBegin, Me.datDateEnd, "", "", Me.strSubrangeFrom, Me.strSubrangeTo)
            Case "By master"
                ' Master grouping reloads the master combo, not the port list, and passes no
                ' subrange bounds.
                Me.procRefreshCmbMasters(Me.datDateBegin, Me.datDateEnd, "", "", "", "")
            Case Else
                Me.procRefreshLstPorts(Me.datDateBegin, Me.datDateEnd, "", "", "", "")
        End Select

    End Sub
    ''' <summary>
    ''' Mirrors the start-date handler, but stores the end day in datDateEnd.
    ''' </summary>
    Private Sub dtpFinalDate_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpFinalDate.EditValueChanged

        Me.datDateEnd = Me.dtpFinalDate.DateTime.Date

        'refresh the subrange values
        Select Case Me.cmbDateSubrange.Text
            Case "-none-"
                Me.procRefreshCmbSubrangeNone()
            Case "Months"
                Me.procRefreshCmbSubrangeMonths()
            Case "Years"
                Me.procRefreshCmbSubrangeYears()
            Case "Owner voyage numbers"
                Me.procRefreshCmbSubrangeVoyages()
            Case "Charterer voyage numbers"
                Me.procRefreshCmbSubrangeVoyages()
        End Select

        Select Case Me.flagGroupingResult
            Case "By owner voyage number"
                Me.procRefreshLstPorts(Me.datDateBegin, Me.datDateEnd, Me.strSubrangeFrom, Me.strSubrangeTo, "", "")
            Case "By charterer voyage number"
                Me.procRefreshLstPorts(Me.datDateBegin, Me.datDateEnd, "", "", Me.strSubrangeFrom, Me.strSubrangeTo)
            Case "By master"
                Me.procRefreshCmbMasters(Me.datDateBegin, Me.datDateEnd, "", "", "", "")
            Case Else
                Me.procRefreshLstPorts(Me.datDateBegin, Me.datDateEnd, "", "", "", "")
        End Select

    End Sub


    ''' <summary>
    ''' Unlisted graph-type text leaves the regression checkbox as it was.
    ''' </summary>
    Private Sub cmbGraphType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbGraphType.SelectedIndexChanged
        Select Case Me.cmbGraphType.Text
            Case "Bars"
                Me.chkRegressionLine.Enabled = True
            Case "Bars stacked"
                ' The box is cleared before it is disabled, so a tick cannot remain on a chart
                ' type that does not allow one.
                Me.chkRegressionLine.CheckState = CheckState.Unchecked
                Me.chkRegressionLine.Enabled = False
            Case "Bars 3D"
                Me.chkRegressionLine.CheckState = CheckState.Unchecked
                Me.chkRegressionLine.Enabled = False
            Case "Bars 3D stacked"
                Me.chkRegressionLine.CheckState = CheckState.Unchecked
                Me.chkRegressionLine.Enabled = False
            Case "Lines"
                Me.chkRegressionLine.Enabled = True
            Case "Lines stacked"
                Me.chkRegressionLine.CheckState = CheckState.Unchecked
                Me.chkRegressionLine.Enabled = False
            Case "Pies"
                Me.chkRegressionLine.CheckState = CheckState.Unchecked
                Me.chkRegressionLine.Enabled = False
            Case "Pies 3D"
                Me.chkRegressionLine.CheckState = CheckState.Unchecked
                Me.chkRegressionLine.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Only stores the chosen text; nothing here recomputes the report.
    ''' </summary>
    Private Sub cmbResultsCompare_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbResultsCompare.SelectedIndexChanged
        Me.flagCompareResult = Me.cmbResultsCompare.Text
    End Sub

    ''' <summary>
    ''' Sets the range to the last 7 days ending at the end editor's maximum, clamped to the start
    ''' editor's minimum.
    ''' </summary>
    Private Sub cbtLastWeek_Click(sender As System.Object, e As System.EventArgs) Handles cbtLastWeek.Click
        ' Set first so that the date handlers fired by the next assignments take the "-none-"
        ' subrange branch.
        Me.cmbDateSubrange.Text = "-none-"

        Me.dtpFinalDate.DateTime = CDate(Me.dtpFinalDate.Properties.MaxValue)

        ' For example, if the maximum is 10 days after the minimum, this gives a start of max
        ' minus 7; the month, quarter and year buttons would fall back to the minimum.
        If CDate(Me.dtpFinalDate.Properties.MaxValue).AddDays(-7).ToBinary >= CDate(Me.dtpInitialDate.Properties.MinValue).ToBinary Then
            Me.dtpInitialDate.DateTime = CDate(Me.dtpFinalDate.Properties.MaxValue).AddDays(-7)
        Else
            Me.dtpInitialDate.DateTime = Me.dtpInitialDate.Properties.MinValue
        End If
    End Sub
    ''' <summary>
    ''' Same as last week, with a 30-day span.
    ''' </summary>
    Private Sub cbtLastMonth_Click(sender As System.Object, e As System.EventArgs) Handles cbtLastMonth.Click
        Me.cmbDateSubrange.Text = "-none-"

        Me.dtpFinalDate.DateTime = CDate(Me.dtpFinalDate.Properties.MaxValue)

        If CDate(Me.dtpFinalDate.Properties.MaxValue).AddDays(-30).ToBinary >= CDate(Me.dtpInitialDate.Properties.MinValue).ToBinary Then
            Me.dtpInitialDate.DateTime = CDate(Me.dtpFinalDate.Properties.MaxValue).AddDays(-30)
        Else
            Me.dtpInitialDate.DateTime = Me.dtpInitialDate.Properties.MinValue
        End If
    End Sub
    ''' <summary>
    ''' Same as last week, with a 90-day span.
    ''' </summary>
    Private Sub cbtLastQuarter_Click(sender As System.Object, e As System.EventArgs) Handles cbtLastQuarter.Click
        Me.cmbDateSubrange.Text = "-none-"

        Me.dtpFinalDate.DateTime = CDate(Me.dtpFinalDate.Properties.MaxValue)

        If CDate(Me.dtpFinalDate.Properties.MaxValue).AddDays(-90).ToBinary >= CDate(Me.dtpInitialDate.Properties.MinValue).ToBinary Then
            Me.dtpInitialDate.DateTime = CDate(Me.dtpFinalDate.Properties.MaxValue).AddDays(-90)
        Else
            Me.dtpInitialDate.DateTime = Me.dtpInitialDate.Properties.MinValue
        End If
    End Sub
    ''' <summary>
    ''' Same as last week, with a 365-day span, so a year containing a leap day ends one day short
    ''' of a calendar year.
    ''' </summary>
    Private Sub cbtLastYear_Click(sender As System.Object, e As System.EventArgs) Handles cbtLastYear.Click
        Me.cmbDateSubrange.Text = "-none-"

        Me.dtpFinalDate.DateTime = CDate(Me.dtpFinalDate.Properties.MaxValue)

        If CDate(Me.dtpFinalDate.Properties.MaxValue).AddDays(-365).ToBinary >= CDate(Me.dtpInitialDate.Properties.MinValue).ToBinary Then
            Me.dtpInitialDate.DateTime = CDate(Me.dtpFinalDate.Properties.MaxValue).AddDays(-365)
        Else
            Me.dtpInitialDate.DateTime = Me.dtpInitialDate.Properties.MinValue
        End If
    End Sub

End Class
