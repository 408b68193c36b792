' Imports spare parts from one worksheet of an Excel workbook into the vessel's maintenance
' database. The user picks a file, names the sheet and gives a row range; OK then drives Excel
' through late-bound COM and walks the rows. For each row it builds a component, saves it, logs an
' inventory delivery transaction and adds the row's quantity to stock. The two helper functions
' split the column C code into a component prefix and a trailing numeric count. The vessel passed
' to the constructor supplies the language, system and connection strings used for every record.
Imports DevExpress.XtraEditors

Public Class dlgImportSpareParts
    ''' <summary>
    ''' Set once in the constructor and read for each component and transaction the import creates.
    ''' </summary>
    Dim Vessel As clsVessel
    Public Sub New(ByRef relVessel As clsVessel)
        InitializeComponent()
        Vessel = relVessel

        ' The chosen date, with its time part dropped, becomes the date of every logged
        ' transaction.
        dtpDateInventarisation.DateTime = Date.Today
    End Sub

    Private Sub dlgImportSpareParts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' At 96 DPI the fonts stay as designed; at any other DPI each listed font is scaled by
        ' 100/DpiX, so at 120 DPI a 10 pt font becomes about 8.33 pt.
        Dim g As Graphics = Me.CreateGraphics
        If g.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            '  default font
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)

            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            txtFromRow.Font = New Font(txtFromRow.Font.FontFamily, txtFromRow.Font.Size * 100 / g.DpiX)
            txtImportFile.Font = New Font(txtImportFile.Font.FontFamily, txtImportFile.Font.Size * 100 / g.DpiX)
            txtSparePartsPage.Font = New Font(txtSparePartsPage.Font.FontFamily, txtSparePartsPage.Font.Size * 100 / g.DpiX)
            txtToRow.Font = New Font(txtToRow.Font.FontFamily, txtToRow.Font.Size * 100 / g.DpiX)
            dtpDateInventarisation.Font = New Font(dtpDateInventarisation.Font.FontFamily, dtpDateInventarisation.Font.Size * 100 / g.DpiX)

            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX)
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX)

            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        g.Dispose()
    End Sub
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' An empty sheet name ends the click silently, with no message.
        If txtSparePartsPage.Text = "" Then Exit Sub

        Dim xlApp As Object
        Dim xlWorkBook, xlWorkSheet As Object
        ' Empty or non-numeric row fields show a message and stop here.
        Dim FromRow As Integer
        Dim ToRow As Integer
        Try
            FromRow = CInt(txtFromRow.Text)
            ToRow = CInt(txtToRow.Text)
        Catch exRow As Exception
            XtraMessageBox.Show("Invalid row number: " & exRow.Message)
            Exit Sub
        End Try
        ' The count carries from row to row: a row with an empty C cell adds 10 to the previous
        ' row's value, so leading empty rows give 10, 20 and so on.
        Dim MinIntPartNumber As Integer = 0
        Dim MinStringPartNumber As String = ""
        Dim CountSparePartsCreated As Integer = 0
        Try
            xlApp = CreateObject("Excel.Application")
            ' The third argument opens the workbook read-only; an empty or wrong path raises an
            ' error that the outer Catch reports.
            xlWorkBook = xlApp.Workbooks.Open(txtImportFile.Text, , True)
            xlWorkSheet = xlWorkBook.Worksheets(txtSparePartsPage.Text)
            ' The range is inclusive; if FromRow is greater than ToRow nothing is imported and the
            ' message shows 0.
            For i As Integer = FromRow To ToRow
                If IsNothing(xlWorkSheet.Range("C" & i.ToString).Value) = False Then
                    If xlWorkSheet.Range("C" & i.ToString).Value.ToString <> "" Then
                        ' For a C value of 12.3.40 the prefix is 12.3 and the count is 40; if no
                        ' numeric suffix is found the count is empty and CInt raises, ending the
                        ' import.
                        MinStringPartNumber = funGetSparePartComponentNumber(xlWorkSheet.Range("C" & i.ToString).Value.ToString)
                        MinIntPartNumber = CInt(funGetSparePartCount(xlWorkSheet.Range("C" & i.ToString).Value.ToString))
                    Else
                        ' An empty A cell here raises an exception, which stops the loop through
                        ' the outer Catch.
                        MinStringPartNumber = xlWorkSheet.Range("A" & i.ToString).Value.ToString
                        MinIntPartNumber = MinIntPartNumber + 10
                    End If
                Else
                    MinStringPartNumber = xlWorkSheet.Range("A" & i.ToString).Value.ToString
                    MinIntPartNumber = MinIntPartNumber + 10
                End If

                ' The second argument joins prefix and count with a hyphen, so 12.3 and 40 give
                ' 12.3-40.
                Dim mawComponent As New clsMAComponent(MinStringPartNumber, MinStringPartNumber & "-" & MinIntPartNumber.ToString, True, False, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
                mawComponent.ComponentNumber = mawComponent.ComponentNumberDefault
                If IsNothing(xlWorkSheet.Range("F" & i.ToString).Value) = False Then
                    mawComponent.CodeNumber = xlWorkSheet.Range("F" & i.ToString).Value.ToString
                End If
                ' The language tag must match exactly: ENG sets both titles from column D, POL
                ' only the universal title, and any other tag leaves both unset. An empty E cell
                ' raises.
                Select Case xlWorkSheet.Range("E" & i.ToString).Value.ToString
                    Case "ENG"
                        mawComponent.ComponentTitleUni = xlWorkSheet.Range("D" & i.ToString).Value.ToString
                        mawComponent.ComponentTitleEng = xlWorkSheet.Range("D" & i.ToString).Value.ToString
                    Case "ENG."
                        mawComponent.ComponentTitleUni = xlWorkSheet.Range("D" & i.ToString).Value.ToString
                        mawComponent.ComponentTitleEng = xlWorkSheet.Range("D" & i.ToString).Value.ToString
                    Case "POL"
                        mawComponent.ComponentTitleUni = xlWorkSheet.Range("D" & i.ToString).Value.ToString
                    Case "POL."
                        mawComponent.ComponentTitleUni = xlWorkSheet.Range("D" & i.ToString).Value.ToString
                End Select
                ' Columns G and H hold the location and unit titles; an empty cell in either
                ' raises and ends the import.
                mawComponent.GetLocationDataByTitle(xlWorkSheet.Range("G" & i.ToString).Value.ToString)
                mawComponent.GetUnitDataByTitle(xlWorkSheet.Range("H" & i.ToString).Value.ToString, Vessel.VesselStatus.DBLanguage)
                mawComponent.UpdateNew(False, "")
                Dim mawLogTransactionItem = New clsMALogTransactionItem(Vessel.DatabaseConnectionString) With
                            {
                                .CodeNumber = mawComponent.CodeNumber,
                                .ComponentNumber = mawComponent.ComponentNumber,
                                .ComponentTitle = mawComponent.ComponentTitleUni,
                                .DateTime = dtpDateInventarisation.DateTime.Date,
                                .DelivererName = "",
                                .Invoice = "",
                                .IsInventarisation = True,
                                .Operation = "D",
                                .OperationPlace = "",
                                .Quantity = xlWorkSheet.Range("I" & i.ToString).Value,
                                .Remarks = "",
                                .RequisitionOrder = "",
                                .Unit = mawComponent.Unit.UnitTitle
                        }
                Dim intUpdated As Integer = 0
                ' intUpdated adds the transaction's result to the stock update's result below; the
                ' row counts as created only when the two add up to 2.
                intUpdated = mawLogTransactionItem.UpdateNew(False, "")
                mawLogTransactionItem = Nothing
                '
                mawComponent.LoadByNumber(mawComponent.ComponentNumber)
                With mawComponent
                    .InStock = .InStock + CInt(xlWorkSheet.Range("I" & i.ToString).Value)
                    intUpdated = intUpdated + mawComponent.UpdateEditInStock(Vessel.VesselStatus.DBSystem, True)
                    If intUpdated = 2 Then CountSparePartsCreated = CountSparePartsCreated + 1
                End With
            Next
            ' Marking the workbook as saved lets Close run without a save prompt. The references
            ' are then cleared and the collector run so the Excel process can exit.
            xlWorkBook.saved = True
            xlWorkBook.close()
            xlWorkSheet = Nothing
            xlWorkBook = Nothing
            xlApp.Quit()
            xlApp = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Catch ex As Exception
            ' On any error the workbook is not closed. Quit sits in its own Try because xlApp is
            ' Nothing when CreateObject itself failed. Rows saved before the error stay in the
            ' database, and the message reports how many were counted.
            xlWorkSheet = Nothing
            xlWorkBook = Nothing
            Try
                xlApp.Quit()
            Catch exsave As Exception
            End Try
            xlApp = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
            XtraMessageBox.Show("Import stopped with an error: " & ex.Message & vbCrLf & "Spare parts added: " & CountSparePartsCreated.ToString)
            Exit Sub
        End Try
        XtraMessageBox.Show("Spare parts added: " & CountSparePartsCreated.ToString)
    End Sub

    ''' <summary>
    ''' For codes longer than 3 characters it scans right to left, collecting characters until it
    ''' reaches a dot or hyphen whose collected suffix is numeric, and returns everything before
    ''' that separator. For 12.3. the final dot has an empty suffix, so the scan goes on and returns
    ''' 12. If no separator qualifies, it returns an empty string. Codes of length 1, 2 or 3 give
    ''' -1, the first character, or the first two characters.
    ''' </summary>
    Private Function funGetSparePartComponentNumber(SparePartNumber As String) As String
        Dim rtnValue As String = ""
        Dim tmpValue As String = ""
        If SparePartNumber.Length > 3 Then
            For i = SparePartNumber.Length - 1 To 0 Step -1
                If SparePartNumber.Substring(i, 1) <> "." And SparePartNumber.Substring(i, 1) <> "-" Then
                    tmpValue = SparePartNumber.Substring(i, 1) & tmpValue
                Else
                    If IsNumeric(tmpValue) = True Then
                        rtnValue = SparePartNumber.Substring(0, i)
                        Exit For
                    End If
                End If
            Next
        Else
            Select Case SparePartNumber.Length
                Case 1
                    rtnValue = "-1"
                Case 2
                    rtnValue = SparePartNumber.Substring(0, 1)
                Case 3
                    rtnValue = SparePartNumber.Substring(0, 2)
            End Select
        End If
        Return rtnValue
    End Function
    ''' <summary>
    ''' Uses the same scan as funGetSparePartComponentNumber but returns the numeric suffix, so
    ''' 12.3.40 gives 40. Short codes of length 1 give -1, and codes of length 2 or 3 give their
    ''' last character.
    ''' </summary>
    Private Function funGetSparePartCount(SparePartNumber As String) As String
        Dim rtnValue As String = ""
        Dim tmpValue As String = ""
        If SparePartNumber.Length > 3 Then
            For i = SparePartNumber.Length - 1 To 0 Step -1
                If SparePartNumber.Substring(i, 1) <> "." And SparePartNumber.Substring(i, 1) <> "-" Then
                    tmpValue = SparePartNumber.Substring(i, 1) & tmpValue
                Else
                    If IsNumeric(tmpValue) = True Then
                        rtnValue = tmpValue
                        Exit For
                    End If
                End If
            Next
        Else
            Select Case SparePartNumber.Length
                Case 1
                    rtnValue = "-1"
                Case 2
                    rtnValue = SparePartNumber.Substring(1, 1)
                Case 3
                    rtnValue = SparePartNumber.Substring(2, 1)
            End Select
        End If
        Return rtnValue
    End Function

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
    Private Sub cbtSelectFile_Click(sender As Object, e As EventArgs) Handles cbtSelectFile.Click
        Dim strFileName As String
        ' The dialog opens on the desktop. Cancelling clears the path, so a later OK fails at
        ' Workbooks.Open and shows the error message.
        dlgLoadSpareParts.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If dlgLoadSpareParts.ShowDialog = Windows.Forms.DialogResult.OK Then
            strFileName = dlgLoadSpareParts.FileName
            txtImportFile.Text = strFileName
        Else
            strFileName = ""
            txtImportFile.Text = strFileName
        End If
    End Sub
End Class
