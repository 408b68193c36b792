' Sums the current daily report's fuel and lubricating-oil quantities and shows them in the grids
' of the header control tagged "DR" on the daily report panel. Fuel quantities are summed per fuel
' name into six sorted lists: one for the overall total and five for consumer groups chosen by
' device name. Those lists then fill the fuel grid one column at a time, with the total pass
' first. Oils are summed per oil name, and the oil grid is rebuilt from the result. The method
' reads the report items twice and changes only the two grids.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports System.Net.Mail
Imports System.Net.Mime
Imports DevExpress.XtraSpellChecker.Parser
Imports System.Data.SqlTypes.SqlString
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraCharts.Native
Imports DevExpress.Office.History
Imports DevExpress.Office.Crypto.DataProtection.Serialization
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tooltip
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.ComponentModel.DataAnnotations
Imports DevExpress.Utils
Imports DevExpress.XtraGauges.Core.Base
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sums fuel quantities per fuel name, in total and per consumer, and writes them into the fuel
    ''' totals grid of the daily report header control. It then sums lubricating oils by name and
    ''' rebuilds the oil totals grid. An empty report leaves the fuel grid's figures at 0 and the
    ''' oil grid empty.
    ''' </summary>
    Private Sub procSetAgregateConsumptions()

        ' MEF holds the sum for each fuel name over every fuel operation of every report item. The
        ' next five lists hold the same sums limited to one consumer group each. Because
        ' SortedList keeps its keys in order, rows appended to the grid come in fuel-name order.
        Dim MEF As New SortedList(Of String, Single)
        Dim MEFM As New SortedList(Of String, Single)
        Dim MEFAE As New SortedList(Of String, Single)
        Dim MEFB As New SortedList(Of String, Single)
        Dim MEFI As New SortedList(Of String, Single)
        Dim MEFOther As New SortedList(Of String, Single)
        ' Keyed by oil name; each value carries the summed quantity plus the group and description
        ' of the first operation seen for that name.
        Dim OilsOperations As New SortedList(Of String, modCls.clsOilsTotals)
        ' Set only by the search below, and every grid step that follows reads through it, so the
        ' panel must hold a control tagged "DR" before this runs.
        Dim ctrOp As ctrlDRHeader

        MEF.Clear()
        MEFM.Clear()
        MEFAE.Clear()
        MEFB.Clear()
        MEFI.Clear()
        MEFOther.Clear()

        ' Only the panel's direct children are checked; if more than one carries the tag, the last
        ' one in Controls order is the one used.
        For Each ctr As Control In scrolDailyReport.Controls
            If ctr.Tag Is "DR" Then
                ctrOp = ctr
            End If
        Next

        ' Each entry is a key/value pair whose value holds that item's fuel and oil operations.
        Dim DRItems = DailyReport.DRItems.DRItemsCollection

        Dim DRItem As KeyValuePair(Of String, clsDRItem)
        Dim FuelOper As KeyValuePair(Of String, clsDRFuelOperation)

        For t As Integer = 0 To DRItems.Count - 1

            DRItem = DRItems.ElementAt(t)

            ' Every fuel operation adds to MEF whatever its device, so a device outside the five
            ' groups below, for example one named "Pump", counts only in the total column.
            For k As Integer = 0 To DRItem.Value.FuelsOperations.FuelsOperations.Count - 1

                ' The first time a fuel name appears it is added with its quantity; later
                ' appearances add to it. Example: HFO 10.5 on "ME1" and HFO 2.0 on "AE2" give
                ' MEF("HFO") = 12.5, MEFM("HFO") = 10.5 and MEFAE("HFO") = 2.0.
                If Not MEF.ContainsKey(DRItem.Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) Then
                    MEF.Add(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName,
                            DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity)
                Else
                    MEF(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) += DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity
                End If

                ' The "ME" and "AE" groups match on the first two characters of the device name,
                ' so "ME1" and "ME2" both go to MEFM. Substring(0, 2) needs a device name at least
                ' two characters long.
                If DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.DeviceName.Substring(0, 2) = "ME" Then
                    If Not MEFM.ContainsKey(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) Then
                        MEFM.Add(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName,
                                    DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity)
                    Else
                        MEFM(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) += DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity
                    End If
                End If

                If DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.DeviceName.Substring(0, 2) = "AE" Then
                    If Not MEFAE.ContainsKey(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) Then
                        MEFAE.Add(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName,
                                    DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity)
                    Else
                        MEFAE(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) += DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity
                    End If
                End If

                ' Boiler, Incinerator and Other match the whole device name exactly, not just a
                ' prefix.
                If DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.DeviceName = "Boiler" Then
                    If Not MEFB.ContainsKey(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) Then
                        MEFB.Add(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName,
                            DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity)
                    Else
                        MEFB(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) += DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity
                    End If
                End If

                If DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.DeviceName = "Incinerator" Then
                    If Not MEFI.ContainsKey(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) Then
                        MEFI.Add(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName,
                            DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity)
                    Else
                        MEFI(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) += DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity
                    End If
                End If

                If DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.DeviceName = "Other" Then
                    If Not MEFOther.ContainsKey(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) Then
                        MEFOther.Add(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName,
                            DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity)
                    Else
                        MEFOther(DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.FuelName) += DRItems.ElementAt(t).Value.FuelsOperations.FuelsOperations.ElementAt(k).Value.Quantity
                    End If

                End If

            Next

        Next

        ' Drops only the local reference; the report's collection is untouched and is read again
        ' below for the oils.
        DRItems = Nothing

        Dim Existe As Boolean
        Dim QtaFuelTotal As KeyValuePair(Of String, Single)

        ' The fuel grid is updated in place, not cleared. Rows and cell colours from earlier calls
        ' persist, and a hidden row is shown again once its fuel has a total here. Figures from
        ' earlier calls are set back to 0 first, so a fuel or consumer no longer in the report
        ' shows 0 and not its old total; cells left empty stay empty.
        For Each oFuelRow As DataGridViewRow In ctrOp.dbgFuelTotal.Rows
            ' Column 0 holds the fuel name and is skipped; every later column holds a figure.
            For z As Integer = 1 To ctrOp.dbgFuelTotal.Columns.Count - 1
                If oFuelRow.Cells(z).Value IsNot Nothing AndAlso oFuelRow.Cells(z).Value.ToString <> "" Then
                    ' FormatNumber(0, 1) gives "0.0" where the current culture uses a point as
                    ' decimal separator.
                    oFuelRow.Cells(z).Value = FormatNumber(0, 1).ToString
                End If
            Next
        Next
        ' Across the six passes the columns are 1 total, 2 "ME", 3 "AE", 4 Boiler, 5 Incinerator
        ' and 6 Other. The total pass runs first and gives every fuel in the report a row, because
        ' each consumer list's keys are also keys of MEF.
        For x As Integer = 0 To MEF.Count - 1

            Existe = False
            For f As Integer = 0 To ctrOp.dbgFuelTotal.Rows.Count - 1

                ' Rows are matched by the text in column 0, and every matching row is written, not
                ' only the first one found.
                If ctrOp.dbgFuelTotal.Rows(f).Cells(0).Value.ToString = MEF.ElementAt(x).Key Then
                    Existe = True
                    QtaFuelTotal = MEF.ElementAt(x)
                    If ctrOp.dbgFuelTotal.Rows(f).Visible Then
                        ' FormatNumber rounds to one decimal place and uses the current culture's
                        ' grouping, so 1234.56 becomes "1,234.6" under en-US.
                        ctrOp.dbgFuelTotal.Rows(f).Cells(1).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    Else
                        ctrOp.dbgFuelTotal.Rows(f).Visible = True
                        ctrOp.dbgFuelTotal.Rows(f).Cells(1).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    End If
                End If

            Next

            If Not Existe Then
                ' A new row gets only the name and total. Rows.Add returns its index, which is
                ' used to shade the consumer columns from 2 onward; later passes write figures
                ' into those cells without changing the shading.
                Dim i As Integer = ctrOp.dbgFuelTotal.Rows.Add(MEF.ElementAt(x).Key, FormatNumber(MEF.ElementAt(x).Value, 1).ToString)
                For z As Integer = 2 To ctrOp.dbgFuelTotal.Columns.Count - 1
                    ctrOp.dbgFuelTotal.Rows(i).Cells(z).Style.BackColor = Color.WhiteSmoke
                Next
            End If

        Next

        ' "ME" pass: fills column 2 of the fuel's row and shows the row again if it was hidden.
        For x As Integer = 0 To MEFM.Count - 1

            Existe = False
            For f As Integer = 0 To ctrOp.dbgFuelTotal.Rows.Count - 1

                If ctrOp.dbgFuelTotal.Rows(f).Cells(0).Value.ToString = MEFM.ElementAt(x).Key Then
                    Existe = True
                    QtaFuelTotal = MEFM.ElementAt(x)
                    If ctrOp.dbgFuelTotal.Rows(f).Visible Then
                        ctrOp.dbgFuelTotal.Rows(f).Cells(2).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    Else
                        ctrOp.dbgFuelTotal.Rows(f).Visible = True
                        ctrOp.dbgFuelTotal.Rows(f).Cells(2).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    End If
                End If

            Next

            If Not Existe Then
                ' When no row matches, the added row has blanks up to this pass's column. All
                ' consumer cells are shaded, then this column alone is set back to White.
                Dim i As Integer = ctrOp.dbgFuelTotal.Rows.Add(MEFM.ElementAt(x).Key, "", FormatNumber(MEFM.ElementAt(x).Value, 1).ToString)
                For z As Integer = 2 To ctrOp.dbgFuelTotal.Columns.Count - 1
                    ctrOp.dbgFuelTotal.Rows(i).Cells(z).Style.BackColor = Color.WhiteSmoke
                Next
                ctrOp.dbgFuelTotal.Rows(i).Cells(2).Style.BackColor = Color.White
            End If

        Next

        ' "AE" pass, column 3. It uses the same match, reveal and add steps as the "ME" pass.
        For x As Integer = 0 To MEFAE.Count - 1

            Existe = False
            For f As Integer = 0 To ctrOp.dbgFuelTotal.Rows.Count - 1

                If ctrOp.dbgFuelTotal.Rows(f).Cells(0).Value.ToString = MEFAE.ElementAt(x).Key Then
                    Existe = True
                    QtaFuelTotal = MEFAE.ElementAt(x)
                    If ctrOp.dbgFuelTotal.Rows(f).Visible Then
                        ctrOp.dbgFuelTotal.Rows(f).Cells(3).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    Else
                        ctrOp.dbgFuelTotal.Rows(f).Visible = True
                        ctrOp.dbgFuelTotal.Rows(f).Cells(3).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    End If
                End If

            Next

            If Not Existe Then
                Dim i As Integer = ctrOp.dbgFuelTotal.Rows.Add(MEFAE.ElementAt(x).Key, "", "", FormatNumber(MEFAE.ElementAt(x).Value, 1).ToString)
                For z As Integer = 2 To ctrOp.dbgFuelTotal.Columns.Count - 1
                    ctrOp.dbgFuelTotal.Rows(i).Cells(z).Style.BackColor = Color.WhiteSmoke
                Next
                ctrOp.dbgFuelTotal.Rows(i).Cells(3).Style.BackColor = Color.White
            End If

        Next

        ' Boiler pass, column 4. The added row carries three blanks before the figure.
        For x As Integer = 0 To MEFB.Count - 1

            Existe = False
            For f As Integer = 0 To ctrOp.dbgFuelTotal.Rows.Count - 1

                If ctrOp.dbgFuelTotal.Rows(f).Cells(0).Value.ToString = MEFB.ElementAt(x).Key Then
                    Existe = True
                    QtaFuelTotal = MEFB.ElementAt(x)
                    If ctrOp.dbgFuelTotal.Rows(f).Visible Then
                        ctrOp.dbgFuelTotal.Rows(f).Cells(4).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    Else
                        ctrOp.dbgFuelTotal.Rows(f).Visible = True
                        ctrOp.dbgFuelTotal.Rows(f).Cells(4).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    End If


                End If

            Next

            If Not Existe Then
                Dim i As Integer = ctrOp.dbgFuelTotal.Rows.Add(MEFB.ElementAt(x).Key, "", "", "", FormatNumber(MEFB.ElementAt(x).Value, 1).ToString)
                For z As Integer = 2 To ctrOp.dbgFuelTotal.Columns.Count - 1
                    ctrOp.dbgFuelTotal.Rows(i).Cells(z).Style.BackColor = Color.WhiteSmoke
                Next
                ctrOp.dbgFuelTotal.Rows(i).Cells(4).Style.BackColor = Color.White
            End If

        Next

        ' Incinerator pass, column 5.
        For x As Integer = 0 To MEFI.Count - 1

            Existe = False
            For f As Integer = 0 To ctrOp.dbgFuelTotal.Rows.Count - 1

                If ctrOp.dbgFuelTotal.Rows(f).Cells(0).Value.ToString = MEFI.ElementAt(x).Key Then
                    Existe = True
                    QtaFuelTotal = MEFI.ElementAt(x)
                    If ctrOp.dbgFuelTotal.Rows(f).Visible Then
                        ctrOp.dbgFuelTotal.Rows(f).Cells(5).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    Else
                        ctrOp.dbgFuelTotal.Rows(f).Visible = True
                        ctrOp.dbgFuelTotal.Rows(f).Cells(5).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    End If


                End If

            Next

            If Not Existe Then
                Dim i As Integer = ctrOp.dbgFuelTotal.Rows.Add(MEFI.ElementAt(x).Key, "", "", "", "", FormatNumber(MEFI.ElementAt(x).Value, 1).ToString)
                For z As Integer = 2 To ctrOp.dbgFuelTotal.Columns.Count - 1
                    ctrOp.dbgFuelTotal.Rows(i).Cells(z).Style.BackColor = Color.WhiteSmoke
                Next
                ctrOp.dbgFuelTotal.Rows(i).Cells(5).Style.BackColor = Color.White
            End If

        Next

        ' Other pass, column 6. Its Add call passes seven values, filling columns 0 through 6.
        For x As Integer = 0 To MEFOther.Count - 1

            Existe = False
            For f As Integer = 0 To ctrOp.dbgFuelTotal.Rows.Count - 1

                If ctrOp.dbgFuelTotal.Rows(f).Cells(0).Value.ToString = MEFOther.ElementAt(x).Key Then
                    Existe = True
                    QtaFuelTotal = MEFOther.ElementAt(x)
                    If ctrOp.dbgFuelTotal.Rows(f).Visible Then
                        ctrOp.dbgFuelTotal.Rows(f).Cells(6).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    Else
                        ctrOp.dbgFuelTotal.Rows(f).Visible = True
                        ctrOp.dbgFuelTotal.Rows(f).Cells(6).Value = FormatNumber(QtaFuelTotal.Value, 1).ToString
                    End If

                End If

            Next

            If Not Existe Then
                Dim i As Integer = ctrOp.dbgFuelTotal.Rows.Add(MEFOther.ElementAt(x).Key, "", "", "", "", "", FormatNumber(MEFOther.ElementAt(x).Value, 1).ToString)
                For z As Integer = 2 To ctrOp.dbgFuelTotal.Columns.Count - 1
                    ctrOp.dbgFuelTotal.Rows(i).Cells(z).Style.BackColor = Color.WhiteSmoke
                Next
                ctrOp.dbgFuelTotal.Rows(i).Cells(6).Style.BackColor = Color.White
            End If

        Next

        ' Second walk over the same items, this time over their oil operations.
        DRItems = DailyReport.DRItems.DRItemsCollection

        For t As Integer = 0 To DRItems.Count - 1

            DRItem = DRItems.ElementAt(t)

            For k As Integer = 0 To DRItem.Value.OilsOperations.OilsOperations.Count - 1

                ' The first operation for an oil name fixes the group and description shown for
                ' it. Later ones with that name only add quantity. Example: oil A at 20 and then
                ' at 15 gives 35.0, with the first operation's group.
                If Not OilsOperations.ContainsKey(DRItem.Value.OilsOperations.OilsOperations.ElementAt(k).Value.OilName) Then
                    OilsOperations.Add(DRItem.Value.OilsOperations.OilsOperations.ElementAt(k).Value.OilName,
                                       New modCls.clsOilsTotals(DRItem.Value.OilsOperations.OilsOperations.ElementAt(k).Value.OilName,
                                                                DRItem.Value.OilsOperations.OilsOperations.ElementAt(k).Value.Quantity,
                                                                DRItem.Value.OilsOperations.OilsOperations.ElementAt(k).Value.OilGroup,
                                                                DRItem.Value.OilsOperations.OilsOperations.ElementAt(k).Value.OilDescription))
                Else

                    With OilsOperations(DRItem.Value.OilsOperations.OilsOperations.ElementAt(k).Value.OilName)
                        .Quantity += DRItem.Value.OilsOperations.OilsOperations.ElementAt(k).Value.Quantity
                    End With
                End If

            Next

        Next

        ' Unlike the fuel grid, the oil grid is emptied and rebuilt each time. Oils no longer in
        ' the report disappear, and rows follow the sorted key order.
        ctrOp.dbgOilTotal.Rows.Clear()

        For k As Integer = 0 To OilsOperations.Count - 1

            ' The four values fill the name, the one-decimal total, the group and the description,
            ' in that column order.
            ctrOp.dbgOilTotal.Rows.Add(OilsOperations.ElementAt(k).Key,
                                       FormatNumber(OilsOperations.ElementAt(k).Value.Quantity, 1).ToString,
                                       OilsOperations.ElementAt(k).Value.OilGroup, OilsOperations.ElementAt(k).Value.OilDescription)

        Next

        ' Drops the local reference only; the collection stays with the report.
        DRItems = Nothing
    End Sub


End Class
