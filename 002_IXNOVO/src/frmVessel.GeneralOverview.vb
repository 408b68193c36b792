' Fills the daily report's general overview grid from the report's item collection, checks that
' the items form a continuous timeline inside the header's period, and recalculates the DWT
' carried shown on port items. procAgregateGeneralOverview finds the header control among the
' scroll panel's controls and rebuilds its grid rows from DailyReport.DRItems. It then sorts the
' rows by DRCount and walks them, comparing each item's begin with the previous row's end (or with
' the header begin for the first row), and comparing the last item's end with the header end.
' Problems show as red cells with ErrorText, as red header labels, and as the grid's Tag set to
' "Error". SetDWTCarried works separately on the item controls: it replaces a port item's
' displayed DWT carried with a calculated value when the two differ by more than 50.
Imports System.ComponentModel

Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds and revalidates the whole grid on every call, so it can be run again after any item
    ''' changes.
    ''' </summary>
    Private Sub procAgregateGeneralOverview()
        Dim iControl As Integer
        Dim ctrlDRHader As ctrlDRHeader
        ' The header control is identified by its Tag; if several controls carry the tag, the last
        ' one found in the loop is used.
        For Each ctrl As Control In scrolDailyReport.Controls
            If ctrl.Tag Is "DR" Then
                ctrlDRHader = ctrl
            End If
        Next
        ' Clearing the rows and resetting Tag to an empty string means any later "Error" value in
        ' Tag can only come from checks made in this call.
        ctrlDRHader.dbgGeneralOverview.Rows.Clear()
        ctrlDRHader.dbgGeneralOverview.Tag = ""
        Dim iNewRow As Integer
        Dim iRow As Integer
        ' The collection is read through ElementAt(i).Value here and through Item(key) further
        ' down, so it is used as a keyed collection whose values are the report items.
        With DailyReport.DRItems.DRItemsCollection
            For iRow = 0 To .Count - 1
                ' Rows.Add returns the index of the new row, and the lines below use that index to
                ' address its cells.
                iNewRow = ctrlDRHader.dbgGeneralOverview.Rows.Add(New DataGridViewRow)

                ctrlDRHader.dbgGeneralOverview.Rows(iNewRow).Cells("DRItemItemStamp").Value = .ElementAt(iRow).Value.ItemStamp

                ' DRCount is the column the rows are sorted by below, so it sets the order in
                ' which items are compared with each other.
                ctrlDRHader.dbgGeneralOverview.Rows(iNewRow).Cells("DRCount").Value = .ElementAt(iRow).Value.Count

                ' Date and hour are joined with a space for display only; the checks below read
                ' the item fields again rather than these cell texts.
                ctrlDRHader.dbgGeneralOverview.Rows(iNewRow).Cells("DateFrom").Value = .ElementAt(iRow).Value.DateBegin.ToShortDateString & " " & .ElementAt(iRow).Value.HourBegin
                ctrlDRHader.dbgGeneralOverview.Rows(iNewRow).Cells("DateTo").Value = .ElementAt(iRow).Value.DateEnd.ToShortDateString & " " & .ElementAt(iRow).Value.HourEnd
                ' Only four type strings are recognised. The stored spelling "Manouvering" is
                ' shown as "Maneuvering", and any other type leaves the DRItemType cell empty.
                Select Case .ElementAt(iRow).Value.Type
                    Case "Sea"
                        ctrlDRHader.dbgGeneralOverview.Rows(iNewRow).Cells("DRItemType").Value = .ElementAt(iRow).Value.Type
                    Case "Anchor"
                        ctrlDRHader.dbgGeneralOverview.Rows(iNewRow).Cells("DRItemType").Value = .ElementAt(iRow).Value.Type
                    Case "Manouvering"
                        ctrlDRHader.dbgGeneralOverview.Rows(iNewRow).Cells("DRItemType").Value = "Maneuvering"
                    Case "Port"
                        ctrlDRHader.dbgGeneralOverview.Rows(iNewRow).Cells("DRItemType").Value = .ElementAt(iRow).Value.Type
                End Select

                'Поиск элементов для отображения в колонке Remarks
                Dim strRemarks As String = ""

                ' Remarks are built by appending pieces that each end in ", ", so the final text
                ' keeps a trailing comma; e.g. a port item with one fuel delivery becomes "<port
                ' name>, delivery: <fuel name>, ".
                If .ElementAt(iRow).Value.Type = "Port" Then
                    strRemarks = .ElementAt(iRow).Value.PortName & ", "
                End If

                ' The Count is used directly as the condition, so any non-zero count enters the
                ' block. Fuel and oil deliveries each add their own "delivery: " prefix, so an
                ' item with both shows that prefix twice.
                If .ElementAt(iRow).Value.FuelsDeliveries.FuelsDeliveries.Count Then
                    strRemarks += "delivery: "
                    For iControl = 0 To .ElementAt(iRow).Value.FuelsDeliveries.FuelsDeliveries.Count - 1
                        strRemarks += .ElementAt(iRow).Value.FuelsDeliveries.FuelsDeliveries.ElementAt(iControl).Value.FuelName & ", "
                    Next
                End If

                If .ElementAt(iRow).Value.OilsDeliveries.OilsDeliveries.Count Then
                    strRemarks += "delivery: "
                    For iControl = 0 To .ElementAt(iRow).Value.OilsDeliveries.OilsDeliveries.Count - 1
                        strRemarks += .ElementAt(iRow).Value.OilsDeliveries.OilsDeliveries.ElementAt(iControl).Value.OilName & ", "
                    Next
                End If

                ' Fuel surveys list every fuel name, while the oil surveys and documents below are
                ' shortened to a count once there is more than one entry.
                If .ElementAt(iRow).Value.FuelsSurveys.FuelsSurveys.Count Then
                    strRemarks += "survey: "
                    For iControl = 0 To .ElementAt(iRow).Value.FuelsSurveys.FuelsSurveys.Count - 1
                        strRemarks += .ElementAt(iRow).Value.FuelsSurveys.FuelsSurveys.ElementAt(iControl).Value.FuelName & ", "
                    Next
                End If

                If .ElementAt(iRow).Value.OilsSurveys.OilsSurveys.Count Then
                    strRemarks += "survey: "
                    ' For example, three oil surveys add "survey: (3) oils, " instead of the three
                    ' names.
                    Select Case .ElementAt(iRow).Value.OilsSurveys.OilsSurveys.Count
                        Case 1
                            strRemarks += .ElementAt(iRow).Value.OilsSurveys.OilsSurveys.ElementAt(0).Value.OilName & ", "
                        Case Else
                            strRemarks += "(" & .ElementAt(iRow).Value.OilsSurveys.OilsSurveys.Count & ") oils, "
                    End Select
                End If

                If .ElementAt(iRow).Value.DocumentsEnclosed.DRDocumentsCollection.Count Then
                    strRemarks += "documents: "
                    ' A single document adds its DocumentName; two or more add a count, e.g. "(2)
                    ' positions, ".
                    Select Case .ElementAt(iRow).Value.DocumentsEnclosed.DRDocumentsCollection.Count
                        Case 1
                            strRemarks += .ElementAt(iRow).Value.DocumentsEnclosed.DRDocumentsCollection.ElementAt(0).Value.Document.DocumentName & ", "
                        Case Else
                            strRemarks += "(" & .ElementAt(iRow).Value.DocumentsEnclosed.DRDocumentsCollection.Count & ") positions, "
                    End Select
                End If

                ' Remarks stays an empty string for a non-port item with no deliveries, surveys or
                ' documents.
                ctrlDRHader.dbgGeneralOverview.Rows(iNewRow).Cells("Remarks").Value = strRemarks
            Next

            ' The checks below compare each row with the row above it, so they depend on this
            ' order. After sorting, row positions no longer match collection positions, which is
            ' why items are then looked up by the key held in each row's first cell.
            ctrlDRHader.dbgGeneralOverview.Sort(ctrlDRHader.dbgGeneralOverview.Columns("DRCount"), ListSortDirection.Ascending)

            ' Walks the sorted rows once. Row 0 is checked against the header begin, and later
            ' rows against the previous row's end. Only the last row is also checked against the
            ' header end, and a single-row grid takes the first-row branch while also counting as
            ' the last row.
            For iRow = 0 To ctrlDRHader.dbgGeneralOverview.Rows.Count - 1

                If iRow = 0 Then 'first row
                    'left
                    Dim iLeftDRHeaderDateFromLength As Integer = DailyReport.DRHeader.DateDRBegin.ToString.Length + DailyReport.DRHeader.HourFrom.Length
                    ' Cells(0) holds the key used to fetch the item behind this row. Each length
                    ' is the length of the date's ToString text plus the length of the hour
                    ' string.
                    Dim iLeftDRItemFromLength As Integer = .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).DateBegin.ToString.Length + .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourBegin.Length
                    Dim iLeftDRItemToLength As Integer = .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).DateEnd.ToString.Length + .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourEnd.Length
                    'right
                    Dim iRightDRHeaderDateToLength As Integer = DailyReport.DRHeader.DateDREnd.ToString.Length + DailyReport.DRHeader.HourTo.Length

                    ' Both timestamps are expected to be 24 characters. Only then are the
                    ' times parsed and compared. Otherwise the comparison is skipped and each
                    ' side that is not 24 is reported.
                    Select Case True
                        Case iLeftDRHeaderDateFromLength = 24 AndAlso iLeftDRItemFromLength = 24
                            ' Hours and minutes are read from fixed positions of the hour string
                            ' (characters 0–1 and 3–4) and converted to numbers implicitly; e.g.
                            ' hour "06:30" adds 6 hours and 30 minutes to the date. Any
                            ' difference, earlier or later, marks the DateFrom cell.
                            If DailyReport.DRHeader.DateDRBegin.AddHours(DailyReport.DRHeader.HourFrom.Substring(0, 2)).AddMinutes(DailyReport.DRHeader.HourFrom.Substring(3, 2)) <> .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).DateBegin.AddHours(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourBegin.Substring(0, 2)).AddMinutes(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourBegin.Substring(3, 2)) Then
                                ' SelectionBackColor is set as well, so the red stays visible
                                ' while the cell is selected.
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").Style.BackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").Style.SelectionBackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").ErrorText = "Begin date of element does not correspond with previous element end date. The same date and hours required."
                                ' Tag is set to "Error" whenever a grid cell is marked, giving one
                                ' flag for the whole grid alongside the per-cell ErrorText.
                                ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                            End If
                            ' End checks apply only to the last row, because every other row's end
                            ' is checked when the next row compares its begin against it.
                            If iRow = ctrlDRHader.dbgGeneralOverview.Rows.Count - 1 Then
                                ' The item end's length is checked first. A malformed header end
                                ' marks lblToUTC on the header control instead of a grid cell, and
                                ' the two ends are compared only when both are well formed.
                                If iLeftDRItemToLength <> 24 Then
                                    'left time
                                    ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.BackColor = Color.Red
                                    ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.SelectionBackColor = Color.Red
                                    ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").ErrorText = "Improper hour."
                                    ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                                ElseIf iRightDRHeaderDateToLength <> 24 Then
                                    'right time
                                    ctrlDRHader.lblToUTC.BackColor = Color.Red
                                Else
                                    Dim timeEndDRItem As Date = .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).DateEnd.AddHours(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourEnd.Substring(0, 2)).AddMinutes(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourEnd.Substring(3, 2))
                                    Dim timeEndDRHeader As Date = DailyReport.DRHeader.DateDREnd.AddHours(DailyReport.DRHeader.HourTo.Substring(0, 2)).AddMinutes(DailyReport.DRHeader.HourTo.Substring(3, 2))
                                    ' Only an end later than the header end is flagged. For
                                    ' example, an item ending at 18:00 against a header end of
                                    ' 12:00 on the same date is marked, while an item ending at
                                    ' 10:00 passes.
                                    If timeEndDRItem > timeEndDRHeader Then
                                        ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.BackColor = Color.Red
                                        ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.SelectionBackColor = Color.Red
                                        ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").ErrorText = "End date of element does not correspond with daily report end date."
                                        ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                                    End If
                                End If
                            End If
                        ' Reached when the header begin or this item's begin is malformed; each
                        ' malformed side is marked, header problems on lblFromUTC. On this path
                        ' the last-row check tests only the end's length and does not compare the
                        ' end with the header end.
                        Case Else
                            If iLeftDRHeaderDateFromLength <> 24 Then
                                ctrlDRHader.lblFromUTC.BackColor = Color.Red
                            End If
                            If iLeftDRItemFromLength <> 24 Then
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").Style.BackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").Style.SelectionBackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").ErrorText = "Improper hour."
                                ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                            End If
                            If iRow = ctrlDRHader.dbgGeneralOverview.Rows.Count - 1 AndAlso iLeftDRItemToLength <> 24 Then

                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.BackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.SelectionBackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").ErrorText = "Improper hour."
                                ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                            End If
                    End Select
                Else

                    'left
                    Dim iLeftDRItemPreviousToLength As Integer = .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow - 1).Cells(0).Value.ToString).DateEnd.ToString.Length + .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow - 1).Cells(0).Value.ToString).HourEnd.Length
                    ' For later rows the left-hand reference is the previous row's end, looked up
                    ' by the key in that row's first cell, in place of the header begin used for
                    ' row 0.
                    Dim iLeftDRItemFromLength As Integer = .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).DateBegin.ToString.Length + .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourBegin.Length
                    Dim iLeftDRItemToLength As Integer = .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).DateEnd.ToString.Length + .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourEnd.Length
                    'right
                    Dim iRightDRHeaderDateToLength As Integer = DailyReport.DRHeader.DateDREnd.ToString.Length + DailyReport.DRHeader.HourTo.Length

                    Select Case True
                        Case iLeftDRItemPreviousToLength = 24 AndAlso iLeftDRItemFromLength = 24
                            ' Uses the same hour and minute parsing as the first row. The previous
                            ' end must equal this begin exactly, so both gaps and overlaps mark
                            ' this row's DateFrom.
                            If .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow - 1).Cells(0).Value.ToString).DateEnd.AddHours(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow - 1).Cells(0).Value.ToString).HourEnd.Substring(0, 2)).AddMinutes(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow - 1).Cells(0).Value.ToString).HourEnd.Substring(3, 2)) <> .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).DateBegin.AddHours(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourBegin.Substring(0, 2)).AddMinutes(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourBegin.Substring(3, 2)) Then
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").Style.BackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").Style.SelectionBackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").ErrorText = "Begin date of element does not correspond with previous element end date. The same date and hours required."
                                ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                            End If
                            If iRow = ctrlDRHader.dbgGeneralOverview.Rows.Count - 1 Then
                                If iLeftDRItemToLength <> 24 Then
                                    'left time
                                    ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.BackColor = Color.Red
                                    ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.SelectionBackColor = Color.Red
                                    ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").ErrorText = "Improper hour."
                                    ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                                ElseIf iRightDRHeaderDateToLength <> 24 Then
                                    'right time
                                    ctrlDRHader.lblToUTC.BackColor = Color.Red
                                Else
                                    Dim timeEndDRItem As Date = .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).DateEnd.AddHours(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourEnd.Substring(0, 2)).AddMinutes(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourEnd.Substring(3, 2))
                                    Dim timeEndDRHeader As Date = DailyReport.DRHeader.DateDREnd.AddHours(DailyReport.DRHeader.HourTo.Substring(0, 2)).AddMinutes(DailyReport.DRHeader.HourTo.Substring(3, 2))
                                    If timeEndDRItem > timeEndDRHeader Then
                                        ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.BackColor = Color.Red
                                        ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.SelectionBackColor = Color.Red
                                        ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").ErrorText = "End date of element does not correspond with daily report end date."
                                        ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                                    End If
                                End If
                            End If
                        Case Else
                            ' A malformed previous end is marked on the previous row's DateTo.
                            ' This is the only way a row that is not last gets its DateTo marked,
                            ' since a row's own end is checked only when it is the last row.
                            If iLeftDRItemPreviousToLength <> 24 Then
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow - 1).Cells("DateTo").Style.BackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow - 1).Cells("DateTo").Style.SelectionBackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow - 1).Cells("DateTo").ErrorText = "Improper hour."
                                ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                            End If
                            If iLeftDRItemFromLength <> 24 Then
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").Style.BackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").Style.SelectionBackColor = Color.Red
                                ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateFrom").ErrorText = "Improper hour."
                                ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                            End If
                            ' Unlike the first-row fallback, this path still compares the last
                            ' row's end with the header end when both lengths allow it.
                            If iRow = ctrlDRHader.dbgGeneralOverview.Rows.Count - 1 Then
                                If iLeftDRItemToLength <> 24 Then
                                    'left time
                                    ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.BackColor = Color.Red
                                    ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.SelectionBackColor = Color.Red
                                    ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").ErrorText = "Improper hour."
                                    ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                                ElseIf iRightDRHeaderDateToLength <> 24 Then
                                    'right time
                                    ctrlDRHader.lblToUTC.BackColor = Color.Red
                                Else
                                    Dim timeEndDRItem As Date = .Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).DateEnd.AddHours(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourEnd.Substring(0, 2)).AddMinutes(.Item(ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells(0).Value.ToString).HourEnd.Substring(3, 2))
                                    Dim timeEndDRHeader As Date = DailyReport.DRHeader.DateDREnd.AddHours(DailyReport.DRHeader.HourTo.Substring(0, 2)).AddMinutes(DailyReport.DRHeader.HourTo.Substring(3, 2))
                                    If timeEndDRItem > timeEndDRHeader Then
                                        ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.BackColor = Color.Red
                                        ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").Style.SelectionBackColor = Color.Red
                                        ctrlDRHader.dbgGeneralOverview.Rows(iRow).Cells("DateTo").ErrorText = "End date of element does not correspond with daily report end date."
                                        ctrlDRHader.dbgGeneralOverview.Tag = "Error"
                                    End If
                                End If
                            End If
                    End Select
                End If

            Next

        End With
    End Sub

    ''' <summary>
    ''' Checks each port item control and overwrites its displayed DWT carried with the value from
    ''' funSetDWTCarried when the two differ by more than 50. It reads and writes only label text on
    ''' the item controls.
    ''' </summary>
    Public Sub SetDWTCarried()

        Dim DRDWTCarried As Single = 0
        Dim DRDWTCarriedCalculated As Single = 0
        ' Item controls are found by the "DRI" tag among the same scroll panel's controls that
        ' hold the header control tagged "DR".
        For Each ctrl As Control In scrolDailyReport.Controls
            If ctrl.Tag Is "DRI" Then
                With CType(ctrl, ctrlDRItem)
                    ' Items whose cargo-on-board label reads zero are skipped. Because And does
                    ' not short-circuit, the cargo label is converted with CSng for every DRI
                    ' control, including non-port ones.
                    If .DRIType = "Port" And Not CSng(CType(ctrl, ctrlDRItem).lblCOTotalCargoOnBoard.Text) = 0 Then
                        ' The displayed value is rounded to one decimal before the comparison;
                        ' e.g. 1234.56 becomes 1234.6.
                        DRDWTCarried = Math.Round(CSng(CType(ctrl, ctrlDRItem).lblCODWTCarried.Text), 1)
                        ' The draft passed in is the mean of the forward and aft drafts, e.g. 8.0
                        ' and 9.0 give 8.5. The dates come from modCom.StringToDate on the begin
                        ' and end labels, and the UTC labels are passed as text.
                        DRDWTCarriedCalculated = funSetDWTCarried(modCom.StringToDate(CType(ctrl, ctrlDRItem).lblMADateBegin.Text), modCom.StringToDate(CType(ctrl, ctrlDRItem).lblMADateEnd.Text), CType(ctrl, ctrlDRItem).lblMAFromUTC.Text, CType(ctrl, ctrlDRItem).lblMAToUTC.Text, (CSng(CType(ctrl, ctrlDRItem).lblCODraftFWD.Text) + CSng(CType(ctrl, ctrlDRItem).lblCODraftAFT.Text)) / 2, CSng(CType(ctrl, ctrlDRItem).lblCOWaterDensity.Text))
                        ' A result of -1 is treated as no calculated value and leaves the label
                        ' unchanged. Otherwise only differences above 50 replace it: displayed
                        ' 1234.6 against calculated 1300 differ by 65.4, so the label takes the
                        ' calculated value, while a calculated 1270 (difference 35.4) would leave
                        ' it unchanged.
                        If DRDWTCarriedCalculated <> -1 And Math.Abs(DRDWTCarried - DRDWTCarriedCalculated) > 50 Then
                            'PORT
                            CType(ctrl, ctrlDRItem).lblCODWTCarried.Text = DRDWTCarriedCalculated.ToString
                        End If
                    End If
                End With
            End If
        Next

    End Sub

End Class
