' Builds the job-list table of a DevExpress report from an ArrayList of clsMAJob objects, one
' window of up to 500 jobs at a time. Each constructor turns PartNumber into an inclusive index
' window, writes the first job of the window into the table's designer-made cells, and appends a
' new XRTableRow to tabDetails for each later job. A bold heading row is inserted whenever
' DeviceTitle differs from the previous job's, and the LastDevice argument seeds that comparison
' so a window can continue the grouping of the one before it. The five-argument constructor also
' adds a remarks row under each job, turning RTF remarks into plain text through a RichTextBox.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports VOYAGER.repEngLib_New

''' <summary>
''' An instance renders one window of the job list chosen by PartNumber. LastDevice is what links
''' windows: when a window starts on the same device as that value, no device heading is shown at
''' its top.
''' </summary>
Public Class repMegatestReportSub

    ''' <summary>
    ''' One set of fonts is created per report and assigned to every added cell that sets a font:
    ''' bold for device heading rows, regular 9 pt for job rows in the first constructor, and 8 pt
    ''' for remark rows.
    ''' </summary>
    Dim FontBold As New Font("Arial", 9, FontStyle.Bold)
    Dim FontNormal As New Font("Arial", 9, FontStyle.Regular)
    Dim FontNormalSmall As New Font("Arial", 8, FontStyle.Regular)

    ''' <summary>
    ''' Inclusive bounds of the window into JobsList, set from PartNumber before the row loop. If
    ''' PartNumber is not 0 to 4, both keep their initial 0 and only the job at index 0 is rendered.
    ''' </summary>
    Dim intFrom As Integer = 0
    Dim intTo As Integer = 0

    ''' <summary>
    ''' Fills the designer row from the first job in the window, then appends one 11-cell row per
    ''' remaining job, with a device heading row before any job whose device differs from the last
    ''' one seen. LastDevice is passed ByVal, so the updates made here never reach the caller.
    ''' </summary>
    Sub New(ByRef JobsList As ArrayList, ByVal PartNumber As Integer, ByVal LastDevice As String, ByVal Language As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Select Case PartNumber
            ' Part 0 takes the whole list. With an empty list intTo becomes -1, the loop body
            ' never runs, and the designer cells keep their design-time text.
            Case 0
                intFrom = 0
                intTo = JobsList.Count - 1
            ' Parts 1 to 4 are fixed slices of 500 indexes, clipped to the list's last index; for
            ' example, Count 1230 with part 3 gives 1000 to 1229.
            Case 1
                intFrom = 0
                If JobsList.Count - 1 > 499 Then
                    intTo = 499
                Else
                    intTo = JobsList.Count - 1
                End If
            ' If the list is shorter than the slice start, e.g. Count 400 with part 2, the window
            ' is 500 to 399 and the loop runs zero times.
            Case 2
                intFrom = 500
                If JobsList.Count - 1 > 999 Then
                    intTo = 999
                Else
                    intTo = JobsList.Count - 1
                End If
            Case 3
                intFrom = 1000
                If JobsList.Count - 1 > 1499 Then
                    intTo = 1499
                Else
                    intTo = JobsList.Count - 1
                End If
            ' Part 4 ends at index 1999. No PartNumber reaches jobs from index 2000 onward.
            Case 4
                intFrom = 1500
                If JobsList.Count - 1 > 1999 Then
                    intTo = 1999
                Else
                    intTo = JobsList.Count - 1
                End If
        End Select


        ' Each ArrayList item is converted to clsMAJob by implicit conversion, so an item of any
        ' other type throws InvalidCastException here.
        For I As Integer = intFrom To intTo
            Dim Job As clsMAJob = JobsList.Item(I)

            ' The first job of the window goes into the cells already laid out in the designer
            ' table instead of a new row, so the window's first job always sits in the table's top
            ' rows.
            If I = intFrom Then
                ' A window that starts on the device the previous window ended with hides row 0,
                ' which the code treats as the device heading. Otherwise it shows the new device
                ' title there and records it for the comparisons made by later jobs.
                If LastDevice = Job.DeviceTitle Then
                    CType(tabDetails.Rows(0), XRTableRow).Visible = False
                Else
                    CType(cellDevice, XRTableCell).Text = Job.DeviceTitle
                    LastDevice = Job.DeviceTitle
                End If

                CType(cellLayout, XRTableCell).Text = Job.LayoutNumber
                CType(cellJobNumber, XRTableCell).Text = Job.JobNumber
                CType(cellJobTitle, XRTableCell).Text = Job.JobTitle
                ' Only "Polish" and "English" choose a title. Any other Language leaves the
                ' component cell with its design-time text.
                Select Case Language
                    Case "Polish"
                        CType(cellComponentTitle, XRTableCell).Text = Job.ComponentTitle
                    Case "English"
                        CType(cellComponentTitle, XRTableCell).Text = Job.ComponentTitleEng
                End Select

                ' Jobs with PeriodType "H" are due by running hours and show DueRunHours. Every
                ' other period type shows DueDate in the current culture's short date format.
                If Not Job.PeriodType = "H" Then
                    CType(cellDue, XRTableCell).Text = Job.DueDate.ToShortDateString
                Else
                    CType(cellDue, XRTableCell).Text = Job.DueRunHours.ToString
                End If

                CType(cellAPNNumber, XRTableCell).Text = Job.APNNumber
                CType(cellAPNCode, XRTableCell).Text = Job.APNCode
                ' Substring(0, 1) needs APNCode to hold at least one character; an empty string
                ' throws ArgumentOutOfRangeException and Nothing throws NullReferenceException.
                If Job.APNCode.Substring(0, 1) = "X" Then
                    ' Codes starting with "X" default to "-" when both range ends are 0. For
                    ' example, code "X1" with L = 0 and H = 0 shows "-".
                    CType(cellAPNRange, XRTableCell).Text = "-"
                    ' Both ends nonzero are shown as "L/H", e.g. L = 5 and H = 20 give "5/20". If
                    ' only one end is nonzero, only that number is shown, so L = 5 and H = 0 gives
                    ' "5".
                    If Job.APNRangeL <> 0 And Job.APNRangeH <> 0 Then
                        CType(cellAPNRange, XRTableCell).Text = Job.APNRangeL.ToString & "/" & Job.APNRangeH.ToString
                    Else
                        If Job.APNRangeL <> 0 Then
                            CType(cellAPNRange, XRTableCell).Text = Job.APNRangeL.ToString
                        End If
                        If Job.APNRangeH <> 0 Then
                            CType(cellAPNRange, XRTableCell).Text = Job.APNRangeH.ToString
                        End If
                    End If
                Else
                    ' Codes not starting with "X" default to "0/0" when both range ends are 0.
                    ' Otherwise they follow the same L/H rules as above.
                    CType(cellAPNRange, XRTableCell).Text = "0/0"
                    If Job.APNRangeL <> 0 And Job.APNRangeH <> 0 Then
                        CType(cellAPNRange, XRTableCell).Text = Job.APNRangeL.ToString & "/" & Job.APNRangeH.ToString
                    Else
                        If Job.APNRangeL <> 0 Then
                            CType(cellAPNRange, XRTableCell).Text = Job.APNRangeL.ToString
                        End If
                        If Job.APNRangeH <> 0 Then
                            CType(cellAPNRange, XRTableCell).Text = Job.APNRangeH.ToString
                        End If
                    End If
                End If
                CType(cellAPNUnit, XRTableCell).Text = Job.APNUnit
                CType(cellAPNFunction, XRTableCell).Text = Job.APNFunction
                CType(cellAPNLocation, XRTableCell).Text = Job.APNLocation
            Else
                ' For later jobs, a heading row is added only when the device changes. For devices
                ' A, A, B starting a window, the heading is shown once for A (in the designer row)
                ' and a new heading row is added before the third job.
                If Not Job.DeviceTitle = LastDevice Then
                    Dim NewRow As New XRTableRow

                    NewRow.Cells.Add(New XRTableCell)
                    ' 2710 is the sum of the eleven job-cell widths
                    ' (155+170+415+750+195+185+110+130+125+200+275), so the heading spans the full
                    ' table width.
                    NewRow.Cells(0).WidthF = 2710
                    NewRow.Cells(0).BackColor = Color.WhiteSmoke
                    NewRow.Cells(0).TextAlignment = TextAlignment.TopLeft
                    NewRow.Cells(0).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                    NewRow.Cells(0).Font = FontBold
                    NewRow.Cells(0).Text = Job.DeviceTitle
                    tabDetails.Rows.Add(NewRow)
                    LastDevice = Job.DeviceTitle
                End If

                Dim NewRow2 As New XRTableRow

                ' Each pass appends one cell and then configures it. Because K equals the cell
                ' count minus one, Cells(K) is always the cell just added, and the column order
                ' must match the designer row's cell order.
                For K As Integer = 0 To 10
                    NewRow2.Cells.Add(New XRTableCell)
                    Select Case K
                        Case 0
                            NewRow2.Cells(K).WidthF = 155
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.LayoutNumber
                        Case 1
                            NewRow2.Cells(K).WidthF = 170
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.JobNumber
                        Case 2
                            NewRow2.Cells(K).WidthF = 415
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.JobTitle
                        Case 3
                            NewRow2.Cells(K).WidthF = 750
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            ' Same language rule as the designer cell: any Language other than
                            ' "Polish" or "English" leaves this cell's text empty.
                            Select Case Language
                                Case "Polish"
                                    NewRow2.Cells(K).Text = Job.ComponentTitle
                                Case "English"
                                    NewRow2.Cells(K).Text = Job.ComponentTitleEng
                            End Select
                        Case 4
                            NewRow2.Cells(K).WidthF = 195
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            ' Same due rule as the designer row: run hours for "H", the short date
                            ' otherwise.
                            If Not Job.PeriodType = "H" Then
                                NewRow2.Cells(K).Text = Job.DueDate.ToShortDateString
                            Else
                                NewRow2.Cells(K).Text = Job.DueRunHours.ToString
                            End If
                        Case 5
                            NewRow2.Cells(K).WidthF = 185
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.APNNumber
                        Case 6
                            NewRow2.Cells(K).WidthF = 110
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.APNCode
                        Case 7
                            NewRow2.Cells(K).WidthF = 130
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            ' Repeats the range rules used for cellAPNRange, so the designer row
                            ' and added rows format ranges the same way and need to be changed
                            ' together.
                            If Job.APNCode.Substring(0, 1) = "X" Then
                                NewRow2.Cells(K).Text = "-"
                                If Job.APNRangeL <> 0 And Job.APNRangeH <> 0 Then
                                    NewRow2.Cells(K).Text = Job.APNRangeL.ToString & "/" & Job.APNRangeH.ToString
                                Else
                                    If Job.APNRangeL <> 0 Then
                                        NewRow2.Cells(K).Text = Job.APNRangeL.ToString
                                    End If
                                    If Job.APNRangeH <> 0 Then
                                        NewRow2.Cells(K).Text = Job.APNRangeH.ToString
                                    End If
                                End If
                            Else
                                NewRow2.Cells(K).Text = "0/0"
                                If Job.APNRangeL <> 0 And Job.APNRangeH <> 0 Then
                                    NewRow2.Cells(K).Text = Job.APNRangeL.ToString & "/" & Job.APNRangeH.ToString
                                Else
                                    If Job.APNRangeL <> 0 Then
                                        NewRow2.Cells(K).Text = Job.APNRangeL.ToString
                                    End If
                                    If Job.APNRangeH <> 0 Then
                                        NewRow2.Cells(K).Text = Job.APNRangeH.ToString
                                    End If
                                End If
                            End If
                        Case 8
                            NewRow2.Cells(K).WidthF = 125
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.APNUnit
                        Case 9
                            NewRow2.Cells(K).WidthF = 200
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.APNFunction
                        Case 10
                            NewRow2.Cells(K).WidthF = 275
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).Font = FontNormal
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.APNLocation
                    End Select
                Next


                ' Rows are appended in list order, so the heading and job rows appear in the same
                ' sequence as JobsList.
                tabDetails.Rows.Add(NewRow2)

            End If
            Job = Nothing
        Next

    End Sub

    ''' <summary>
    ''' Same window and device grouping as the four-argument constructor, plus a two-cell remarks
    ''' row after every job. IsCheckList is not read; it only selects this overload.
    ''' </summary>
    Sub New(ByRef JobsList As ArrayList, ByVal PartNumber As Integer, ByVal LastDevice As String, ByVal Language As String, ByVal IsCheckList As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Dim TextFormatObject As New RichTextBox

        ' Same PartNumber-to-window mapping as the other constructor; the two blocks must stay
        ' identical for the two reports to cover the same jobs.
        Select Case PartNumber
            Case 0
                intFrom = 0
                intTo = JobsList.Count - 1
            Case 1
                intFrom = 0
                If JobsList.Count - 1 > 499 Then
                    intTo = 499
                Else
                    intTo = JobsList.Count - 1
                End If
            Case 2
                intFrom = 500
                If JobsList.Count - 1 > 999 Then
                    intTo = 999
                Else
                    intTo = JobsList.Count - 1
                End If
            Case 3
                intFrom = 1000
                If JobsList.Count - 1 > 1499 Then
                    intTo = 1499
                Else
                    intTo = JobsList.Count - 1
                End If
            Case 4
                intFrom = 1500
                If JobsList.Count - 1 > 1999 Then
                    intTo = 1999
                Else
                    intTo = JobsList.Count - 1
                End If
        End Select


        For I As Integer = intFrom To intTo
            Dim Job As clsMAJob = JobsList.Item(I)

            If I = intFrom Then
                If LastDevice = Job.DeviceTitle Then
                    CType(tabDetails.Rows(0), XRTableRow).Visible = False
                Else
                    CType(cellDevice, XRTableCell).Text = Job.DeviceTitle
                    LastDevice = Job.DeviceTitle
                End If

                ' This sets the device cell again whichever way the branch above went. When row 0
                ' has been hidden, this text is not displayed.
                CType(cellDevice, XRTableCell).Text = Job.DeviceTitle
                CType(cellLayout, XRTableCell).Text = Job.LayoutNumber
                CType(cellJobNumber, XRTableCell).Text = Job.JobNumber
                CType(cellJobTitle, XRTableCell).Text = Job.JobTitle
                Select Case Language
                    Case "Polish"
                        CType(cellComponentTitle, XRTableCell).Text = Job.ComponentTitle
                    Case "English"
                        CType(cellComponentTitle, XRTableCell).Text = Job.ComponentTitleEng
                End Select

                ' Due value follows the same rule as in the other constructor: run hours for
                ' PeriodType "H", the short date otherwise.
                If Not Job.PeriodType = "H" Then
                    CType(cellDue, XRTableCell).Text = Job.DueDate.ToShortDateString
                Else
                    CType(cellDue, XRTableCell).Text = Job.DueRunHours.ToString
                End If

                CType(cellAPNNumber, XRTableCell).Text = Job.APNNumber
                CType(cellAPNCode, XRTableCell).Text = Job.APNCode
                ' Range text uses the same "X"-prefix and L/H rules as the other constructor, with
                ' the same requirement that APNCode is not empty.
                If Job.APNCode.Substring(0, 1) = "X" Then
                    CType(cellAPNRange, XRTableCell).Text = "-"
                    If Job.APNRangeL <> 0 And Job.APNRangeH <> 0 Then
                        CType(cellAPNRange, XRTableCell).Text = Job.APNRangeL.ToString & "/" & Job.APNRangeH.ToString
                    Else
                        If Job.APNRangeL <> 0 Then
                            CType(cellAPNRange, XRTableCell).Text = Job.APNRangeL.ToString
                        End If
                        If Job.APNRangeH <> 0 Then
                            CType(cellAPNRange, XRTableCell).Text = Job.APNRangeH.ToString
                        End If
                    End If
                Else
                    CType(cellAPNRange, XRTableCell).Text = "0/0"
                    If Job.APNRangeL <> 0 And Job.APNRangeH <> 0 Then
                        CType(cellAPNRange, XRTableCell).Text = Job.APNRangeL.ToString & "/" & Job.APNRangeH.ToString
                    Else
                        If Job.APNRangeL <> 0 Then
                            CType(cellAPNRange, XRTableCell).Text = Job.APNRangeL.ToString
                        End If
                        If Job.APNRangeH <> 0 Then
                            CType(cellAPNRange, XRTableCell).Text = Job.APNRangeH.ToString
                        End If
                    End If
                End If
                CType(cellAPNUnit, XRTableCell).Text = Job.APNUnit
                CType(cellAPNFunction, XRTableCell).Text = Job.APNFunction
                CType(cellAPNLocation, XRTableCell).Text = Job.APNLocation

                ' The first job's remarks row is appended right after the designer rows, so it is
                ' the first row that tabDetails gains.
                Dim NewRow As New XRTableRow
                For K As Integer = 0 To 1

                    NewRow.Cells.Add(New XRTableCell)

                    Select Case K
                        Case 0
                            NewRow.Cells(K).WidthF = 155
                            NewRow.Cells(K).BackColor = Color.Transparent
                            NewRow.Cells(K).Font = FontNormalSmall
                            ' XRTableCell derives from XRLabel, so this cast succeeds. Multiline
                            ' lets remark text with line breaks flow onto several lines.
                            CType(NewRow.Cells(K), XRLabel).Multiline = True
                            NewRow.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow.Cells(K).Text = "Component remarks"
                        Case 1
                            ' 155 + 2555 = 2710, so the remarks row matches the full table width.
                            NewRow.Cells(K).WidthF = 2555
                            NewRow.Cells(K).BackColor = Color.Transparent
                            NewRow.Cells(K).Font = FontNormalSmall
                            CType(NewRow.Cells(K), XRLabel).Multiline = True
                            NewRow.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            ' Assigning Rtf parses the remarks as rich text, and reading Text
                            ' returns them without formatting. Remarks that are not valid RTF make
                            ' the Rtf setter throw ArgumentException.
                            TextFormatObject.Rtf = Job.ComponentRemarks
                            NewRow.Cells(K).Text = TextFormatObject.Text


                    End Select
                Next

                tabDetails.Rows.Add(NewRow)
            Else
                ' Later jobs get a heading row on a device change, exactly as in the other
                ' constructor.
                If Not Job.DeviceTitle = LastDevice Then
                    Dim NewRow As New XRTableRow

                    NewRow.Cells.Add(New XRTableCell)
                    NewRow.Cells(0).WidthF = 2710
                    NewRow.Cells(0).BackColor = Color.WhiteSmoke
                    NewRow.Cells(0).TextAlignment = TextAlignment.TopLeft
                    NewRow.Cells(0).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                    NewRow.Cells(0).Font = FontBold
                    NewRow.Cells(0).Text = Job.DeviceTitle
                    tabDetails.Rows.Add(NewRow)
                    LastDevice = Job.DeviceTitle
                End If

                Dim NewRow2 As New XRTableRow

                ' Same eleven-column layout and widths as the other constructor. These cells are
                ' given no explicit font, unlike the 9 pt regular used there.
                For K As Integer = 0 To 10
                    NewRow2.Cells.Add(New XRTableCell)
                    Select Case K
                        Case 0
                            NewRow2.Cells(K).WidthF = 155
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.LayoutNumber
                        Case 1
                            NewRow2.Cells(K).WidthF = 170
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.JobNumber
                        Case 2
                            NewRow2.Cells(K).WidthF = 415
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.JobTitle
                        Case 3
                            NewRow2.Cells(K).WidthF = 750
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            Select Case Language
                                Case "Polish"
                                    NewRow2.Cells(K).Text = Job.ComponentTitle
                                Case "English"
                                    NewRow2.Cells(K).Text = Job.ComponentTitleEng
                            End Select
                        Case 4
                            NewRow2.Cells(K).WidthF = 195
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            If Not Job.PeriodType = "H" Then
                                NewRow2.Cells(K).Text = Job.DueDate.ToShortDateString
                            Else
                                NewRow2.Cells(K).Text = Job.DueRunHours.ToString
                            End If
                        Case 5
                            NewRow2.Cells(K).WidthF = 185
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.APNNumber
                        Case 6
                            NewRow2.Cells(K).WidthF = 110
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.APNCode
                        Case 7
                            NewRow2.Cells(K).WidthF = 130
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            ' Range formatting here must match the designer cell rules above so
                            ' every row of this report shows ranges alike.
                            If Job.APNCode.Substring(0, 1) = "X" Then
                                NewRow2.Cells(K).Text = "-"
                                If Job.APNRangeL <> 0 And Job.APNRangeH <> 0 Then
                                    NewRow2.Cells(K).Text = Job.APNRangeL.ToString & "/" & Job.APNRangeH.ToString
                                Else
                                    If Job.APNRangeL <> 0 Then
                                        NewRow2.Cells(K).Text = Job.APNRangeL.ToString
                                    End If
                                    If Job.APNRangeH <> 0 Then
                                        NewRow2.Cells(K).Text = Job.APNRangeH.ToString
                                    End If
                                End If
                            Else
                                NewRow2.Cells(K).Text = "0/0"
                                If Job.APNRangeL <> 0 And Job.APNRangeH <> 0 Then
                                    NewRow2.Cells(K).Text = Job.APNRangeL.ToString & "/" & Job.APNRangeH.ToString
                                Else
                                    If Job.APNRangeL <> 0 Then
                                        NewRow2.Cells(K).Text = Job.APNRangeL.ToString
                                    End If
                                    If Job.APNRangeH <> 0 Then
                                        NewRow2.Cells(K).Text = Job.APNRangeH.ToString
                                    End If
                                End If
                            End If
                        Case 8
                            NewRow2.Cells(K).WidthF = 125
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopCenter
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.APNUnit
                        Case 9
                            NewRow2.Cells(K).WidthF = 200
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.APNFunction
                        Case 10
                            NewRow2.Cells(K).WidthF = 275
                            NewRow2.Cells(K).BackColor = Color.Transparent
                            NewRow2.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow2.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow2.Cells(K).Text = Job.APNLocation
                    End Select
                Next


                tabDetails.Rows.Add(NewRow2)

                ' Every later job is followed by its own remarks row, giving the order: optional
                ' heading, job row, remarks row.
                Dim NewRow3 As New XRTableRow

                For K As Integer = 0 To 1
                    NewRow3.Cells.Add(New XRTableCell)
                    Select Case K
                        Case 0
                            NewRow3.Cells(K).WidthF = 155
                            NewRow3.Cells(K).BackColor = Color.Transparent
                            NewRow3.Cells(K).Font = FontNormalSmall
                            CType(NewRow3.Cells(K), XRLabel).Multiline = True
                            NewRow3.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow3.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            NewRow3.Cells(K).Text = "Component remarks"
                        Case 1
                            NewRow3.Cells(K).WidthF = 2555
                            NewRow3.Cells(K).BackColor = Color.Transparent
                            NewRow3.Cells(K).Font = FontNormalSmall
                            CType(NewRow3.Cells(K), XRLabel).Multiline = True
                            NewRow3.Cells(K).TextAlignment = TextAlignment.TopLeft
                            NewRow3.Cells(K).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            ' The same RichTextBox is overwritten for each job, so its Text only
                            ' ever holds the current job's remarks.
                            TextFormatObject.Rtf = Job.ComponentRemarks
                            NewRow3.Cells(K).Text = TextFormatObject.Text
                    End Select
                Next


                tabDetails.Rows.Add(NewRow3)

            End If
            Job = Nothing
        Next

        ' Releases the RichTextBox once all rows are built. This is only reached if the loop
        ' finishes without an exception.
        TextFormatObject.Dispose()

    End Sub

End Class
