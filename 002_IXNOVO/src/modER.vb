''' <summary>
''' Reduces weighted direction lists to a single summary code and exports engineering report rows to
''' Excel. The two averaging functions parse their input the same way: characters are collected as a
''' direction until Chr(134), then as a weight until Chr(135) closes the entry, and each closed
''' entry lands in a local two-row array. A first pass sums weights by each entry's first letter to
''' pick the main axis or a dominant side. A second pass sums weights by the second letter of
''' two-letter entries to decide whether a side is added to the main axis. The report function
''' drives Excel by late binding, reads item values by member name at run time, and no state is
''' shared between calls.
''' </summary>
Module modER
    ''' <summary>
    ''' Returns one of N, S, E, W, NE, NW, SE, SW, V or -, where - means no usable input and V means
    ''' north and south balance with no east or west lean.
    ''' </summary>
    Public Function AverageWindDirection(WindParametersString As String) As String
        Dim i As Integer = 0
        Dim i_item As Integer = 0
        ' Row 1 holds each entry's direction text and row 2 its weight text; row 0 is never used.
        ' The second dimension grows by one per closed entry, so there is always one empty column
        ' beyond i_item - 1.
        Dim WindParametersArray(2, 0) As String
        Dim StoredDirection As String = ""
        Dim StoredNumber As String = ""
        Dim I_Or_E As String = "E"
        Dim NorthWeight As Single
        Dim SouthWeight As Single
        Dim EastWeight As Single
        Dim WestWeight As Single
        ' An empty string skips parsing and reports no direction.
        If WindParametersString = "" Then
            AverageWindDirection = "-"
            Exit Function
        End If
        For i = 0 To WindParametersString.Length - 1
            Select Case WindParametersString.Substring(i, 1)
                ' Only this terminator stores an entry, so any characters after the last Chr(135)
                ' are dropped.
                Case Chr(135) ' New item
                    ' Doubling a lone letter makes it a two-letter entry, so a pure N counts in
                    ' the second pass as NN, adding to both split numerators and the denominator
                    ' and pulling the result toward plain N.
                    Select Case StoredDirection
                        Case "N"
                            StoredDirection = "NN"
                        Case "S"
                            StoredDirection = "SS"
                        Case "E"
                            StoredDirection = "EE"
                        Case "W"
                            StoredDirection = "WW"
                    End Select
                    WindParametersArray(1, i_item) = StoredDirection
                    WindParametersArray(2, i_item) = StoredNumber
                    i_item += 1
                    ' ReDim Preserve may only resize the last dimension, which is why entries run
                    ' along the second index.
                    ReDim Preserve WindParametersArray(2, i_item)
                    I_Or_E = "E"
                    StoredDirection = ""
                    StoredNumber = ""
                Case Chr(134)
                    I_Or_E = "I"
                Case Else
                    Select Case I_Or_E
                        Case "E"
                            StoredDirection = StoredDirection + WindParametersString.Substring(i, 1)
                        Case "I"
                            StoredNumber = StoredNumber + WindParametersString.Substring(i, 1)
                    End Select
            End Select
        Next

        NorthWeight = 0
        SouthWeight = 0
        EastWeight = 0
        WestWeight = 0
        For i = 0 To i_item - 1
            ' Appending a space keeps Substring from failing on an empty direction; such entries
            ' match no case and add nothing.
            Select Case (WindParametersArray(1, i) & " ").Substring(0, 1)
                Case "N"
                    ' A weight that CSng cannot convert, including an empty one, counts as 1, so
                    ' an entry of N followed directly by Chr(135) adds 1 to the north total.
                    Try
                        NorthWeight += CSng(WindParametersArray(2, i))
                    Catch ex As Exception
                        NorthWeight += 1
                    End Try
                Case "S"
                    Try
                        SouthWeight += CSng(WindParametersArray(2, i))
                    Catch ex As Exception
                        SouthWeight += 1
                    End Try
                Case "E"
                    Try
                        EastWeight += CSng(WindParametersArray(2, i))
                    Catch ex As Exception
                        EastWeight += 1
                    End Try
                Case "W"
                    Try
                        WestWeight += CSng(WindParametersArray(2, i))
                    Catch ex As Exception
                        WestWeight += 1
                    End Try
            End Select
        Next
        ' No recognised first letter, or weights that sum to zero, yields -.
        If NorthWeight = 0 And SouthWeight = 0 And EastWeight = 0 And WestWeight = 0 Then
            AverageWindDirection = "-"
            Exit Function
        End If

        ' A side wins outright when it outweighs twice both north and south; east 5, north 2,
        ' south 0 gives 5 > 4 and 5 > 0, so E. East is tested first, so if both sides pass, E is
        ' returned.
        If EastWeight > (2 * NorthWeight) And EastWeight > (2 * SouthWeight) Then
            AverageWindDirection = "E"
            Exit Function
        End If
        If WestWeight > (2 * NorthWeight) And WestWeight > (2 * SouthWeight) Then
            AverageWindDirection = "W"
            Exit Function
        End If

        ' These totals are keyed by an entry's second letter: SNWeight gathers entries ending in N
        ' such as NN, SEWeight those ending in E such as NE, SE and EE, and so on.
        Dim SNWeight As Single = 0
        Dim SSWeight As Single = 0
        Dim SEWeight As Single = 0
        Dim SWWeight As Single = 0

        For i = 0 To i_item - 1
            ' Only two-letter directions take part here; three-letter ones such as NNE, and empty
            ' ones, are left out of the lean totals.
            If WindParametersArray(1, i).Length = 2 Then
                Select Case WindParametersArray(1, i).Substring(1, 1)
                    Case "N"
                        Try
                            SNWeight += CSng(WindParametersArray(2, i))
                        Catch ex As Exception
                            SNWeight += 1
                        End Try
                    Case "S"
                        Try
                            SSWeight += CSng(WindParametersArray(2, i))
                        Catch ex As Exception
                            SSWeight += 1
                        End Try
                    Case "E"
                        Try
                            SEWeight += CSng(WindParametersArray(2, i))
                        Catch ex As Exception
                            SEWeight += 1
                        End Try
                    Case "W"
                        Try
                            SWWeight += CSng(WindParametersArray(2, i))
                        Catch ex As Exception
                            SWWeight += 1
                        End Try
                End Select
            End If
        Next
        ' The difference of the two splits reduces to (SWWeight - SEWeight) over (SWWeight +
        ' SNWeight + SEWeight); SSWeight plays no part in the north case. Example: N weight 2
        ' (stored NN) and NW weight 3 give SNWeight 2, SWWeight 3, WestSplit 5/5 = 1, EastSplit
        ' 2/5 = 0.4, difference 0.6, so NW.
        If NorthWeight > SouthWeight Then
            Dim WestSplit As Single = (SWWeight + SNWeight) / (SWWeight + SNWeight + SEWeight)
            Dim EastSplit As Single = (SEWeight + SNWeight) / (SWWeight + SNWeight + SEWeight)
            Dim Difference As Single = WestSplit - EastSplit
            ' A lean of a third or more either way adds the side letter. If the denominator is
            ' zero, Single division gives NaN, both comparisons are false and plain N is returned.
            If Difference >= CSng(1 / 3) Then
                AverageWindDirection = "NW"
            ElseIf Difference <= -CSng(1 / 3) Then
                AverageWindDirection = "NE"
            Else
                AverageWindDirection = "N"
            End If
        ElseIf NorthWeight < SouthWeight Then
            Dim WestSplit As Single = (SWWeight + SSWeight) / (SWWeight + SSWeight + SEWeight)
            Dim EastSplit As Single = (SEWeight + SSWeight) / (SWWeight + SSWeight + SEWeight)
            Dim Difference As Single = WestSplit - EastSplit
            If Difference >= CSng(1 / 3) Then
                AverageWindDirection = "SW"
            ElseIf Difference <= -CSng(1 / 3) Then
                AverageWindDirection = "SE"
            Else
                AverageWindDirection = "S"
            End If
        ElseIf NorthWeight = SouthWeight Then
            ' With north and south equal, only the second-letter side totals decide; equal sides,
            ' including both zero, give V.
            If SEWeight > SWWeight Then
                AverageWindDirection = "E"
            ElseIf SWWeight > SEWeight Then
                AverageWindDirection = "W"
            ElseIf SEWeight = SWWeight Then
                AverageWindDirection = "V"
            Else
                AverageWindDirection = "-"
            End If
        Else
            ' Reached only when none of the three comparisons between NorthWeight and SouthWeight
            ' holds.
            AverageWindDirection = "-"
        End If
    End Function
    ''' <summary>
    ''' Same parsing and two-pass weighting as AverageWindDirection over the letters F, A, S and P,
    ''' returning F, A, S, P, FP, FS, AP, AS or -; a forward/aft tie with no side lean gives -
    ''' rather than V.
    ''' </summary>
    Public Function AverageHullDirection(HullDirectionString As String) As String
        Dim i As Integer = 0
        Dim i_item As Integer = 0
        Dim HullDirectionArray(2, 0) As String
        Dim StoredDirection As String = ""
        Dim StoredNumber As String = ""
        Dim I_Or_E As String = "E"
        Dim ForwardWeight As Single
        Dim AftWeight As Single
        Dim StarboardWeight As Single
        Dim PortWeight As Single
        If HullDirectionString = "" Then
            AverageHullDirection = "-"
            Exit Function
        End If
        For i = 0 To HullDirectionString.Length - 1
            Select Case HullDirectionString.Substring(i, 1)
                Case Chr(135) ' New item
                    Select Case StoredDirection
                        Case "F"
                            StoredDirection = "FF"
                        Case "A"
                            StoredDirection = "AA"
                        Case "S"
                            StoredDirection = "SS"
                        Case "P"
                            StoredDirection = "PP"
                    End Select
                    HullDirectionArray(1, i_item) = StoredDirection
                    HullDirectionArray(2, i_item) = StoredNumber
                    i_item += 1
                    ReDim Preserve HullDirectionArray(2, i_item)
                    I_Or_E = "E"
                    StoredDirection = ""
                    StoredNumber = ""
                Case Chr(134)
                    I_Or_E = "I"
                Case Else
                    Select Case I_Or_E
                        Case "E"
                            StoredDirection = StoredDirection + HullDirectionString.Substring(i, 1)
                        Case "I"
                            StoredNumber = StoredNumber + HullDirectionString.Substring(i, 1)
                    End Select
            End Select
        Next
        ForwardWeight = 0
        AftWeight = 0
        StarboardWeight = 0
        PortWeight = 0
        For i = 0 To i_item - 1
            Select Case (HullDirectionArray(1, i) & " ").Substring(0, 1)
                Case "F"
                    Try
                        ForwardWeight += CSng(HullDirectionArray(2, i))
                    Catch ex As Exception
                        ForwardWeight += 1
                    End Try
                Case "A"
                    Try
                        AftWeight += CSng(HullDirectionArray(2, i))
                    Catch ex As Exception
                        AftWeight += 1
                    End Try
                Case "S"
                    Try
                        StarboardWeight += CSng(HullDirectionArray(2, i))
                    Catch ex As Exception
                        StarboardWeight += 1
                    End Try
                Case "P"
                    Try
                        PortWeight += CSng(HullDirectionArray(2, i))
                    Catch ex As Exception
                        PortWeight += 1
                    End Try
            End Select
        Next
        If ForwardWeight = 0 And AftWeight = 0 And StarboardWeight = 0 And PortWeight = 0 Then
            AverageHullDirection = "-"
            Exit Function
        End If

        ' Starboard is tested before port and, like east in the wind case, must exceed twice both
        ' the forward and the aft totals.
        If StarboardWeight > (2 * ForwardWeight) And StarboardWeight > (2 * AftWeight) Then
            AverageHullDirection = "S"
            Exit Function
        End If
        If PortWeight > (2 * ForwardWeight) And PortWeight > (2 * AftWeight) Then
            AverageHullDirection = "P"
            Exit Function
        End If
        ' These totals are keyed by second letter in the order the cases below assign them:
        ' FSWeight for a second letter F, FPWeight for A, ASWeight for S and APWeight for P.
        Dim FSWeight As Single = 0
        Dim FPWeight As Single = 0
        Dim ASWeight As Single = 0
        Dim APWeight As Single = 0

        For i = 0 To i_item - 1
            If HullDirectionArray(1, i).Length = 2 Then
                Select Case HullDirectionArray(1, i).Substring(1, 1)
                    Case "F"
                        Try
                            FSWeight += CSng(HullDirectionArray(2, i))
                        Catch ex As Exception
                            FSWeight += 1
                        End Try
                    Case "A"
                        Try
                            FPWeight += CSng(HullDirectionArray(2, i))
                        Catch ex As Exception
                            FPWeight += 1
                        End Try
                    Case "S"
                        Try
                            ASWeight += CSng(HullDirectionArray(2, i))
                        Catch ex As Exception
                            ASWeight += 1
                        End Try
                    Case "P"
                        Try
                            APWeight += CSng(HullDirectionArray(2, i))
                        Catch ex As Exception
                            APWeight += 1
                        End Try
                End Select
            End If
        Next
        ' Difference reduces to (APWeight - ASWeight) over (APWeight + FSWeight + ASWeight).
        ' Example: F weight 1 (stored FF) and FS weight 2 give FSWeight 1, ASWeight 2, WestSplit
        ' 1/3, EastSplit 3/3, difference -2/3, so FS.
        If ForwardWeight > AftWeight Then
            Dim WestSplit As Single = (APWeight + FSWeight) / (APWeight + FSWeight + ASWeight)
            Dim EastSplit As Single = (ASWeight + FSWeight) / (APWeight + FSWeight + ASWeight)
            Dim Difference As Single = WestSplit - EastSplit
            If Difference >= CSng(1 / 3) Then
                AverageHullDirection = "FP"
            ElseIf Difference <= -CSng(1 / 3) Then
                AverageHullDirection = "FS"
            Else
                AverageHullDirection = "F"
            End If
        ElseIf ForwardWeight < AftWeight Then
            Dim WestSplit As Single = (APWeight + FPWeight) / (APWeight + FPWeight + ASWeight)
            Dim EastSplit As Single = (ASWeight + FPWeight) / (APWeight + FPWeight + ASWeight)
            Dim Difference As Single = WestSplit - EastSplit
            If Difference >= CSng(1 / 3) Then
                AverageHullDirection = "AP"
            ElseIf Difference <= -CSng(1 / 3) Then
                AverageHullDirection = "AS"
            Else
                AverageHullDirection = "A"
            End If
        ElseIf ForwardWeight = AftWeight Then
            ' A tie between forward and aft falls back to the second-letter side totals; equal
            ' sides give -.
            If ASWeight > APWeight Then
                AverageHullDirection = "S"
            ElseIf APWeight > ASWeight Then
                AverageHullDirection = "P"
            ElseIf ASWeight = APWeight Then
                AverageHullDirection = "-"
            Else
                AverageHullDirection = "-"
            End If
        Else
            AverageHullDirection = "-"
        End If
    End Function
    ''' <summary>
    ''' Writes an engineering report to a new Excel workbook saved under vessel path 5: the vessel, the
    ''' range (and a note beside it, when given), a header row of ItemColumns, one row per item with
    ''' those properties, then each field of the totals. Returns True when the workbook is saved.
    ''' </summary>
    Public Function funEngineeringReportToExcel(ByVal Vessel As clsVessel, ByVal DateBegin As Date, ByVal DateEnd As Date, ByVal Note As String,
                                                ByVal ItemColumns() As String, ByVal Items As IEnumerable, ByVal ParamArray Totals() As Object) As Boolean
        ' The file name is appended to path 5 with no separator added, so that path must already
        ' end with one; the yyyy-M-d format leaves single-digit months and days unpadded.
        Dim myNewFileName As String = Vessel.VesselPaths.VesselPathCollection(5).Path & "EngineeringRep_" & Vessel.VesselName & "_" & DateBegin.ToString("yyyy-M-d") & "_to_" & DateEnd.ToString("yyyy-M-d") & ".xls"
        Dim xlApp As Object = Nothing
        Dim xlBook As Object, xlSheet As Object
        Try
            ' Excel is created by ProgID and every call on these Object variables is late bound,
            ' so Excel must be installed and members are resolved only at run time.
            xlApp = CreateObject("Excel.Application")
            xlBook = xlApp.Workbooks.Add()
            xlSheet = xlBook.Worksheets(1)
            xlSheet.Range("A1").Value = Vessel.VesselName
            xlSheet.Range("B1").Value = Vessel.VesselPrefix
            xlSheet.Range("A2").Value = "Engineering report"
            xlSheet.Range("A2").Font.Bold = True
            xlSheet.Range("A3").Value = DateBegin.ToShortDateString
            xlSheet.Range("B3").Value = DateEnd.ToShortDateString
            If Note <> "" Then xlSheet.Range("C3").Value = Note
            ' Row 5 holds the bold column headers and items start on row 6, leaving row 4 blank
            ' under the range.
            Dim ixRow As Integer = 5
            For ixCol As Integer = 0 To ItemColumns.Length - 1
                ' Column letters come from Chr(65 + index), so index 0 is A and 2 is C; this
                ' single-letter scheme reaches only 26 columns.
                xlSheet.Range(Chr(65 + ixCol) & ixRow.ToString).Value = ItemColumns(ixCol)
                xlSheet.Range(Chr(65 + ixCol) & ixRow.ToString).Font.Bold = True
            Next
            For Each Item As Object In Items
                ixRow += 1
                For ixCol As Integer = 0 To ItemColumns.Length - 1
                    ' Each header is also the name of the member read from every item, so a header
                    ' that is not a readable member of an item raises, and the whole export
                    ' returns False.
                    xlSheet.Range(Chr(65 + ixCol) & ixRow.ToString).Value = CallByName(Item, ItemColumns(ixCol), CallType.Get)
                Next
            Next
            ' Leaves one blank row before the totals: with three items on rows 6 to 8 this moves
            ' to 9 and the first total field lands on row 10.
            ixRow += 1
            For Each Total As Object In Totals
                ' GetFields without flags returns public fields only, so properties of a totals
                ' object are not written; each field gets its own row with its name in A and its
                ' value in B.
                For Each TotalField As System.Reflection.FieldInfo In Total.GetType.GetFields()
                    ixRow += 1
                    xlSheet.Range("A" & ixRow.ToString).Value = TotalField.Name
                    xlSheet.Range("B" & ixRow.ToString).Value = TotalField.GetValue(Total)
                Next
            Next
            ' SaveAs raises if the file cannot be written, which sends control to the failure path
            ' with the workbook unsaved.
            xlBook.SaveAs(myNewFileName)
            xlBook.Close()
            xlApp.Quit()
            xlApp = Nothing
            GC.Collect()
            Return True
        Catch ex As Exception
            ' Quit is attempted even if Excel never started; the error from that is swallowed so
            ' the function still returns False, and dropping the reference before collecting lets
            ' the runtime release the Excel COM object.
            Try
                xlApp.Quit()
            Catch exQuit As Exception
            End Try
            xlApp = Nothing
            GC.Collect()
            Return False
        End Try
    End Function

End Module
