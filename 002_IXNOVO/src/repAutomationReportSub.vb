''' <summary>
''' Builds one section of an automation job report by filling a DevExpress table, tabDetails, from a
''' slice of a job list. Each constructor picks the slice from PartNumber and writes the first job
''' of the slice into the cells made in the designer. For every later job it appends a new
''' XRTableRow, adding a bold device heading row first whenever the device title changes. LastDevice
''' carries the device of the job printed just before the slice, so a section that continues the
''' same device hides its heading row instead of repeating it. The second constructor does the same
''' and also adds a "Sensor data" row under every job, holding the plain text of that job's RTF
''' remarks.
''' </summary>
Public Class repAutomationReportSub

    ''' <summary>
    ''' Shared Font instances: the bold one goes to device heading rows, the normal one to the data
    ''' cells built in the first constructor, and the small one to the sensor data rows. Every
    ''' created cell points at one of these same three objects.
    ''' </summary>
    Private FontBold As New Font("Arial", 9, FontStyle.Bold)
    Private FontNormal As New Font("Arial", 9, FontStyle.Regular)
    Private FontNormalSmall As New Font("Arial", 8, FontStyle.Regular)

    ''' <summary>
    ''' Inclusive index bounds into JobsList for the slice this report prints, set by the PartNumber
    ''' switch in either constructor. If intTo is below intFrom, the job loop runs no times and only
    ''' the designer layout is shown.
    ''' </summary>
    Dim intFrom As Integer = 0
    Dim intTo As Integer = 0

    ''' <summary>
    ''' PartNumber 0 prints the whole list, and 1 to 4 each print a block of up to 500 jobs.
    ''' Language selects which component title is shown. LastDevice is passed ByVal, so the updates
    ''' made to it inside this constructor never reach the caller.
    ''' </summary>
    Sub New(ByRef JobsList As IXNOVO.clsMAJobList, ByVal PartNumber As Integer, ByVal LastDevice As String, ByVal Language As String)

        InitializeComponent()

        ' Part n (1 to 4) covers indices 500*(n-1) to 500*n-1, clipped to the last index. For
        ' example, with Count = 1234, part 3 gives 1000 to 1233 (234 jobs). Part 4 gives 1500 to
        ' 1233, so its loop is skipped.
        Select Case PartNumber
            ' Covers the whole list. An empty list gives intTo = -1, so no job is printed.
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

            ' Any other PartNumber leaves both bounds at their initial 0, so the loop visits index
            ' 0 only.
            Case Else

        End Select


        ' Jobs are visited in list order, and a heading is emitted each time the device differs
        ' from the previous job. A device therefore gets a single heading only if its jobs are
        ' adjacent in JobsList.
        For jobItem As Integer = intFrom To intTo
            Dim job As clsMAJob = JobsList(jobItem)

            ' The first job of the slice reuses the fixed cells laid out in the designer instead
            ' of creating a new row. Every later job takes the Else branch and gets a row built in
            ' code.
            If jobItem = intFrom Then

                ' If the job before this slice had the same device, its heading is already on the
                ' previous section. Row 0, which holds the device heading, is then hidden rather
                ' than printed again.
                If LastDevice = job.DeviceTitle Then
                    tabDetails.Rows(0).Visible = False
                Else
                    cellDevice.Text = job.DeviceTitle
                    LastDevice = job.DeviceTitle
                End If

                cellLayout.Text = job.LayoutNumber
                cellJobNumber.Text = job.JobNumber
                cellJobTitle.Text = job.JobTitle

                ' Only the values "Polish" and "English" are handled. Any other Language leaves
                ' the component title cell's text unchanged.
                Select Case Language
                    Case "Polish"
                        cellComponentTitle.Text = job.ComponentTitle
                    Case "English"
                        cellComponentTitle.Text = job.ComponentTitleEng
                End Select

                ' PeriodType "H" means the due point is a run-hours count. Any other value prints
                ' DueDate in the current culture's short date format.
                If job.PeriodType <> "H" Then
                    cellDue.Text = job.DueDate.ToShortDateString
                Else
                    cellDue.Text = job.DueRunHours.ToString

                End If
                cellAPNNumber.Text = job.APNNumber

                cellAPNCode.Text = job.APNCode
                ' The range text depends on whether APNCode starts with "X", so APNCode must have
                ' at least one character; Substring(0, 1) throws on an empty string. The only
                ' difference between the branches is the text shown when both limits are zero: "-"
                ' for X codes and "0/0" otherwise.
                If job.APNCode.Substring(0, 1) = "X" Then
                    cellAPNRange.Text = "-"
                    ' VB evaluates "=" before "Not", so each test reads "limit is nonzero". For
                    ' example, L=5, H=10 gives "5/10", L=5, H=0 gives "5", L=0, H=7 gives "7", and
                    ' both zero keep the default set above.
                    If Not job.APNRangeL = 0 And Not job.APNRangeH = 0 Then
                        cellAPNRange.Text = job.APNRangeL.ToString & "/" & job.APNRangeH.ToString
                    Else
                        If Not job.APNRangeL = 0 Then
                            cellAPNRange.Text = job.APNRangeL.ToString
                        End If
                        If Not job.APNRangeH = 0 Then
                            cellAPNRange.Text = job.APNRangeH.ToString
                        End If
                    End If
                Else
                    ' Same range rules as the X branch, but both limits zero show "0/0". For
                    ' example, L=0, H=0 gives "0/0", and L=12, H=0 gives "12".
                    cellAPNRange.Text = "0/0"
                    If Not job.APNRangeL = 0 And Not job.APNRangeH = 0 Then
                        cellAPNRange.Text = job.APNRangeL.ToString & "/" & job.APNRangeH.ToString
                    Else
                        If Not job.APNRangeL = 0 Then
                            cellAPNRange.Text = job.APNRangeL.ToString
                        End If
                        If Not job.APNRangeH = 0 Then
                            cellAPNRange.Text = job.APNRangeH.ToString
                        End If
                    End If
                End If
                cellAPNUnit.Text = job.APNUnit
                cellAPNFunction.Text = job.APNFunction
                cellAPNLocation.Text = job.APNLocation
            Else


                ' A new device starts here, so a single full-width cell (2710, the sum of the
                ' eleven data column widths) is appended as a bold heading before the job's row.
                ' LastDevice is then moved on so later jobs of the same device add no heading.
                If Not job.DeviceTitle = LastDevice Then
                    Dim XrTableRow3 As New DevExpress.XtraReports.UI.XRTableRow
                    XrTableRow3.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    XrTableRow3.Cells(0).WidthF = 2710
                    XrTableRow3.Cells(0).BackColor = System.Drawing.Color.WhiteSmoke
                    XrTableRow3.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                    XrTableRow3.Cells(0).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                    XrTableRow3.Cells(0).Font = FontBold
                    XrTableRow3.Cells(0).Text = job.DeviceTitle
                    tabDetails.Rows.Add(XrTableRow3)
                    LastDevice = job.DeviceTitle
                End If

                ' One data row per job, with eleven cells whose widths
                ' 155+170+415+750+195+185+110+130+125+200+275 add up to 2710. This keeps the
                ' columns aligned with the heading rows and the designer cells.
                Dim XrTableRow2 As New DevExpress.XtraReports.UI.XRTableRow


                ' Cells are added in index order, so the value of i picks both the column's layout
                ' and its job field. The Case Else branch is never reached, because i only runs
                ' from 0 to 10.
                For i As Integer = 0 To 10

                    XrTableRow2.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case i
                        Case 0
                            XrTableRow2.Cells(i).WidthF = 155
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.LayoutNumber

                        Case 1
                            XrTableRow2.Cells(i).WidthF = 170
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.JobNumber

                        Case 2
                            XrTableRow2.Cells(i).WidthF = 415
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.JobTitle

                        Case 3
                            XrTableRow2.Cells(i).WidthF = 750
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' Same language rule as the first job: only "Polish" and "English"
                            ' fill this cell. Any other value leaves the new cell empty.
                            Select Case Language
                                Case "Polish"
                                    XrTableRow2.Cells(i).Text = job.ComponentTitle
                                Case "English"
                                    XrTableRow2.Cells(i).Text = job.ComponentTitleEng
                            End Select

                        Case 4
                            XrTableRow2.Cells(i).WidthF = 195
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            If job.PeriodType <> "H" Then
                                XrTableRow2.Cells(i).Text = job.DueDate.ToShortDateString
                            Else
                                XrTableRow2.Cells(i).Text = job.DueRunHours.ToString

                            End If

                        Case 5
                            XrTableRow2.Cells(i).WidthF = 185
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.APNNumber

                        Case 6
                            XrTableRow2.Cells(i).WidthF = 110
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.APNCode

                        Case 7
                            XrTableRow2.Cells(i).WidthF = 130
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' Repeats the range formatting used for the designer's range cell, so
                            ' first and later jobs print the same text for the same limits.
                            If job.APNCode.Substring(0, 1) = "X" Then
                                XrTableRow2.Cells(i).Text = "-"
                                If Not job.APNRangeL = 0 And Not job.APNRangeH = 0 Then
                                    XrTableRow2.Cells(i).Text = job.APNRangeL.ToString & "/" & job.APNRangeH.ToString
                                Else
                                    If Not job.APNRangeL = 0 Then
                                        XrTableRow2.Cells(i).Text = job.APNRangeL.ToString
                                    End If
                                    If Not job.APNRangeH = 0 Then
                                        XrTableRow2.Cells(i).Text = job.APNRangeH.ToString
                                    End If
                                End If
                            Else
                                XrTableRow2.Cells(i).Text = "0/0"
                                If Not job.APNRangeL = 0 And Not job.APNRangeH = 0 Then
                                    XrTableRow2.Cells(i).Text = job.APNRangeL.ToString & "/" & job.APNRangeH.ToString
                                Else
                                    If Not job.APNRangeL = 0 Then
                                        XrTableRow2.Cells(i).Text = job.APNRangeL.ToString
                                    End If
                                    If Not job.APNRangeH = 0 Then
                                        XrTableRow2.Cells(i).Text = job.APNRangeH.ToString
                                    End If
                                End If
                            End If

                        Case 8
                            XrTableRow2.Cells(i).WidthF = 125
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.APNUnit

                        Case 9
                            XrTableRow2.Cells(i).WidthF = 200
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.APNFunction

                        Case 10
                            XrTableRow2.Cells(i).WidthF = 275
                            XrTableRow2.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow2.Cells(i).Font = FontNormal
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.APNLocation

                        Case Else

                    End Select

                Next

                ' The data row is appended after any heading row added above, which keeps each
                ' heading directly before its device's first job.
                tabDetails.Rows.Add(XrTableRow2)

            End If

            ' Drops the reference to the job before the next iteration reads the next one.
            job = Nothing

        Next

    End Sub
    ''' <summary>
    ''' Takes the same arguments as the first constructor plus IsCheckList, and builds the same
    ''' table. In addition, each job is followed by a two-cell "Sensor data" row, which is 155 wide
    ''' for the label and 2555 for the text, together 2710.
    ''' </summary>
    Sub New(ByRef JobsList As IXNOVO.clsMAJobList, ByVal PartNumber As Integer, ByVal LastDevice As String, ByVal Language As String, ByVal IsCheckList As Boolean)

        InitializeComponent()

        ' A single hidden RichTextBox is reused for every job to turn ComponentRemarks from RTF
        ' into plain text through its Text property. It is disposed after the loop, so its
        ' lifetime is this constructor only.
        Dim Rtf As System.Windows.Forms.RichTextBox
        Rtf = New System.Windows.Forms.RichTextBox()


        ' Same 500-job slicing as the first constructor. For example, with Count = 700, part 2
        ' prints indices 500 to 699.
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

            Case Else

        End Select

        For jobItem As Integer = intFrom To intTo
            Dim job As clsMAJob = JobsList(jobItem)

            ' Fills the designer cells for the first job, then appends that job's sensor data row
            ' after them.
            If jobItem = intFrom Then

                If LastDevice = job.DeviceTitle Then
                    tabDetails.Rows(0).Visible = False
                Else
                    cellDevice.Text = job.DeviceTitle
                    LastDevice = job.DeviceTitle
                End If

                ' Sets the device text even when row 0 was just hidden, so the cell always holds
                ' the slice's first device. Whether that text shows still depends on the row's
                ' visibility.
                cellDevice.Text = job.DeviceTitle


                cellLayout.Text = job.LayoutNumber
                cellJobNumber.Text = job.JobNumber
                cellJobTitle.Text = job.JobTitle

                Select Case Language
                    Case "Polish"
                        cellComponentTitle.Text = job.ComponentTitle
                    Case "English"
                        cellComponentTitle.Text = job.ComponentTitleEng
                End Select

                If job.PeriodType <> "H" Then
                    cellDue.Text = job.DueDate.ToShortDateString
                Else
                    cellDue.Text = job.DueRunHours.ToString

                End If
                cellAPNNumber.Text = job.APNNumber

                cellAPNCode.Text = job.APNCode
                If job.APNCode.Substring(0, 1) = "X" Then
                    cellAPNRange.Text = "-"
                    If Not job.APNRangeL = 0 And Not job.APNRangeH = 0 Then
                        cellAPNRange.Text = job.APNRangeL.ToString & "/" & job.APNRangeH.ToString
                    Else
                        If Not job.APNRangeL = 0 Then
                            cellAPNRange.Text = job.APNRangeL.ToString
                        End If
                        If Not job.APNRangeH = 0 Then
                            cellAPNRange.Text = job.APNRangeH.ToString
                        End If
                    End If
                Else
                    cellAPNRange.Text = "0/0"
                    If Not job.APNRangeL = 0 And Not job.APNRangeH = 0 Then
                        cellAPNRange.Text = job.APNRangeL.ToString & "/" & job.APNRangeH.ToString
                    Else
                        If Not job.APNRangeL = 0 Then
                            cellAPNRange.Text = job.APNRangeL.ToString
                        End If
                        If Not job.APNRangeH = 0 Then
                            cellAPNRange.Text = job.APNRangeH.ToString
                        End If
                    End If
                End If
                cellAPNUnit.Text = job.APNUnit
                cellAPNFunction.Text = job.APNFunction
                cellAPNLocation.Text = job.APNLocation


                ' The sensor data row for the first job goes after the designer rows, which places
                ' it under the first job's data.
                Dim XrTableRow3 As New DevExpress.XtraReports.UI.XRTableRow

                For i As Integer = 0 To 1

                    XrTableRow3.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case i
                        Case 0
                            XrTableRow3.Cells(i).WidthF = 155
                            XrTableRow3.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow3.Cells(i).Font = FontNormalSmall
                            XrTableRow3.Cells(i).Multiline = True
                            XrTableRow3.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow3.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow3.Cells(i).Text = "Sensor data"

                        Case 1
                            XrTableRow3.Cells(i).WidthF = 2555
                            XrTableRow3.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow3.Cells(i).Font = FontNormalSmall
                            XrTableRow3.Cells(i).Multiline = True
                            XrTableRow3.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow3.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' Assigning the Rtf property parses ComponentRemarks as RTF markup,
                            ' and Text then returns it without formatting. The cell is set to
                            ' Multiline so line breaks in the remarks are kept.
                            Rtf.Rtf = job.ComponentRemarks
                            XrTableRow3.Cells(i).Text = Rtf.Text

                    End Select

                Next

                tabDetails.Rows.Add(XrTableRow3)

            Else


                ' Same device heading logic as the first constructor: a 2710-wide bold row is
                ' added only when the device differs from the previous job's.
                If Not job.DeviceTitle = LastDevice Then
                    Dim XrTableRow3 As New DevExpress.XtraReports.UI.XRTableRow
                    XrTableRow3.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    XrTableRow3.Cells(0).WidthF = 2710
                    XrTableRow3.Cells(0).BackColor = System.Drawing.Color.WhiteSmoke
                    XrTableRow3.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                    XrTableRow3.Cells(0).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                    XrTableRow3.Cells(0).Font = FontBold
                    XrTableRow3.Cells(0).Text = job.DeviceTitle
                    tabDetails.Rows.Add(XrTableRow3)
                    LastDevice = job.DeviceTitle
                End If

                Dim XrTableRow2 As New DevExpress.XtraReports.UI.XRTableRow


                ' Same eleven columns and widths as the first constructor. These cells set no back
                ' colour or font, so they take their appearance from the row and table they are
                ' added to, not from FontNormal.
                For i As Integer = 0 To 10

                    XrTableRow2.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case i
                        Case 0
                            XrTableRow2.Cells(i).WidthF = 155
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.LayoutNumber

                        Case 1
                            XrTableRow2.Cells(i).WidthF = 170
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.JobNumber

                        Case 2
                            XrTableRow2.Cells(i).WidthF = 415
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.JobTitle

                        Case 3
                            XrTableRow2.Cells(i).WidthF = 750
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            Select Case Language
                                Case "Polish"
                                    XrTableRow2.Cells(i).Text = job.ComponentTitle
                                Case "English"
                                    XrTableRow2.Cells(i).Text = job.ComponentTitleEng
                            End Select

                        Case 4
                            XrTableRow2.Cells(i).WidthF = 195
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            If job.PeriodType <> "H" Then
                                XrTableRow2.Cells(i).Text = job.DueDate.ToShortDateString
                            Else
                                XrTableRow2.Cells(i).Text = job.DueRunHours.ToString

                            End If

                        Case 5
                            XrTableRow2.Cells(i).WidthF = 185
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.APNNumber

                        Case 6
                            XrTableRow2.Cells(i).WidthF = 110
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.APNCode

                        Case 7
                            XrTableRow2.Cells(i).WidthF = 130
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' Same range rules as above. Both limits zero give "-" for codes
                            ' starting with "X" and "0/0" for all other codes, and a single
                            ' nonzero limit prints alone.
                            If job.APNCode.Substring(0, 1) = "X" Then
                                XrTableRow2.Cells(i).Text = "-"
                                If Not job.APNRangeL = 0 And Not job.APNRangeH = 0 Then
                                    XrTableRow2.Cells(i).Text = job.APNRangeL.ToString & "/" & job.APNRangeH.ToString
                                Else
                                    If Not job.APNRangeL = 0 Then
                                        XrTableRow2.Cells(i).Text = job.APNRangeL.ToString
                                    End If
                                    If Not job.APNRangeH = 0 Then
                                        XrTableRow2.Cells(i).Text = job.APNRangeH.ToString
                                    End If
                                End If
                            Else
                                XrTableRow2.Cells(i).Text = "0/0"
                                If Not job.APNRangeL = 0 And Not job.APNRangeH = 0 Then
                                    XrTableRow2.Cells(i).Text = job.APNRangeL.ToString & "/" & job.APNRangeH.ToString
                                Else
                                    If Not job.APNRangeL = 0 Then
                                        XrTableRow2.Cells(i).Text = job.APNRangeL.ToString
                                    End If
                                    If Not job.APNRangeH = 0 Then
                                        XrTableRow2.Cells(i).Text = job.APNRangeH.ToString
                                    End If
                                End If
                            End If

                        Case 8
                            XrTableRow2.Cells(i).WidthF = 125
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.APNUnit

                        Case 9
                            XrTableRow2.Cells(i).WidthF = 200
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.APNFunction

                        Case 10
                            XrTableRow2.Cells(i).WidthF = 275
                            XrTableRow2.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow2.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow2.Cells(i).Text = job.APNLocation

                        Case Else

                    End Select

                Next

                ' The data row must be added before the sensor row below so that each job's
                ' remarks print directly under it.
                tabDetails.Rows.Add(XrTableRow2)

                ' A fresh sensor data row per job: a small-font label cell plus a wide Multiline
                ' cell holding the job's remarks as plain text.
                Dim XrTableRow4 As New DevExpress.XtraReports.UI.XRTableRow

                For i As Integer = 0 To 1

                    XrTableRow4.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case i
                        Case 0
                            XrTableRow4.Cells(i).WidthF = 155
                            XrTableRow4.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow4.Cells(i).Font = FontNormalSmall
                            XrTableRow4.Cells(i).Multiline = True
                            XrTableRow4.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow4.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            XrTableRow4.Cells(i).Text = "Sensor data"

                        Case 1
                            XrTableRow4.Cells(i).WidthF = 2555
                            XrTableRow4.Cells(i).BackColor = System.Drawing.Color.Transparent
                            XrTableRow4.Cells(i).Font = FontNormalSmall
                            XrTableRow4.Cells(i).Multiline = True
                            XrTableRow4.Cells(i).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            XrTableRow4.Cells(i).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' Reuses the same RichTextBox. Setting Rtf replaces its previous
                            ' content, so no text carries over from the prior job.
                            Rtf.Rtf = job.ComponentRemarks
                            XrTableRow4.Cells(i).Text = Rtf.Text

                    End Select

                Next

                tabDetails.Rows.Add(XrTableRow4)

            End If

            job = Nothing

        Next

        ' Releases the RichTextBox once every job has been converted. It must stay alive until
        ' after the loop, because every sensor row reads from it.
        Rtf.Dispose()

    End Sub

End Class
