' Builds the operating-report recap as an Excel workbook through late-bound COM automation, then
' opens it for viewing. The single function copies a template workbook to an output file named
' after the selected range. It writes a header block from the dialog's checkboxes and combos, then
' lays out two matching tables, export ports and import ports. Each table has a three-row column
' header, one row per port and a summary row of per-cargo totals. The row counter i and column
' counter cntCX carry the position from one table to the next, so where the import table starts
' depends on how many export rows were written.
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO
 
Partial Public Class dlgDROperatingReport
    Inherits XtraForm

    ''' <summary>
    ''' Returns 1 after the workbook is saved and handed to the shell, and 0 when an exception
    ''' reaches the outer Catch. Errors inside the two summary blocks are swallowed there and do not
    ''' change the result. Reads form state and the OperatingReport object, whose export and import
    ''' item lists must already be filled; nothing in this function fills them. Form state here
    ''' means the three selection checkboxes, their From/To combos, the stored From/To strings,
    ''' radgroupCargo and the date fields.
    ''' </summary>
    Private Function funExportToExcel() As Integer
        'declare excel variables
        Dim objExcel As Object                 'pointer to excel
        ' Workbook and worksheet are held as Object, so every Excel member used below is resolved
        ' at run time. A misspelt member only fails when its line runs, inside the Try.
        Dim objWorkbook As Object           'pointer current workbook
        Dim objWorksheetDataSheet As Object 'pointer to DataSheet
        ' The template is the index-2 entry of the vessel path collection plus a fixed file name.
        ' It is opened read-only and never written, because SaveAs points the workbook at the
        ' output path before anything is changed.
        Dim strTemplateFile As String = Vessel.VesselPaths.VesselPathCollection.Item(2).Path & "xl_OperateRepRecap.rep"  'workbook Template for the report
        Dim strExcelFilePath As String = "" 'workbook file path
        ' These hold A1-style addresses built in the column Select blocks. FirstCX and SecondCX
        ' are the cells written in the current column, and RangeCX keeps row i of the last header
        ' column so the Cargo title can be merged from F to it.
        Dim strRangeFirstCX As String
        Dim strRangeSecondCX As String
        Dim strRangeCX As String
        ' i is the current worksheet row and runs on from the export table into the import table;
        ' j and the inner k index ports and cargos.
        Dim i, j As Integer
        ' cntCX is a column number: in every Select below 6 maps to F and 26 to Z, which gives
        ' room for at most 21 cargo columns.
        Dim cntCX As Integer
        ' Starts as an empty list, so the header loops add no cargo columns when both item lists
        ' are empty. Otherwise it is replaced by the CargosCollection of a first item, which
        ' supplies the cargo names and units for the column header.
        Dim DRCargoCollection As New SortedList(Of String, clsDRCargoUnitQuantity)

        ' Only used to pick the first entry of an item list when choosing which cargo set heads a
        ' table.
        Dim kvpOperItem As KeyValuePair(Of String, clsOperatingReportItem)

        ' The output file name is chosen by four checks in order, and each later match overwrites
        ' the earlier one. The date-range name applies only when no box is checked; after it come
        ' the daily-report, owner-voyage and charterer-voyage ranges, so with several boxes
        ' checked and filled the charterer range names the file. A checked box whose From or To
        ' combo text is blank assigns nothing, which leaves the path empty unless another check
        ' matched.
        If chkACChartererVoyageNo.Checked = False And chkACOwnerVoyageNo.Checked = False And chkACDRNumbers.Checked = False Then
            ' Every output goes to the index-5 path entry. Year, month, day and hour are written
            ' with plain ToString, so they have no fixed width (hour 9 gives 9), while each minute
            ' goes through NumExtender with 2; the start and end parts are joined by _to_.
            strExcelFilePath = Vessel.VesselPaths.VesselPathCollection.Item(5).Path & "OperateRepRecap" & "_" & Vessel.VesselName & "_" & datInitialDateTime.Year.ToString & "-" & datInitialDateTime.Month.ToString & "-" & datInitialDateTime.Day.ToString & "_" & datInitialDateTime.Hour.ToString & "-" & NumExtender(datInitialDateTime.Minute.ToString, 2) & "_to_" & datFinalDateTime.Year.ToString & "-" & datFinalDateTime.Month.ToString & "-" & datFinalDateTime.Day.ToString & "_" & datFinalDateTime.Hour.ToString & "-" & NumExtender(datFinalDateTime.Minute.ToString, 2) & ".xls"
        End If
        If chkACDRNumbers.Checked = True And cmbFromDRNumber.Text <> "" And cmbToDRNumber.Text <> "" Then
            ' Range names use the combo texts exactly as shown, so whatever characters they
            ' contain become part of the file name.
            strExcelFilePath = Vessel.VesselPaths.VesselPathCollection.Item(5).Path & "OperateRepRecap" & "_" & Vessel.VesselName & "_" & cmbFromDRNumber.Text & "_to_" & cmbToDRNumber.Text & ".xls"
        End If
        If chkACOwnerVoyageNo.Checked = True And cmbFromOVNumber.Text <> "" And cmbToOVNumber.Text <> "" Then
            strExcelFilePath = Vessel.VesselPaths.VesselPathCollection.Item(5).Path & "OperateRepRecap" & "_" & Vessel.VesselName & "_" & cmbFromOVNumber.Text & "_to_" & cmbToOVNumber.Text & ".xls"
        End If
        ' Checked last, so a filled charterer range takes precedence over the daily-report and
        ' owner ranges.
        If chkACChartererVoyageNo.Checked = True And cmbFromCVNumber.Text <> "" And cmbToCVNumber.Text <> "" Then
            strExcelFilePath = Vessel.VesselPaths.VesselPathCollection.Item(5).Path & "OperateRepRecap" & "_" & Vessel.VesselName & "_" & cmbFromCVNumber.Text & "_to_" & cmbToCVNumber.Text & ".xls"
        End If


        Try

            ' CreateObject starts a new Excel instance by its ProgID. If this throws, the outer
            ' Catch runs while objExcel is still Nothing.
            objExcel = CreateObject("Excel.Application")
            ' The third argument of Workbooks.Open is ReadOnly, so the template file is opened
            ' without write access.
            objWorkbook = objExcel.Workbooks.Open(strTemplateFile, , True)
            ' SaveAs immediately rebinds the open workbook to the output path. The later save
            ' therefore writes there, and the template keeps its original content.
            objWorkbook.SaveAs(strExcelFilePath)
            ' All cells below go to the first worksheet. Template formatting and any cells not
            ' written here stay as the template has them.
            objWorksheetDataSheet = objWorkbook.Worksheets(1)


            ' Vessel name and prefix go into fixed cells of the template's header area.
            objWorksheetDataSheet.Range("B1").Value = Vessel.VesselName
            objWorksheetDataSheet.Range("D1").Value = Vessel.VesselPrefix

            ' The period shown comes from datDateBegin and datDateEnd, not from the
            ' datInitialDateTime and datFinalDateTime pair used in the file name.
            ' ToShortDateString formats both with the current culture.
            objWorksheetDataSheet.Range("B3").Value = datDateBegin.ToShortDateString
            objWorksheetDataSheet.Range("B4").Value = datDateEnd.ToShortDateString

            ' Each selection row shows its From - To range only when its box is checked, and
            ' otherwise a dash. The values come from the stored str fields, not from the combo
            ' texts used for the file name.
            If chkACOwnerVoyageNo.Checked = True Then
                objWorksheetDataSheet.Range("B5").Value = strFromOVNumber & " - " & strToOVNumber
            Else
                ' The leading apostrophe makes Excel store the cell as text, so the sheet shows a
                ' plain dash.
                objWorksheetDataSheet.Range("B5").Value = "'-"
            End If

            If chkACChartererVoyageNo.Checked = True Then
                objWorksheetDataSheet.Range("B6").Value = strFromCVNumber & " - " & strToCVNumber
            Else
                objWorksheetDataSheet.Range("B6").Value = "'-"
            End If

            If chkACDRNumbers.Checked = True Then
                objWorksheetDataSheet.Range("B7").Value = strFromDRNumber & " - " & strToDRNumber
            Else
                objWorksheetDataSheet.Range("B7").Value = "'-"
            End If

            ' Only indices 0 and 1 are handled; any other selection writes nothing to B8.
            Select Case radgroupCargo.SelectedIndex
                Case 0
                    objWorksheetDataSheet.Range("B8").Value = "'Loading"
                Case 1
                    objWorksheetDataSheet.Range("B8").Value = "'Discharging"
            End Select


            ' The title on row 10 and the section heading on row 12 sit at fixed rows; only the
            ' tables below move with i.
            objWorksheetDataSheet.Range("A10").Value = "Cargo export, import recapitulation"
            objWorksheetDataSheet.Range("A10").HorizontalAlignment = 1
            objWorksheetDataSheet.Range("A10").Font.Size = 14
            objWorksheetDataSheet.Range("A10").Font.Bold = True


            ' Operation is matched against L and D only. Any other value writes no heading text
            ' into A12, but the heading formatting and the table are still applied.
            Select Case OperatingReport.Operation
                Case "L"
                    objWorksheetDataSheet.Range("A12").Value = "Cargo loaded in export ports"
                Case "D"
                    objWorksheetDataSheet.Range("A12").Value = "Cargo discharged in export ports"
            End Select

            objWorksheetDataSheet.Range("A12").HorizontalAlignment = 1
            objWorksheetDataSheet.Range("A12").Font.Size = 12
            objWorksheetDataSheet.Range("A12").Font.Bold = True

            ' The first assignments to cntCX and i are overwritten a few lines down; only the
            ' values 13 and 6 take effect.
            cntCX = 0
            strRangeFirstCX = ""
            strRangeSecondCX = ""
            strRangeCX = ""
            i = 0
            ' The export header occupies rows 13 to 15 (i to i+2), and its port rows start at 16
            ' once i is advanced by 3.
            i = 13
            cntCX = 6

            'export
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).Merge()
            ' Every header address is rebuilt from i, so the same block of statements serves any
            ' starting row; the Port label spans all three header rows.
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).Value = "Port"
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).HorizontalAlignment = 1
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).VerticalAlignment = 2
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).BorderAround(ColorIndex:=-4105)

            ' The Date title covers B and C over the first two header rows, with the From and To
            ' labels on the third row beneath it.
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).Merge()
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).Value = "Date"
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).VerticalAlignment = 2
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).BorderAround(ColorIndex:=-4105)


            objWorksheetDataSheet.Range("B" & (i + 2).ToString).Value = "From"
            objWorksheetDataSheet.Range("B" & (i + 2).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("B" & (i + 2).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("B" & (i + 2).ToString).BorderAround(ColorIndex:=-4105)

            objWorksheetDataSheet.Range("C" & (i + 2).ToString).Value = "To"
            objWorksheetDataSheet.Range("C" & (i + 2).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("C" & (i + 2).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("C" & (i + 2).ToString).BorderAround(ColorIndex:=-4105)

            ' The D:E title is written as a dash first and then replaced by the label of each
            ' checked selection box. The checks run in the same order as the file-name checks, so
            ' Charterer voyages wins when several boxes are checked, and the dash stays when none
            ' is.
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Merge()
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Value = "-"
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).VerticalAlignment = 2
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).BorderAround(ColorIndex:=-4105)

            If chkACDRNumbers.Checked = True Then
                objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Value = "Daily reports"
            End If

            If chkACOwnerVoyageNo.Checked = True Then
                objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Value = "Owner voyages"
            End If

            If chkACChartererVoyageNo.Checked = True Then
                objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Value = "Charterer voyages"
            End If


            ' From and To under D and E label the per-row number pairs written for each port.
            objWorksheetDataSheet.Range("D" & (i + 2).ToString).Value = "From"
            objWorksheetDataSheet.Range("D" & (i + 2).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("D" & (i + 2).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("D" & (i + 2).ToString).BorderAround(ColorIndex:=-4105)


            objWorksheetDataSheet.Range("E" & (i + 2).ToString).Value = "To"
            objWorksheetDataSheet.Range("E" & (i + 2).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("E" & (i + 2).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("E" & (i + 2).ToString).BorderAround(ColorIndex:=-4105)

            ' Chooses the cargo set for the export header: the first export item's cargos,
            ' replaced by the first import item's cargos when imports exist. With both lists
            ' non-empty, the export header therefore comes from the import side. Per-port
            ' quantities below line up with it only when every item's CargosCollection holds the
            ' same keys; since these are SortedLists, equal key sets come out in the same order.
            If OperatingReport.OperatingReportItemsExport.Count > 0 Then
                kvpOperItem = OperatingReport.OperatingReportItemsExport.ElementAt(0)
                DRCargoCollection = kvpOperItem.Value.CargosCollection
            End If

            If OperatingReport.OperatingReportItemsImport.Count > 0 Then
                kvpOperItem = OperatingReport.OperatingReportItemsImport.ElementAt(0)
                DRCargoCollection = kvpOperItem.Value.CargosCollection
            End If


            ' Adds one header column per cargo from F onward: the cargo key on row i+1, its unit
            ' on row i+2, while strRangeCX keeps row i of that column. With three cargos the
            ' columns are F, G and H, and strRangeCX ends as H13. A 22nd cargo matches no Case, so
            ' the addresses keep their Z values and that cargo is written over column Z.
            For j = 0 To DRCargoCollection.Count - 1
                Select Case cntCX
                    Case 6 : strRangeFirstCX = "F" & (i + 1).ToString : strRangeSecondCX = "F" & (i + 2).ToString : strRangeCX = "F" & i.ToString
                    Case 7 : strRangeFirstCX = "G" & (i + 1).ToString : strRangeSecondCX = "G" & (i + 2).ToString : strRangeCX = "G" & i.ToString
                    Case 8 : strRangeFirstCX = "H" & (i + 1).ToString : strRangeSecondCX = "H" & (i + 2).ToString : strRangeCX = "H" & i.ToString
                    Case 9 : strRangeFirstCX = "I" & (i + 1).ToString : strRangeSecondCX = "I" & (i + 2).ToString : strRangeCX = "I" & i.ToString
                    Case 10 : strRangeFirstCX = "J" & (i + 1).ToString : strRangeSecondCX = "J" & (i + 2).ToString : strRangeCX = "J" & i.ToString
                    Case 11 : strRangeFirstCX = "K" & (i + 1).ToString : strRangeSecondCX = "K" & (i + 2).ToString : strRangeCX = "K" & i.ToString
                    Case 12 : strRangeFirstCX = "L" & (i + 1).ToString : strRangeSecondCX = "L" & (i + 2).ToString : strRangeCX = "L" & i.ToString
                    Case 13 : strRangeFirstCX = "M" & (i + 1).ToString : strRangeSecondCX = "M" & (i + 2).ToString : strRangeCX = "M" & i.ToString
                    Case 14 : strRangeFirstCX = "N" & (i + 1).ToString : strRangeSecondCX = "N" & (i + 2).ToString : strRangeCX = "N" & i.ToString
                    Case 15 : strRangeFirstCX = "O" & (i + 1).ToString : strRangeSecondCX = "O" & (i + 2).ToString : strRangeCX = "O" & i.ToString
                    Case 16 : strRangeFirstCX = "P" & (i + 1).ToString : strRangeSecondCX = "P" & (i + 2).ToString : strRangeCX = "P" & i.ToString
                    Case 17 : strRangeFirstCX = "Q" & (i + 1).ToString : strRangeSecondCX = "Q" & (i + 2).ToString : strRangeCX = "Q" & i.ToString
                    Case 18 : strRangeFirstCX = "R" & (i + 1).ToString : strRangeSecondCX = "R" & (i + 2).ToString : strRangeCX = "R" & i.ToString
                    Case 19 : strRangeFirstCX = "S" & (i + 1).ToString : strRangeSecondCX = "S" & (i + 2).ToString : strRangeCX = "S" & i.ToString
                    Case 20 : strRangeFirstCX = "T" & (i + 1).ToString : strRangeSecondCX = "T" & (i + 2).ToString : strRangeCX = "T" & i.ToString
                    Case 21 : strRangeFirstCX = "U" & (i + 1).ToString : strRangeSecondCX = "U" & (i + 2).ToString : strRangeCX = "U" & i.ToString
                    Case 22 : strRangeFirstCX = "V" & (i + 1).ToString : strRangeSecondCX = "V" & (i + 2).ToString : strRangeCX = "V" & i.ToString
                    Case 23 : strRangeFirstCX = "W" & (i + 1).ToString : strRangeSecondCX = "W" & (i + 2).ToString : strRangeCX = "W" & i.ToString
                    Case 24 : strRangeFirstCX = "X" & (i + 1).ToString : strRangeSecondCX = "X" & (i + 2).ToString : strRangeCX = "X" & i.ToString
                    Case 25 : strRangeFirstCX = "Y" & (i + 1).ToString : strRangeSecondCX = "Y" & (i + 2).ToString : strRangeCX = "Y" & i.ToString
                    Case 26 : strRangeFirstCX = "Z" & (i + 1).ToString : strRangeSecondCX = "Z" & (i + 2).ToString : strRangeCX = "Z" & i.ToString
                End Select

                ' The SortedList key becomes the column title, so cargo columns appear in key
                ' order, not in the order the cargos were added.
                objWorksheetDataSheet.Range(strRangeFirstCX).Value = DRCargoCollection.ElementAt(j).Key
                objWorksheetDataSheet.Range(strRangeFirstCX).Font.Bold = True
                objWorksheetDataSheet.Range(strRangeFirstCX).Font.Size = 10
                objWorksheetDataSheet.Range(strRangeFirstCX).HorizontalAlignment = 3
                objWorksheetDataSheet.Range(strRangeFirstCX).BorderAround(ColorIndex:=-4105)

                ' The unit row uses the same cell formatting as the name row above it.
                objWorksheetDataSheet.Range(strRangeSecondCX).Value = DRCargoCollection.ElementAt(j).Value.Unit
                objWorksheetDataSheet.Range(strRangeSecondCX).Font.Bold = True
                objWorksheetDataSheet.Range(strRangeSecondCX).Font.Size = 10
                objWorksheetDataSheet.Range(strRangeSecondCX).HorizontalAlignment = 3
                objWorksheetDataSheet.Range(strRangeSecondCX).BorderAround(ColorIndex:=-4105)

                ' Moves to the next column letter for the next cargo.
                cntCX = cntCX + 1
            Next


            ' Merges row i from F to the last cargo column under one Cargo title. strRangeCX is
            ' only assigned inside the loop above, so when no cargo was listed it holds the empty
            ' string set earlier.
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).Merge()
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).Value = "Cargo"
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).Font.Bold = True
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).Font.Size = 10
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).BorderAround(ColorIndex:=-4105)

            ' Skips the three header rows, so i now points at the first port row (16 for the
            ' export table).
            i = i + 3
            ' Writes one row per export item in the list's own order: port name in A, date range
            ' in B and C, then whichever number pair is filled in D and E.
            For j = 0 To OperatingReport.OperatingReportItemsExport.Count - 1
                objWorksheetDataSheet.Range("A" & i.ToString).Value = OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.PortName
                objWorksheetDataSheet.Range("A" & i.ToString).Font.Bold = True
                objWorksheetDataSheet.Range("A" & i.ToString).Font.Size = 10
                objWorksheetDataSheet.Range("A" & i.ToString).HorizontalAlignment = 1
                objWorksheetDataSheet.Range("A" & i.ToString).BorderAround(ColorIndex:=-4105)

                ' Dates are written as short-date strings in the current culture, not as date
                ' values.
                objWorksheetDataSheet.Range("B" & i.ToString).Value = OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.DateFrom.ToShortDateString
                objWorksheetDataSheet.Range("B" & i.ToString).Font.Bold = False
                objWorksheetDataSheet.Range("B" & i.ToString).Font.Size = 10
                objWorksheetDataSheet.Range("B" & i.ToString & "").HorizontalAlignment = 3
                objWorksheetDataSheet.Range("B" & i.ToString).BorderAround(ColorIndex:=-4105)


                objWorksheetDataSheet.Range("C" & i.ToString).Value = OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.DateTo.ToShortDateString
                objWorksheetDataSheet.Range("C" & i.ToString).Font.Bold = False
                objWorksheetDataSheet.Range("C" & i.ToString).Font.Size = 10
                objWorksheetDataSheet.Range("C" & i.ToString).HorizontalAlignment = 3
                objWorksheetDataSheet.Range("C" & i.ToString).BorderAround(ColorIndex:=-4105)

                ' Three pairs may fill D and E: daily-report numbers, owner voyage numbers and
                ' charterer voyage numbers. Each is written only when both its From and To are
                ' non-empty, and a later block overwrites an earlier one, so a row with all three
                ' filled shows the charterer pair. A row with none leaves D and E blank and
                ' without borders.
                If OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.DRNumberTo <> "" Then
                    objWorksheetDataSheet.Range("D" & i.ToString).Value = OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.DRNumberFrom
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("D" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("D" & i.ToString).BorderAround(ColorIndex:=-4105)

                    objWorksheetDataSheet.Range("E" & i.ToString).Value = OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.DRNumberTo
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("E" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("E" & i.ToString).BorderAround(ColorIndex:=-4105)
                End If


                ' Owner voyage numbers replace a daily-report pair written just above when both
                ' are present.
                If OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.OwnerVNTo <> "" Then
                    objWorksheetDataSheet.Range("D" & i.ToString).Value = OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.OwnerVNFrom
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("D" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("D" & i.ToString).BorderAround(ColorIndex:=-4105)


                    objWorksheetDataSheet.Range("E" & i.ToString).Value = OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.OwnerVNTo
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("E" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("E" & i.ToString).BorderAround(ColorIndex:=-4105)
                End If

                ' Charterer voyage numbers are checked last and so have the final say over D and
                ' E.
                If OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.ChartererVNTo <> "" Then
                    objWorksheetDataSheet.Range("D" & i.ToString).Value = OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.ChartererVNFrom
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("D" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("D" & i.ToString).BorderAround(ColorIndex:=-4105)

                    objWorksheetDataSheet.Range("E" & i.ToString).Value = OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.ChartererVNTo
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("E" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("E" & i.ToString).BorderAround(ColorIndex:=-4105)
                End If

                'cargos
                Dim k As Integer = 0
                ' The column counter restarts at F for every port, so quantity k lands in the same
                ' column as header cargo k. Position, not cargo key, decides the column.
                cntCX = 6
                For k = 0 To OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.CargosCollection.Count - 1
                    Select Case cntCX
                        Case 6 : strRangeFirstCX = "F" & i.ToString
                        Case 7 : strRangeFirstCX = "G" & i.ToString
                        Case 8 : strRangeFirstCX = "H" & i.ToString
                        Case 9 : strRangeFirstCX = "I" & i.ToString
                        Case 10 : strRangeFirstCX = "J" & i.ToString
                        Case 11 : strRangeFirstCX = "K" & i.ToString
                        Case 12 : strRangeFirstCX = "L" & i.ToString
                        Case 13 : strRangeFirstCX = "M" & i.ToString
                        Case 14 : strRangeFirstCX = "N" & i.ToString
                        Case 15 : strRangeFirstCX = "O" & i.ToString
                        Case 16 : strRangeFirstCX = "P" & i.ToString
                        Case 17 : strRangeFirstCX = "Q" & i.ToString
                        Case 18 : strRangeFirstCX = "R" & i.ToString
                        Case 19 : strRangeFirstCX = "S" & i.ToString
                        Case 20 : strRangeFirstCX = "T" & i.ToString
                        Case 21 : strRangeFirstCX = "U" & i.ToString
                        Case 22 : strRangeFirstCX = "V" & i.ToString
                        Case 23 : strRangeFirstCX = "W" & i.ToString
                        Case 24 : strRangeFirstCX = "X" & i.ToString
                        Case 25 : strRangeFirstCX = "Y" & i.ToString
                        Case 26 : strRangeFirstCX = "Z" & i.ToString
                    End Select

                    ' Every quantity is written through ToString, including entries whose quantity
                    ' sums to zero, so each listed cargo gets a value cell on the row.
                    objWorksheetDataSheet.Range(strRangeFirstCX).Value = OperatingReport.OperatingReportItemsExport.ElementAt(j).Value.CargosCollection.ElementAt(k).Value.Quantity.ToString
                    objWorksheetDataSheet.Range(strRangeFirstCX).Font.Bold = False
                    objWorksheetDataSheet.Range(strRangeFirstCX).Font.Size = 10
                    objWorksheetDataSheet.Range(strRangeFirstCX).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range(strRangeFirstCX).BorderAround(ColorIndex:=-4105)

                    cntCX = cntCX + 1
                Next

                ' Advances to the next port row. After the loop, i is the row just below the last
                ' port, which becomes the summary row.
                i = i + 1
            Next


            ' The summary label spans A to E on that row; with no export items it lands directly
            ' on row 16.
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).Merge()
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).Value = "Summary"
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).Font.Bold = True
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).Font.Size = 10
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).HorizontalAlignment = 7
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).BorderAround(ColorIndex:=-4105)

            ' Totals are computed per cargo column over all export ports. An exception in this
            ' block is caught and discarded, for example ElementAt(0) on an empty export list or a
            ' port with fewer cargos than the first. That stops the remaining totals but lets the
            ' export go on to the import table.
            cntCX = 6
            Try
                ' The number of cargo totals comes from the first export item. A port with more
                ' cargos than the first contributes only its first positions to the totals.
                For j = 0 To OperatingReport.OperatingReportItemsExport.ElementAt(0).Value.CargosCollection.Count - 1
                    ' Decimal adds each port's quantity as its cell shows it, exactly, so large
                    ' totals keep all their digits and no binary fraction reaches the sheet.
                    Dim ldblPortCargoSubTotal As Decimal = 0
                    Dim blnIsPortCargoSubTotal As Boolean = False

                    ' Adds each port's quantity at cargo position j unless that entry reports
                    ' IsZeroQuantitySum, and the flag records whether any port contributed. For
                    ' example, ports with 1200.5 and 300.25 plus a third flagged as a zero sum
                    ' give 1500.75.
                    For k = 0 To OperatingReport.OperatingReportItemsExport.Count - 1
                        If Not OperatingReport.OperatingReportItemsExport.ElementAt(k).Value.CargosCollection.ElementAt(j).Value.IsZeroQuantitySum Then
                            ldblPortCargoSubTotal = ldblPortCargoSubTotal + CDec(OperatingReport.OperatingReportItemsExport.ElementAt(k).Value.CargosCollection.ElementAt(j).Value.Quantity)
                            blnIsPortCargoSubTotal = True
                        End If
                    Next

                    ' The column is taken from j directly, so total j sits under header cargo j
                    ' whatever value cntCX held before.
                    cntCX = 6 + j

                    Select Case cntCX
                        Case 6 : strRangeFirstCX = "F" & i.ToString
                        Case 7 : strRangeFirstCX = "G" & i.ToString
                        Case 8 : strRangeFirstCX = "H" & i.ToString
                        Case 9 : strRangeFirstCX = "I" & i.ToString
                        Case 10 : strRangeFirstCX = "J" & i.ToString
                        Case 11 : strRangeFirstCX = "K" & i.ToString
                        Case 12 : strRangeFirstCX = "L" & i.ToString
                        Case 13 : strRangeFirstCX = "M" & i.ToString
                        Case 14 : strRangeFirstCX = "N" & i.ToString
                        Case 15 : strRangeFirstCX = "O" & i.ToString
                        Case 16 : strRangeFirstCX = "P" & i.ToString
                        Case 17 : strRangeFirstCX = "Q" & i.ToString
                        Case 18 : strRangeFirstCX = "R" & i.ToString
                        Case 19 : strRangeFirstCX = "S" & i.ToString
                        Case 20 : strRangeFirstCX = "T" & i.ToString
                        Case 21 : strRangeFirstCX = "U" & i.ToString
                        Case 22 : strRangeFirstCX = "V" & i.ToString
                        Case 23 : strRangeFirstCX = "W" & i.ToString
                        Case 24 : strRangeFirstCX = "X" & i.ToString
                        Case 25 : strRangeFirstCX = "Y" & i.ToString
                        Case 26 : strRangeFirstCX = "Z" & i.ToString
                    End Select

                    ' The total cell gets its bold font and border whether or not a value follows.
                    objWorksheetDataSheet.Range(strRangeFirstCX).Font.Bold = True
                    objWorksheetDataSheet.Range(strRangeFirstCX).Font.Size = 10
                    objWorksheetDataSheet.Range(strRangeFirstCX).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range(strRangeFirstCX).BorderAround(ColorIndex:=-4105)

                    ' When every port's entry is a zero sum, no value is written and the total
                    ' cell stays empty rather than showing 0.
                    If blnIsPortCargoSubTotal Then
                        objWorksheetDataSheet.Range(strRangeFirstCX).Value = ldblPortCargoSubTotal.ToString
                    End If

                Next
            Catch ex As Exception
            End Try

            ' Leaves one blank row after the export summary before the import heading. With two
            ' export ports, the ports sit on rows 16 and 17, the summary on 18, the heading on 20,
            ' the import header on rows 21 to 23 and the import ports from row 24.
            i = i + 2
            ' Same L/D choice as the export heading, worded for import ports.
            Select Case OperatingReport.Operation
                Case "L"
                    objWorksheetDataSheet.Range("A" & i.ToString).Value = "Cargo loaded in import ports"
                Case "D"
                    objWorksheetDataSheet.Range("A" & i.ToString).Value = "Cargo discharged in import ports"
            End Select


            objWorksheetDataSheet.Range("A" & i.ToString).HorizontalAlignment = 1
            objWorksheetDataSheet.Range("A" & i.ToString).Font.Size = 12
            objWorksheetDataSheet.Range("A" & i.ToString).Font.Bold = True

            ' The import header block begins on the row right after its heading.
            i = i + 1

            ' cntCX returns to F before the import header loop.
            cntCX = 6
            'import
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).Merge()
            ' Same three-row header as the export table, built from the new value of i.
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).Value = "Port"
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).HorizontalAlignment = 1
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).VerticalAlignment = 2
            objWorksheetDataSheet.Range("A" & i.ToString & ":A" & (i + 2).ToString).BorderAround(ColorIndex:=-4105)

            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).Merge()
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).Value = "Date"
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).VerticalAlignment = 2
            objWorksheetDataSheet.Range("B" & i.ToString & ":C" & (i + 1).ToString).BorderAround(ColorIndex:=-4105)


            objWorksheetDataSheet.Range("B" & (i + 2).ToString).Value = "From"
            objWorksheetDataSheet.Range("B" & (i + 2).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("B" & (i + 2).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("B" & (i + 2).ToString).BorderAround(ColorIndex:=-4105)

            objWorksheetDataSheet.Range("C" & (i + 2).ToString).Value = "To"
            objWorksheetDataSheet.Range("C" & (i + 2).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("C" & (i + 2).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("C" & (i + 2).ToString).BorderAround(ColorIndex:=-4105)

            ' The selection label is chosen with the same order and precedence as in the export
            ' header.
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Merge()
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Value = "-"
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).VerticalAlignment = 2
            objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).BorderAround(ColorIndex:=-4105)

            If chkACDRNumbers.Checked = True Then
                objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Value = "Daily reports"
            End If

            If chkACOwnerVoyageNo.Checked = True Then
                objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Value = "Owner voyages"
            End If

            If chkACChartererVoyageNo.Checked = True Then
                objWorksheetDataSheet.Range("D" & i.ToString & ":E" & (i + 1).ToString).Value = "Charterer voyages"
            End If

            objWorksheetDataSheet.Range("D" & (i + 2).ToString).Value = "From"
            objWorksheetDataSheet.Range("D" & (i + 2).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("D" & (i + 2).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("D" & (i + 2).ToString).BorderAround(ColorIndex:=-4105)


            objWorksheetDataSheet.Range("E" & (i + 2).ToString).Value = "To"
            objWorksheetDataSheet.Range("E" & (i + 2).ToString).Font.Bold = True
            objWorksheetDataSheet.Range("E" & (i + 2).ToString).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("E" & (i + 2).ToString).BorderAround(ColorIndex:=-4105)

            ' Mirrors the export choice with the priority reversed: the first import item is
            ' taken, then replaced by the first export item when exports exist. With both lists
            ' non-empty, each table's header therefore comes from the other side's first item.
            If OperatingReport.OperatingReportItemsImport.Count > 0 Then
                kvpOperItem = OperatingReport.OperatingReportItemsImport.ElementAt(0)
                DRCargoCollection = kvpOperItem.Value.CargosCollection
            End If

            If OperatingReport.OperatingReportItemsExport.Count > 0 Then
                kvpOperItem = OperatingReport.OperatingReportItemsExport.ElementAt(0)
                DRCargoCollection = kvpOperItem.Value.CargosCollection
            End If


            ' Same header layout as the export table: names on row i+1, units on row i+2, columns
            ' F through Z.
            For j = 0 To DRCargoCollection.Count - 1
                Select Case cntCX
                    Case 6 : strRangeFirstCX = "F" & (i + 1).ToString : strRangeSecondCX = "F" & (i + 2).ToString : strRangeCX = "F" & i.ToString
                    Case 7 : strRangeFirstCX = "G" & (i + 1).ToString : strRangeSecondCX = "G" & (i + 2).ToString : strRangeCX = "G" & i.ToString
                    Case 8 : strRangeFirstCX = "H" & (i + 1).ToString : strRangeSecondCX = "H" & (i + 2).ToString : strRangeCX = "H" & i.ToString
                    Case 9 : strRangeFirstCX = "I" & (i + 1).ToString : strRangeSecondCX = "I" & (i + 2).ToString : strRangeCX = "I" & i.ToString
                    Case 10 : strRangeFirstCX = "J" & (i + 1).ToString : strRangeSecondCX = "J" & (i + 2).ToString : strRangeCX = "J" & i.ToString
                    Case 11 : strRangeFirstCX = "K" & (i + 1).ToString : strRangeSecondCX = "K" & (i + 2).ToString : strRangeCX = "K" & i.ToString
                    Case 12 : strRangeFirstCX = "L" & (i + 1).ToString : strRangeSecondCX = "L" & (i + 2).ToString : strRangeCX = "L" & i.ToString
                    Case 13 : strRangeFirstCX = "M" & (i + 1).ToString : strRangeSecondCX = "M" & (i + 2).ToString : strRangeCX = "M" & i.ToString
                    Case 14 : strRangeFirstCX = "N" & (i + 1).ToString : strRangeSecondCX = "N" & (i + 2).ToString : strRangeCX = "N" & i.ToString
                    Case 15 : strRangeFirstCX = "O" & (i + 1).ToString : strRangeSecondCX = "O" & (i + 2).ToString : strRangeCX = "O" & i.ToString
                    Case 16 : strRangeFirstCX = "P" & (i + 1).ToString : strRangeSecondCX = "P" & (i + 2).ToString : strRangeCX = "P" & i.ToString
                    Case 17 : strRangeFirstCX = "Q" & (i + 1).ToString : strRangeSecondCX = "Q" & (i + 2).ToString : strRangeCX = "Q" & i.ToString
                    Case 18 : strRangeFirstCX = "R" & (i + 1).ToString : strRangeSecondCX = "R" & (i + 2).ToString : strRangeCX = "R" & i.ToString
                    Case 19 : strRangeFirstCX = "S" & (i + 1).ToString : strRangeSecondCX = "S" & (i + 2).ToString : strRangeCX = "S" & i.ToString
                    Case 20 : strRangeFirstCX = "T" & (i + 1).ToString : strRangeSecondCX = "T" & (i + 2).ToString : strRangeCX = "T" & i.ToString
                    Case 21 : strRangeFirstCX = "U" & (i + 1).ToString : strRangeSecondCX = "U" & (i + 2).ToString : strRangeCX = "U" & i.ToString
                    Case 22 : strRangeFirstCX = "V" & (i + 1).ToString : strRangeSecondCX = "V" & (i + 2).ToString : strRangeCX = "V" & i.ToString
                    Case 23 : strRangeFirstCX = "W" & (i + 1).ToString : strRangeSecondCX = "W" & (i + 2).ToString : strRangeCX = "W" & i.ToString
                    Case 24 : strRangeFirstCX = "X" & (i + 1).ToString : strRangeSecondCX = "X" & (i + 2).ToString : strRangeCX = "X" & i.ToString
                    Case 25 : strRangeFirstCX = "Y" & (i + 1).ToString : strRangeSecondCX = "Y" & (i + 2).ToString : strRangeCX = "Y" & i.ToString
                    Case 26 : strRangeFirstCX = "Z" & (i + 1).ToString : strRangeSecondCX = "Z" & (i + 2).ToString : strRangeCX = "Z" & i.ToString
                End Select

                objWorksheetDataSheet.Range(strRangeFirstCX).Value = DRCargoCollection.ElementAt(j).Key
                objWorksheetDataSheet.Range(strRangeFirstCX).Font.Bold = True
                objWorksheetDataSheet.Range(strRangeFirstCX).Font.Size = 10
                objWorksheetDataSheet.Range(strRangeFirstCX).HorizontalAlignment = 3
                objWorksheetDataSheet.Range(strRangeFirstCX).BorderAround(ColorIndex:=-4105)

                objWorksheetDataSheet.Range(strRangeSecondCX).Value = DRCargoCollection.ElementAt(j).Value.Unit
                objWorksheetDataSheet.Range(strRangeSecondCX).Font.Bold = True
                objWorksheetDataSheet.Range(strRangeSecondCX).Font.Size = 10
                objWorksheetDataSheet.Range(strRangeSecondCX).HorizontalAlignment = 3
                objWorksheetDataSheet.Range(strRangeSecondCX).BorderAround(ColorIndex:=-4105)

                cntCX = cntCX + 1
            Next

            ' If the import header loop ran zero times, strRangeCX still holds the last export
            ' header address, and the merge uses it.
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).Merge()
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).Value = "Cargo"
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).Font.Bold = True
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).Font.Size = 10
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).HorizontalAlignment = 3
            objWorksheetDataSheet.Range("F" & i.ToString & ":" & strRangeCX).BorderAround(ColorIndex:=-4105)

            ' i now points at the first import port row.
            i = i + 3

            ' Import rows follow the same column rules as the export rows: port in A, dates in B
            ' and C, the last filled number pair in D and E, quantities from F.
            For j = 0 To OperatingReport.OperatingReportItemsImport.Count - 1
                objWorksheetDataSheet.Range("A" & i.ToString).Value = OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.PortName
                objWorksheetDataSheet.Range("A" & i.ToString).Font.Bold = True
                objWorksheetDataSheet.Range("A" & i.ToString).Font.Size = 10
                objWorksheetDataSheet.Range("A" & i.ToString).HorizontalAlignment = 1
                objWorksheetDataSheet.Range("A" & i.ToString).BorderAround(ColorIndex:=-4105)

                objWorksheetDataSheet.Range("B" & i.ToString).Value = OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.DateFrom.ToShortDateString
                objWorksheetDataSheet.Range("B" & i.ToString).Font.Bold = False
                objWorksheetDataSheet.Range("B" & i.ToString).Font.Size = 10
                objWorksheetDataSheet.Range("B" & i.ToString & "").HorizontalAlignment = 3
                objWorksheetDataSheet.Range("B" & i.ToString).BorderAround(ColorIndex:=-4105)


                objWorksheetDataSheet.Range("C" & i.ToString).Value = OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.DateTo.ToShortDateString
                objWorksheetDataSheet.Range("C" & i.ToString).Font.Bold = False
                objWorksheetDataSheet.Range("C" & i.ToString).Font.Size = 10
                objWorksheetDataSheet.Range("C" & i.ToString).HorizontalAlignment = 3
                objWorksheetDataSheet.Range("C" & i.ToString).BorderAround(ColorIndex:=-4105)

                ' Same precedence as for export rows: daily-report, then owner, then charterer
                ' numbers, each only when both ends are filled.
                If OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.DRNumberTo <> "" Then
                    objWorksheetDataSheet.Range("D" & i.ToString).Value = OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.DRNumberFrom
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("D" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("D" & i.ToString).BorderAround(ColorIndex:=-4105)

                    objWorksheetDataSheet.Range("E" & i.ToString).Value = OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.DRNumberTo
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("E" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("E" & i.ToString).BorderAround(ColorIndex:=-4105)
                End If

                If OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.OwnerVNTo <> "" Then
                    objWorksheetDataSheet.Range("D" & i.ToString).Value = OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.OwnerVNFrom
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("D" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("D" & i.ToString).BorderAround(ColorIndex:=-4105)


                    objWorksheetDataSheet.Range("E" & i.ToString).Value = OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.OwnerVNTo
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("E" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("E" & i.ToString).BorderAround(ColorIndex:=-4105)
                End If

                If OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.ChartererVNTo <> "" Then
                    objWorksheetDataSheet.Range("D" & i.ToString).Value = OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.ChartererVNFrom
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("D" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("D" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("D" & i.ToString).BorderAround(ColorIndex:=-4105)


                    objWorksheetDataSheet.Range("E" & i.ToString).Value = OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.ChartererVNTo
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Bold = False
                    objWorksheetDataSheet.Range("E" & i.ToString).Font.Size = 10
                    objWorksheetDataSheet.Range("E" & i.ToString).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range("E" & i.ToString).BorderAround(ColorIndex:=-4105)
                End If

                'cargos
                Dim k As Integer = 0
                ' Restarted for every port, as in the export table, so quantities follow header
                ' positions.
                cntCX = 6
                For k = 0 To OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.CargosCollection.Count - 1
                    Select Case cntCX
                        Case 6 : strRangeFirstCX = "F" & i.ToString
                        Case 7 : strRangeFirstCX = "G" & i.ToString
                        Case 8 : strRangeFirstCX = "H" & i.ToString
                        Case 9 : strRangeFirstCX = "I" & i.ToString
                        Case 10 : strRangeFirstCX = "J" & i.ToString
                        Case 11 : strRangeFirstCX = "K" & i.ToString
                        Case 12 : strRangeFirstCX = "L" & i.ToString
                        Case 13 : strRangeFirstCX = "M" & i.ToString
                        Case 14 : strRangeFirstCX = "N" & i.ToString
                        Case 15 : strRangeFirstCX = "O" & i.ToString
                        Case 16 : strRangeFirstCX = "P" & i.ToString
                        Case 17 : strRangeFirstCX = "Q" & i.ToString
                        Case 18 : strRangeFirstCX = "R" & i.ToString
                        Case 19 : strRangeFirstCX = "S" & i.ToString
                        Case 20 : strRangeFirstCX = "T" & i.ToString
                        Case 21 : strRangeFirstCX = "U" & i.ToString
                        Case 22 : strRangeFirstCX = "V" & i.ToString
                        Case 23 : strRangeFirstCX = "W" & i.ToString
                        Case 24 : strRangeFirstCX = "X" & i.ToString
                        Case 25 : strRangeFirstCX = "Y" & i.ToString
                        Case 26 : strRangeFirstCX = "Z" & i.ToString
                    End Select

                    ' Written as text through ToString, zero quantities included, as in the export
                    ' rows.
                    objWorksheetDataSheet.Range(strRangeFirstCX).Value = OperatingReport.OperatingReportItemsImport.ElementAt(j).Value.CargosCollection.ElementAt(k).Value.Quantity.ToString
                    objWorksheetDataSheet.Range(strRangeFirstCX).Font.Bold = False
                    objWorksheetDataSheet.Range(strRangeFirstCX).Font.Size = 10
                    objWorksheetDataSheet.Range(strRangeFirstCX).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range(strRangeFirstCX).BorderAround(ColorIndex:=-4105)

                    cntCX = cntCX + 1
                Next

                ' After the loop, i is the import summary row.
                i = i + 1
            Next


            ' Import summary label, with the same layout as the export one.
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).Merge()
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).Value = "Summary"
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).Font.Bold = True
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).Font.Size = 10
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).HorizontalAlignment = 7
            objWorksheetDataSheet.Range("A" & i.ToString & ":E" & i.ToString).BorderAround(ColorIndex:=-4105)

            ' Import totals follow the same zero-sum rule and swallow exceptions the same way. An
            ' empty import list ends the block at ElementAt(0) and leaves only the label.
            cntCX = 6
            Try
                For j = 0 To OperatingReport.OperatingReportItemsImport.ElementAt(0).Value.CargosCollection.Count - 1
                    Dim ldblPortCargoSubTotal As Decimal = 0
                    Dim blnIsPortCargoSubTotal As Boolean = False
                    ' Sums over every import port at cargo position j, so each port must have at
                    ' least as many cargos as the first import item.
                    For k = 0 To OperatingReport.OperatingReportItemsImport.Count - 1
                        If Not OperatingReport.OperatingReportItemsImport.ElementAt(k).Value.CargosCollection.ElementAt(j).Value.IsZeroQuantitySum Then
                            ldblPortCargoSubTotal = ldblPortCargoSubTotal + CDec(OperatingReport.OperatingReportItemsImport.ElementAt(k).Value.CargosCollection.ElementAt(j).Value.Quantity)
                            blnIsPortCargoSubTotal = True
                        End If
                    Next

                    ' The column is again derived from j, independent of the header loop's cntCX.
                    cntCX = 6 + j

                    Select Case cntCX
                        Case 6 : strRangeFirstCX = "F" & i.ToString
                        Case 7 : strRangeFirstCX = "G" & i.ToString
                        Case 8 : strRangeFirstCX = "H" & i.ToString
                        Case 9 : strRangeFirstCX = "I" & i.ToString
                        Case 10 : strRangeFirstCX = "J" & i.ToString
                        Case 11 : strRangeFirstCX = "K" & i.ToString
                        Case 12 : strRangeFirstCX = "L" & i.ToString
                        Case 13 : strRangeFirstCX = "M" & i.ToString
                        Case 14 : strRangeFirstCX = "N" & i.ToString
                        Case 15 : strRangeFirstCX = "O" & i.ToString
                        Case 16 : strRangeFirstCX = "P" & i.ToString
                        Case 17 : strRangeFirstCX = "Q" & i.ToString
                        Case 18 : strRangeFirstCX = "R" & i.ToString
                        Case 19 : strRangeFirstCX = "S" & i.ToString
                        Case 20 : strRangeFirstCX = "T" & i.ToString
                        Case 21 : strRangeFirstCX = "U" & i.ToString
                        Case 22 : strRangeFirstCX = "V" & i.ToString
                        Case 23 : strRangeFirstCX = "W" & i.ToString
                        Case 24 : strRangeFirstCX = "X" & i.ToString
                        Case 25 : strRangeFirstCX = "Y" & i.ToString
                        Case 26 : strRangeFirstCX = "Z" & i.ToString
                    End Select

                    objWorksheetDataSheet.Range(strRangeFirstCX).Font.Bold = True
                    objWorksheetDataSheet.Range(strRangeFirstCX).Font.Size = 10
                    objWorksheetDataSheet.Range(strRangeFirstCX).HorizontalAlignment = 3
                    objWorksheetDataSheet.Range(strRangeFirstCX).BorderAround(ColorIndex:=-4105)

                    If blnIsPortCargoSubTotal Then
                        ' The total is written as a Decimal string, and is left empty when no port
                        ' contributed.
                        objWorksheetDataSheet.Range(strRangeFirstCX).Value = ldblPortCargoSubTotal.ToString
                    End If

                Next
            Catch ex As Exception

            End Try

            ' Saves to the output path set by SaveAs; the lowercase save still resolves because
            ' late-bound member names are not case-sensitive.
            objWorkbook.save()
            ' Clearing the references and then forcing a collection lets the COM wrappers be
            ' released, so the Excel process started above can end after Quit.
            objWorksheetDataSheet = Nothing
            objWorkbook = Nothing
            'quit Excel
            objExcel.Quit()
            objExcel = Nothing
            ' The collection runs after Quit; the saved path is then handed to Process.Start,
            ' which opens it with the application the shell associates with .xls.
            GC.Collect()
            'open file for view
            System.Diagnostics.Process.Start(strExcelFilePath)
            ' 1 tells the caller the workbook was saved and launched.
            Return 1
        Catch ex As System.Exception
            ' On the failure path the sheet edits are not saved, though the copy made by SaveAs
            ' may already exist at the output path. References are cleared the same way as on
            ' success.
            objWorksheetDataSheet = Nothing
            objWorkbook = Nothing
            ' Quit has its own Try because objExcel is Nothing when CreateObject failed, and also
            ' when the failure came from Process.Start after the success path had already cleared
            ' it; either error is ignored.
            Try
                'quit Excel
                objExcel.Quit()
            Catch
            End Try
            objExcel = Nothing
            GC.Collect()
            ' 0 signals failure; the exception itself is neither reported nor rethrown.
            Return 0
        End Try
    End Function


End Class
