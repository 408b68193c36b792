' Event handlers of the graph report dialog keep its options consistent with one another. The
' grouping combo and the data-source radio group set flagGroupingResult, flagCompareResult and
' flagDataSource, and they enable or disable the dependent combos and check boxes. The data-source
' handler also unchecks options that no longer apply and clears stale error text. The subrange
' combo sets flagSubrangeResult, and the From and To handlers read that flag to turn the pair of
' selections into a date or voyage-number range, which they store in strSubrangeFrom/strSubrangeTo
' and use to refresh the ports and masters lists. The Closed handlers of the checked combos clear
' a combo's error text once something in it is checked.
Imports DevExpress.XtraEditors.Controls

Partial Public Class dlgDRGraphReport
    Inherits DevExpress.XtraEditors.XtraForm

    '--- Event Procedures

    Private Sub cmbGroupingResults_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroupingResults.SelectedIndexChanged

        ' Matches on the displayed text, so each Case string must equal a combo item exactly; text
        ' matching no case leaves every flag and control as it was. When the data source is index
        ' 3, cmbResultsCompare has already been disabled by
        ' radgroupDataSource_SelectedIndexChanged, so every branch leaves it alone then.
        Select Case cmbGroupingResults.Text

            Case "-none-"
                flagGroupingResult = "-none-"
                cmbMasterName.Enabled = False
                If radgroupDataSource.SelectedIndex <> 3 Then
                    cmbResultsCompare.Enabled = False
                End If
                ' The "-none-", Daily, voyage-number and master groupings reset flagCompareResult
                ' to "-none-", so a comparison picked under another grouping is not carried over.
                flagCompareResult = "-none-"

            Case "Daily"
                flagGroupingResult = "Daily"
                cmbMasterName.Enabled = False
                If radgroupDataSource.SelectedIndex <> 3 Then
                    cmbResultsCompare.Enabled = False
                End If
                flagCompareResult = "-none-"
            ' Monthly, Quarterly and Yearly enable the comparison combo and keep flagCompareResult
            ' unchanged, so an earlier comparison choice survives switching among these three.
            Case "Monthly"
                flagGroupingResult = "Monthly"
                cmbMasterName.Enabled = False
                If radgroupDataSource.SelectedIndex <> 3 Then
                    cmbResultsCompare.Enabled = True
                End If
            Case "Quarterly"
                flagGroupingResult = "Quarterly"
                cmbMasterName.Enabled = False
                If radgroupDataSource.SelectedIndex <> 3 Then
                    cmbResultsCompare.Enabled = True
                End If
            Case "Yearly"
                flagGroupingResult = "Yearly"
                cmbMasterName.Enabled = False
                If radgroupDataSource.SelectedIndex <> 3 Then
                    cmbResultsCompare.Enabled = True
                End If

            Case "By owner voyage number"
                flagGroupingResult = "By owner voyage number"
                cmbMasterName.Enabled = False
                If radgroupDataSource.SelectedIndex <> 3 Then
                    cmbResultsCompare.Enabled = False
                End If
                flagCompareResult = "-none-"
            Case "By charterer voyage number"
                flagGroupingResult = "By charterer voyage number"
                cmbMasterName.Enabled = False
                If radgroupDataSource.SelectedIndex <> 3 Then
                    cmbResultsCompare.Enabled = False
                End If
                flagCompareResult = "-none-"
            ' This is the only grouping that enables cmbMasterName; every other case disables it.
            Case "By master"
                flagGroupingResult = "By master"
                cmbMasterName.Enabled = True
                If radgroupDataSource.SelectedIndex <> 3 Then
                    cmbResultsCompare.Enabled = False
                End If
                flagCompareResult = "-none-"

        End Select

    End Sub

    ''' <summary>
    ''' Selected indexes 0 to 3 map to flagDataSource "F", "O", "C" and "E"; any other index, such
    ''' as -1 with nothing selected, changes nothing. Each branch clears the error on the radio
    ''' group and clears ErrorText on the combos it disables, while combos that stay enabled keep
    ''' their errors.
    ''' </summary>
    Private Sub radgroupDataSource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupDataSource.SelectedIndexChanged

        If radgroupDataSource.SelectedIndex = 0 Then
            flagDataSource = "F"
            cmbFuels.Enabled = True
            cmbOils.Enabled = False
            cmbCargos.Enabled = False
            cmbOperationsFO.Enabled = True
            cmbOperationsC.Enabled = False

            provErrEntry.SetError(radgroupDataSource, "")
            cmbOils.ErrorText = ""
            cmbCargos.ErrorText = ""
            cmbOperationsC.ErrorText = ""
            cmbPorts.ErrorText = ""

            cmbPorts.Enabled = False

            ' Re-enabling does not restore check states, so a box unchecked by another branch
            ' stays unchecked after switching back to fuels.
            chkNormalizeFuelsConsumption.Enabled = True
            chkFuelSummary.Enabled = True
            chkEncloseWeatherFactor.Enabled = True
            chkEncloseDistance.Enabled = True
            ' The standard-roundtrips option is offered only when the vessel status reports a
            ' timetable vessel.
            If Vessel.VesselStatus.IsTimetableVessel Then
                chkStandardRoundtripsOnly.Enabled = True
            Else
                chkStandardRoundtripsOnly.Enabled = False
            End If

            ' Switching to this source enables the comparison combo whatever the current grouping,
            ' including groupings whose own handler disabled it.
            cmbResultsCompare.Enabled = True
            cmbGraphType.Enabled = True
            chkRegressionLine.Enabled = True

        ElseIf radgroupDataSource.SelectedIndex = 1 Then
            flagDataSource = "O"

            cmbFuels.Enabled = False
            cmbOils.Enabled = True
            cmbCargos.Enabled = False
            cmbOperationsFO.Enabled = True
            cmbOperationsC.Enabled = False

            provErrEntry.SetError(radgroupDataSource, "")
            cmbFuels.ErrorText = ""
            cmbCargos.ErrorText = ""
            cmbOperationsC.ErrorText = ""
            cmbPorts.ErrorText = ""

            cmbPorts.Enabled = False

            ' Each fuel-only option is unchecked before it is disabled, so no disabled box is left
            ' checked.
            chkNormalizeFuelsConsumption.CheckState = CheckState.Unchecked
            chkNormalizeFuelsConsumption.Enabled = False

            chkFuelSummary.CheckState = CheckState.Unchecked
            chkFuelSummary.Enabled = False

            chkEncloseWeatherFactor.CheckState = CheckState.Unchecked
            chkEncloseWeatherFactor.Enabled = False

            chkEncloseDistance.CheckState = CheckState.Unchecked
            chkEncloseDistance.Enabled = False

            chkStandardRoundtripsOnly.CheckState = CheckState.Unchecked
            chkStandardRoundtripsOnly.Enabled = False

            cmbResultsCompare.Enabled = True
            cmbGraphType.Enabled = True
            chkRegressionLine.Enabled = True

        ElseIf radgroupDataSource.SelectedIndex = 2 Then
            ' The cargo source is the only one that enables the ports combo, and it leaves the
            ' ports error text as it stands.
            flagDataSource = "C"

            cmbFuels.Enabled = False
            cmbOils.Enabled = False
            cmbCargos.Enabled = True
            cmbOperationsFO.Enabled = False
            cmbOperationsC.Enabled = True

            cmbPorts.Enabled = True

            provErrEntry.SetError(radgroupDataSource, "")
            cmbFuels.ErrorText = ""
            cmbOils.ErrorText = ""
            cmbOperationsFO.ErrorText = ""

            chkNormalizeFuelsConsumption.CheckState = CheckState.Unchecked
            chkNormalizeFuelsConsumption.Enabled = False

            chkFuelSummary.CheckState = CheckState.Unchecked
            chkFuelSummary.Enabled = False

            chkEncloseWeatherFactor.CheckState = CheckState.Unchecked
            chkEncloseWeatherFactor.Enabled = False

            chkEncloseDistance.CheckState = CheckState.Unchecked
            chkEncloseDistance.Enabled = False

            chkStandardRoundtripsOnly.CheckState = CheckState.Unchecked
            chkStandardRoundtripsOnly.Enabled = False

            cmbResultsCompare.Enabled = True
            cmbGraphType.Enabled = True
            chkRegressionLine.Enabled = True

        ElseIf radgroupDataSource.SelectedIndex = 3 Then
            ' Index 3 disables every item combo, so no fuel, oil, cargo or operation selection
            ' applies to this source.
            flagDataSource = "E"

            cmbFuels.Enabled = False
            cmbOils.Enabled = False
            cmbCargos.Enabled = False
            cmbOperationsFO.Enabled = False
            cmbOperationsC.Enabled = False

            provErrEntry.SetError(radgroupDataSource, "")
            cmbFuels.ErrorText = ""
            cmbOperationsFO.ErrorText = ""
            cmbOils.ErrorText = ""
            cmbCargos.ErrorText = ""
            cmbOperationsC.ErrorText = ""
            cmbPorts.ErrorText = ""

            cmbPorts.Enabled = False

            chkNormalizeFuelsConsumption.CheckState = CheckState.Unchecked
            chkNormalizeFuelsConsumption.Enabled = False
            chkFuelSummary.CheckState = CheckState.Unchecked
            chkFuelSummary.Enabled = False
            ' The weather-factor option stays enabled here, and its check state is kept, unlike
            ' the other options in this branch.
            chkEncloseWeatherFactor.Enabled = True
            chkEncloseDistance.CheckState = CheckState.Unchecked
            chkEncloseDistance.Enabled = False
            chkStandardRoundtripsOnly.CheckState = CheckState.Unchecked
            chkStandardRoundtripsOnly.Enabled = False

            ' The comparison, graph-type and regression controls are turned off only for this
            ' source. This is why the grouping handler skips cmbResultsCompare while index 3 is
            ' selected.
            cmbResultsCompare.Enabled = False
            cmbGraphType.Enabled = False
            chkRegressionLine.CheckState = CheckState.Unchecked
            chkRegressionLine.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Sets flagSubrangeResult, which both the From and To handlers read to decide how to interpret
    ''' their texts. The voyages-only box is always unchecked on a change and is enabled only for
    ''' the two voyage-number kinds.
    ''' </summary>
    Private Sub cmbDateSubrange_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDateSubrange.SelectedIndexChanged
        Select Case cmbDateSubrange.Text

            Case "-none-"
                flagSubrangeResult = "-none-"
                procRefreshCmbSubrangeNone()
                ' Only the "-none-" kind refreshes masters here, over the full datDateBegin to
                ' datDateEnd range with no voyage filters.
                procRefreshCmbMasters(datDateBegin, datDateEnd, "", "", "", "")
                chkVoyagesOnly.CheckState = CheckState.Unchecked
                chkVoyagesOnly.Enabled = False

            Case "Months"
                flagSubrangeResult = "Months"
                procRefreshCmbSubrangeMonths()
                chkVoyagesOnly.CheckState = CheckState.Unchecked
                chkVoyagesOnly.Enabled = False
            Case "Years"
                flagSubrangeResult = "Years"
                procRefreshCmbSubrangeYears()
                chkVoyagesOnly.CheckState = CheckState.Unchecked
                chkVoyagesOnly.Enabled = False

            Case "Owner voyage numbers"
                flagSubrangeResult = "Owner voyage numbers"
                procRefreshCmbSubrangeVoyages()
                chkVoyagesOnly.CheckState = CheckState.Unchecked
                chkVoyagesOnly.Enabled = True
            Case "Charterer voyage numbers"
                flagSubrangeResult = "Charterer voyage numbers"
                procRefreshCmbSubrangeVoyages()
                chkVoyagesOnly.CheckState = CheckState.Unchecked
                chkVoyagesOnly.Enabled = True

        End Select

        ' The stored range is cleared after every change, including text matching no case. A range
        ' picked under a different kind is thus never reused, and it is set again only when both
        ' From and To hold text.
        strSubrangeFrom = ""
        strSubrangeTo = ""
    End Sub

    ''' <summary>
    ''' Does nothing until both subrange combos have text. The logic mirrors
    ''' cmbSubrangeTo_SelectedIndexChanged, so changes must be made in both handlers.
    ''' </summary>
    Private Sub cmbSubrangeFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSubrangeFrom.SelectedIndexChanged
        Dim datBegin As Date
        Dim datEnd As Date

        If cmbSubrangeFrom.Text <> "" And cmbSubrangeTo.Text <> "" Then
            Select Case flagSubrangeResult
                Case "-none-"
                    strSubrangeFrom = ""
                    strSubrangeTo = ""
                    ' With no subrange, ports and masters are refreshed over the full dialog date
                    ' range and the stored range stays empty.
                    procRefreshLstPorts(datDateBegin, datDateEnd, "", "", "", "")
                    procRefreshCmbMasters(datDateBegin, datDateEnd, "", "", "", "")
                    Exit Sub

                Case "Months"
                    ' CDate parses the item text with the current culture, so month items must be
                    ' parseable dates. If the To text parses to 1 May 2020, datEnd becomes 1 June
                    ' and then 31 May, so the last month is covered to its final day.
                    datBegin = CDate(cmbSubrangeFrom.Text)

                    datEnd = CDate(cmbSubrangeTo.Text)
                    datEnd = datEnd.AddMonths(1)
                    datEnd = datEnd.AddDays(-1)

                    ' Both dates come from CDate or the Date constructor with the same Kind, so
                    ' comparing ToBinary values orders them as the dates themselves.
                    If datBegin.ToBinary <= datEnd.ToBinary Then
                        strSubrangeFrom = cmbSubrangeFrom.Text
                        strSubrangeTo = cmbSubrangeTo.Text
                        procRefreshLstPorts(datBegin, datEnd, "", "", "", "")
                        procRefreshCmbMasters(datBegin, datEnd, "", "", "", "")
                    Else
                        ' For a reversed pick, such as From May 2020 and To March 2020, the first
                        ' datEnd of 31 March falls before 1 May. The range is rebuilt as 1 March
                        ' to 31 May, and the stored strings are swapped so strSubrangeFrom holds
                        ' the earlier month.
                        datEnd = CDate(cmbSubrangeFrom.Text)
                        datEnd = datEnd.AddMonths(1)
                        datEnd = datEnd.AddDays(-1)

                        datBegin = CDate(cmbSubrangeTo.Text)
                        strSubrangeFrom = cmbSubrangeTo.Text
                        strSubrangeTo = cmbSubrangeFrom.Text
                        procRefreshLstPorts(datBegin, datEnd, "", "", "", "")
                        procRefreshCmbMasters(datBegin, datEnd, "", "", "", "")
                    End If

                Case "Years"
                    ' CInt turns the year text into a number, and the range runs from 1 January of
                    ' the From year to 31 December of the To year. Choosing the same year in both
                    ' combos gives that whole year.
                    datBegin = New Date(CInt(cmbSubrangeFrom.Text), 1, 1)

                    datEnd = New Date(CInt(cmbSubrangeTo.Text), 12, 31)

                    If datBegin.ToBinary <= datEnd.ToBinary Then
                        strSubrangeFrom = cmbSubrangeFrom.Text
                        strSubrangeTo = cmbSubrangeTo.Text
                        procRefreshLstPorts(datBegin, datEnd, "", "", "", "")
                        procRefreshCmbMasters(datBegin, datEnd, "", "", "", "")
                    Else
                        ' For From 2021 and To 2019, the begin of 1 January 2021 falls after 31
                        ' December 2019, so the range becomes 1 January 2019 to 31 December 2021
                        ' with the stored strings swapped.
                        datBegin = New Date(CInt(cmbSubrangeTo.Text), 1, 1)

                        datEnd = New Date(CInt(cmbSubrangeFrom.Text), 12, 31)

                        strSubrangeFrom = cmbSubrangeTo.Text
                        strSubrangeTo = cmbSubrangeFrom.Text
                        procRefreshLstPorts(datBegin, datEnd, "", "", "", "")
                        procRefreshCmbMasters(datBegin, datEnd, "", "", "", "")
                    End If

                ' Voyage numbers are passed as text with no ordering or swapping, and the date
                ' range stays the full dialog range. Owner numbers go in the third and fourth
                ' arguments.
                Case "Owner voyage numbers"
                    strSubrangeFrom = cmbSubrangeFrom.Text
                    strSubrangeTo = cmbSubrangeTo.Text
                    procRefreshLstPorts(datDateBegin, datDateEnd, strSubrangeFrom, strSubrangeTo, "", "")
                    procRefreshCmbMasters(datDateBegin, datDateEnd, strSubrangeFrom, strSubrangeTo, "", "")

                ' Charterer numbers go in the fifth and sixth arguments, leaving the owner pair
                ' empty.
                Case "Charterer voyage numbers"
                    strSubrangeFrom = cmbSubrangeFrom.Text
                    strSubrangeTo = cmbSubrangeTo.Text
                    procRefreshLstPorts(datDateBegin, datDateEnd, "", "", strSubrangeFrom, strSubrangeTo)
                    procRefreshCmbMasters(datDateBegin, datDateEnd, "", "", strSubrangeFrom, strSubrangeTo)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same logic as the From handler, so completing the pair from either combo computes and stores
    ''' the range.
    ''' </summary>
    Private Sub cmbSubrangeTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSubrangeTo.SelectedIndexChanged

        Dim datBegin As Date
        Dim datEnd As Date

        If cmbSubrangeFrom.Text <> "" And cmbSubrangeTo.Text <> "" Then
            Select Case flagSubrangeResult
                Case "-none-"
                    strSubrangeFrom = ""
                    strSubrangeTo = ""
                    procRefreshLstPorts(datDateBegin, datDateEnd, "", "", "", "")
                    procRefreshCmbMasters(datDateBegin, datDateEnd, "", "", "", "")
                    Exit Sub

                Case "Months"
                    datBegin = CDate(cmbSubrangeFrom.Text)

                    datEnd = CDate(cmbSubrangeTo.Text)
                    datEnd = datEnd.AddMonths(1)
                    datEnd = datEnd.AddDays(-1)

                    If datBegin.ToBinary <= datEnd.ToBinary Then
                        strSubrangeFrom = cmbSubrangeFrom.Text
                        strSubrangeTo = cmbSubrangeTo.Text
                        procRefreshLstPorts(datBegin, datEnd, "", "", "", "")
                        procRefreshCmbMasters(datBegin, datEnd, "", "", "", "")
                    Else
                        datEnd = CDate(cmbSubrangeFrom.Text)
                        datEnd = datEnd.AddMonths(1)
                        datEnd = datEnd.AddDays(-1)

                        datBegin = CDate(cmbSubrangeTo.Text)
                        strSubrangeFrom = cmbSubrangeTo.Text
                        strSubrangeTo = cmbSubrangeFrom.Text
                        procRefreshLstPorts(datBegin, datEnd, "", "", "", "")
                        procRefreshCmbMasters(datBegin, datEnd, "", "", "", "")
                    End If

                Case "Years"
                    datBegin = New Date(CInt(cmbSubrangeFrom.Text), 1, 1)

                    datEnd = New Date(CInt(cmbSubrangeTo.Text), 12, 31)

                    If datBegin.ToBinary <= datEnd.ToBinary Then
                        strSubrangeFrom = cmbSubrangeFrom.Text
                        strSubrangeTo = cmbSubrangeTo.Text
                        procRefreshLstPorts(datBegin, datEnd, "", "", "", "")
                        procRefreshCmbMasters(datBegin, datEnd, "", "", "", "")
                    Else
                        datBegin = New Date(CInt(cmbSubrangeTo.Text), 1, 1)

                        datEnd = New Date(CInt(cmbSubrangeFrom.Text), 12, 31)

                        strSubrangeFrom = cmbSubrangeTo.Text
                        strSubrangeTo = cmbSubrangeFrom.Text
                        procRefreshLstPorts(datBegin, datEnd, "", "", "", "")
                        procRefreshCmbMasters(datBegin, datEnd, "", "", "", "")
                    End If

                Case "Owner voyage numbers"
                    strSubrangeFrom = cmbSubrangeFrom.Text
                    strSubrangeTo = cmbSubrangeTo.Text
                    procRefreshLstPorts(datDateBegin, datDateEnd, strSubrangeFrom, strSubrangeTo, "", "")
                    procRefreshCmbMasters(datDateBegin, datDateEnd, strSubrangeFrom, strSubrangeTo, "", "")

                Case "Charterer voyage numbers"
                    strSubrangeFrom = cmbSubrangeFrom.Text
                    strSubrangeTo = cmbSubrangeTo.Text
                    procRefreshLstPorts(datDateBegin, datDateEnd, "", "", strSubrangeFrom, strSubrangeTo)
                    procRefreshCmbMasters(datDateBegin, datDateEnd, "", "", strSubrangeFrom, strSubrangeTo)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Clears the error text when at least one fuel is checked. It never sets an error, so an error
    ''' placed elsewhere stays until the user checks an item and closes the dropdown.
    ''' </summary>
    Private Sub cmbFuels_Closed(sender As Object, e As ClosedEventArgs) Handles cmbFuels.Closed

        Dim intCount As Integer

        For intCount = 0 To cmbFuels.Properties.Items.Count - 1
            If cmbFuels.Properties.Items.Item(intCount).CheckState = CheckState.Checked Then
                cmbFuels.ErrorText = ""

            End If
        Next

    End Sub

    ''' <summary>
    ''' Same rule for oils: closing with any item checked clears the error, and closing with none
    ''' checked leaves it unchanged.
    ''' </summary>
    Private Sub cmbOils_Closed(sender As Object, e As ClosedEventArgs) Handles cmbOils.Closed

        Dim intCount As Integer

        For intCount = 0 To cmbOils.Properties.Items.Count - 1
            If cmbOils.Properties.Items.Item(intCount).CheckState = CheckState.Checked Then
                cmbOils.ErrorText = ""

            End If
        Next
    End Sub

    ''' <summary>
    ''' Same rule for cargos; the loop runs over every item even after a checked one is found, with
    ''' the same result.
    ''' </summary>
    Private Sub cmbCargos_Closed(sender As Object, e As ClosedEventArgs) Handles cmbCargos.Closed

        Dim intCount As Integer

        For intCount = 0 To cmbCargos.Properties.Items.Count - 1
            If cmbCargos.Properties.Items.Item(intCount).CheckState = CheckState.Checked Then
                cmbCargos.ErrorText = ""

            End If
        Next

    End Sub

    ''' <summary>
    ''' Same rule for fuel and oil operations. The cargo operations combo has no Closed handler
    ''' here, so its error is cleared only when the data source changes away from cargo.
    ''' </summary>
    Private Sub cmbOperationsFO_Closed(sender As Object, e As ClosedEventArgs) Handles cmbOperationsFO.Closed

        Dim intCount As Integer

        For intCount = 0 To cmbOperationsFO.Properties.Items.Count - 1
            If cmbOperationsFO.Properties.Items.Item(intCount).CheckState = CheckState.Checked Then
                cmbOperationsFO.ErrorText = ""

            End If
        Next
    End Sub

    ''' <summary>
    ''' Unlike the other Closed handlers, this one clears the error first and then sets it again
    ''' when nothing is checked, so the ports selection is validated on every close. An empty item
    ''' list also ends with the error set.
    ''' </summary>
    Private Sub cmbPorts_Closed(sender As Object, e As ClosedEventArgs) Handles cmbPorts.Closed

        Dim intCount As Integer
        Dim intFlagFind As Boolean = False

        cmbPorts.ErrorText = ""
        For intCount = 0 To cmbPorts.Properties.Items.Count - 1
            If cmbPorts.Properties.Items.Item(intCount).CheckState = CheckState.Checked Then
                intFlagFind = True
            End If
        Next

        If intFlagFind = False Then cmbPorts.ErrorText = "At list one port must be selected"

    End Sub

    ''' <summary>
    ''' Same rule for master names: a checked item clears the error, and no error is ever raised
    ''' here.
    ''' </summary>
    Private Sub cmbMasterName_Closed(sender As Object, e As ClosedEventArgs) Handles cmbMasterName.Closed

        Dim intCount As Integer

        For intCount = 0 To cmbMasterName.Properties.Items.Count - 1
            If cmbMasterName.Properties.Items.Item(intCount).CheckState = CheckState.Checked Then
                cmbMasterName.ErrorText = ""

            End If
        Next
    End Sub

End Class
