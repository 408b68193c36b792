' Fills an emissions table in a DevExpress report from a list of ETS items, one table row per
' item. The first item is written into a row of cells built in the designer. Each later item gets
' a 19-cell row built in code and appended to tabEmissionRows, so the columns of the generated
' rows must line up with the designer row. Per-fuel consumption and CO2 values are divided by 1000
' and rounded to three decimals. The two totals are not computed here: the caller passes them in
' and they are written once after the loop.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

Public Class repETSReportSub

    ''' <summary>
    ''' Builds only the designer layout, so every cell keeps its design-time text.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The list must not be null, since its Count is read at once. If the list is empty the loop is
    ''' skipped: the designer row keeps its design-time text and only the two total cells are
    ''' filled.
    ''' </summary>
    Public Sub New(ETSReportItemsListOnHire As clsETSReportItemList, CO2EmitedSummary As Double, CO2EmitedUnderEUASummary As Double)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' BaseFont is one Font object shared by every generated cell instead of one per cell.
        Dim BaseFont As System.Drawing.Font
        Dim BaseFontBold As System.Drawing.Font

        BaseFont = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular)
        BaseFontBold = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)

        ' An index loop is used because index 0 is the only case that reuses the designer row.
        For k As Integer = 0 To ETSReportItemsListOnHire.Count - 1
            Dim ETSItem As clsETSReportItem = ETSReportItemsListOnHire.Item(k)
            ' The first item fills the existing cells, so it takes its layout and styling from the
            ' designer rather than from the settings applied below.
            If k = 0 Then
                tabcellPortSea.Text = ETSItem.EventDescription
                ' The date is formatted with the current culture's short date pattern and joined
                ' to the time text with a single space.
                tabcellDateFrom.Text = ETSItem.DateInitial.ToShortDateString + " " + ETSItem.TimeInitial
                tabcellDateTo.Text = ETSItem.DateFinal.ToShortDateString + " " + ETSItem.TimeFinal
                tabcellPortCode.Text = ETSItem.VoyageRelationPortStayDescription
                tabcellRelation.Text = ETSItem.VoyageRelationPortStay
                tabcellInclusion.Text = ETSItem.InclusionVoyageRelation.ToString
                ' Math.Round returns a Double that is implicitly converted to text, so trailing
                ' zeros are dropped. For example, 12345.6 / 1000 = 12.3456, which rounds to
                ' 12.346, while 2000 / 1000 shows as "2".
                tabcellHFOEmission.Text = Math.Round(ETSItem.HFOConsumed / 1000, 3)
                tabcellHFO_EF.Text = Math.Round(ETSItem.HFOEF, 3)
                tabcellHFO_CO2.Text = Math.Round(ETSItem.HFOCO2Emited / 1000, 3)
                tabcellLFOEmission.Text = Math.Round(ETSItem.LFOConsumed / 1000, 3)
                tabcellLFO_EF.Text = Math.Round(ETSItem.LFOEF, 3)
                tabcellLFO_CO2.Text = Math.Round(ETSItem.LFOCO2Emited / 1000, 3)
                tabcellMGOEmission.Text = Math.Round(ETSItem.MGOConsumed / 1000, 3)
                tabcellMGO_EF.Text = Math.Round(ETSItem.MGOEF, 3)
                tabcellMGO_CO2.Text = Math.Round(ETSItem.MGOCO2Emited / 1000, 3)
                tabcellCO2EmissionTotal.Text = Math.Round(ETSItem.CO2Emited, 3)
                ' The fraction is scaled to a percentage and converted to Single before the sign
                ' is added, so 0.5 shows as "50%". No rounding is applied here, unlike the
                ' reduction column.
                tabcellPhaseInScope.Text = CSng(ETSItem.PhaseInScope * 100) & "%"
                ' Shows the complement of the factor, rounded to a whole number. For example, a
                ' ReductionFactor of 0.95 gives 100 - 95 = 5 and shows "5%", and a factor of 1
                ' shows "0%".
                tabcellIceClassReduction.Text = Math.Round((CSng(100) - CSng(ETSItem.ReductionFactor * 100)), 0) & "%"
                tabcellEmmisionOnHireSummary.Text = Math.Round(ETSItem.CO2EmitedUnderEUA, 3)
            Else
                ' Each item after the first gets a fresh row, which is filled completely before it
                ' is added to the table.
                Dim ETSrow As New XRTableRow
                ' Indices 0 to 18 give 19 cells in the same column order as the designer row.
                ' Their widths add up to 2790, so a change to one width shifts every column after
                ' it unless the designer layout changes to match.
                For i As Integer = 0 To 18

                    ' The cell is added before the index checks so that Cells(i) exists when the
                    ' matching block configures it.
                    ETSrow.Cells.Add(New XRTableCell)
                    If i = 0 Then 'Port name / sea passage 
                        ETSrow.Cells(i).WidthF = 225
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleLeft
                        ETSrow.Cells(i).Font = BaseFont
                        ' Every generated cell gets right, bottom and left borders only, never a
                        ' top border.
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = ETSItem.EventDescription
                    End If
                    If i = 1 Then 'Date From
                        ETSrow.Cells(i).WidthF = 160
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = ETSItem.DateInitial.ToShortDateString + " " + ETSItem.TimeInitial
                    End If
                    If i = 2 Then 'Date To
                        ETSrow.Cells(i).WidthF = 160
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = ETSItem.DateFinal.ToShortDateString + " " + ETSItem.TimeFinal
                    End If
                    If i = 3 Then 'Port Code
                        ETSrow.Cells(i).WidthF = 165
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = ETSItem.VoyageRelationPortStayDescription
                    End If
                    If i = 4 Then 'Relation
                        ETSrow.Cells(i).WidthF = 140
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = ETSItem.VoyageRelationPortStay
                    End If
                    If i = 5 Then 'Inclusion
                        ETSrow.Cells(i).WidthF = 140
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = ETSItem.InclusionVoyageRelation.ToString
                    End If
                    If i = 6 Then 'HFO Emited
                        ETSrow.Cells(i).WidthF = 125
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        ' Same derivation as the first row: the value is divided by 1000, rounded
                        ' to three decimals and converted to text.
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.HFOConsumed / 1000, 3)
                    End If
                    If i = 7 Then 'HFO EF
                        ETSrow.Cells(i).WidthF = 90
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.HFOEF, 3)
                    End If
                    ' HFO CO2 column, scaled by 1000 in the same way as the consumption column
                    ' before it.
                    If i = 8 Then
                        ETSrow.Cells(i).WidthF = 150
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.HFOCO2Emited / 1000, 3)
                    End If
                    If i = 9 Then 'LFO Emited
                        ETSrow.Cells(i).WidthF = 125
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.LFOConsumed / 1000, 3)
                    End If
                    If i = 10 Then 'LFO EF
                        ETSrow.Cells(i).WidthF = 90
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.LFOEF, 3)
                    End If
                    ' LFO CO2 column, scaled by 1000 like the HFO CO2 column.
                    If i = 11 Then
                        ETSrow.Cells(i).WidthF = 150
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.LFOCO2Emited / 1000, 3)
                    End If
                    If i = 12 Then 'MGO Emited
                        ETSrow.Cells(i).WidthF = 125
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.MGOConsumed / 1000, 3)
                    End If
                    If i = 13 Then 'MGO EF
                        ETSrow.Cells(i).WidthF = 90
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.MGOEF, 3)
                    End If
                    ' MGO CO2 column, scaled by 1000 like the other fuel CO2 columns.
                    If i = 14 Then
                        ETSrow.Cells(i).WidthF = 150
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.MGOCO2Emited / 1000, 3)
                    End If
                    ' The total CO2 is rounded but not divided by 1000, unlike the per-fuel CO2
                    ' columns, and the same rule holds for the first row.
                    If i = 15 Then 'Summary CO2 Emited
                        ETSrow.Cells(i).WidthF = 200
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.CO2Emited, 3)
                    End If
                    If i = 16 Then 'Scope
                        ETSrow.Cells(i).WidthF = 145
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        ' The same percentage rule as the first row, so all rows are formatted the
                        ' same way.
                        CType(ETSrow.Cells(i), XRTableCell).Text = CSng(ETSItem.PhaseInScope * 100) & "%"
                    End If
                    If i = 17 Then 'Reduction
                        ETSrow.Cells(i).WidthF = 160
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        ' The same complement calculation as the first row. For example, a factor
                        ' of 0.9 shows "10%".
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round((CSng(100) - CSng(ETSItem.ReductionFactor * 100)), 0) & "%"
                    End If
                    If i = 18 Then 'CO2 to be surrendered
                        ETSrow.Cells(i).WidthF = 200
                        ETSrow.Cells(i).TextAlignment = TextAlignment.MiddleCenter
                        ETSrow.Cells(i).Font = BaseFont
                        ETSrow.Cells(i).Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                        ' Last column, matching the final cell of the designer row.
                        CType(ETSrow.Cells(i), XRTableCell).Text = Math.Round(ETSItem.CO2EmitedUnderEUA, 3)
                    End If
                Next
                ' The row is appended at the end of tabEmissionRows, so the rows appear in list
                ' order.
                tabEmissionRows.Rows.Add(ETSrow)
            End If
        Next

        ' The total uses the "N3" format, which always shows three decimals and group separators
        ' in the current culture. For example, 1234.5 becomes "1,234.500" under an English
        ' culture, while the row cells show rounded values without padding.
        tabcellConsumptionSummary.Text = CO2EmitedSummary.ToString("N3")
        ' The EUA total is formatted the same way. It is the value passed in by the caller, not a
        ' sum of the CO2EmitedUnderEUA values shown in the rows.
        tabcellConsumptionForEUASummary.Text = CO2EmitedUnderEUASummary.ToString("N3")
        ' The bold font is disposed before the constructor returns.
        BaseFontBold.Dispose()
    End Sub

End Class
