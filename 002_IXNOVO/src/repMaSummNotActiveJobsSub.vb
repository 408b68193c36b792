' Builds the rows of a DevExpress report table listing not-active jobs, one row per job in the
' order of the given list. For each job, a log book list is loaded by the job's ItemStamp through
' the connection string. The first entry whose ValueType is "Job activity" supplies the date and
' signature columns, and "-" is shown when none matches. The first job fills the table row already
' laid out in the designer, and each later job gets a new four-cell row appended to
' tabNotActiveJobs.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports System.Drawing.Printing

Public Class repMaSummNotActiveJobsSub
    ''' <summary>
    ''' Runs only the designer setup, so the table keeps its designed content and no job data is
    ''' loaded.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' With an empty NotActiveJobsList the loop body never runs, and the designer's first-row cells
    ''' keep whatever text they were designed with.
    ''' </summary>
    Sub New(NotActiveJobsList As clsMAJobList, DatabaseConnectionString As String)

        ' Dieser Aufruf ist für den Designer.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Dim tableFont1 As New System.Drawing.Font("Arial", 9.75, FontStyle.Regular)
        Dim tableFont2 As New System.Drawing.Font("Arial", 9.75, FontStyle.Bold)

        Dim LogBookList As clsMALogItemItemList

        For i = 0 To NotActiveJobsList.Count - 1

            ' A fresh log book list is fetched for every job, so the number of lookups equals the
            ' number of jobs.
            LogBookList = New clsMALogItemItemList(NotActiveJobsList(i).ItemStamp, DatabaseConnectionString)

            ' Row 0 of the table already exists from the designer, so only jobs after the first
            ' need a row built in code.
            If i = 0 Then

                With NotActiveJobsList(i)

                    tabcellNumber.Text = .JobNumber
                    tabcellTitle.Text = .JobTitle
                    tabcellDate.Text = "-"
                    tabcellSignature.Text = "-"

                    ' The loop exits on the first match, so the earliest "Job activity" entry in
                    ' list order wins, and the "-" placeholders stay when there is none.
                    For j = 0 To LogBookList.Count - 1

                        If LogBookList(j).ValueType = "Job activity" Then

                            tabcellDate.Text = LogBookList(j).DateTime.ToShortDateString()
                            tabcellSignature.Text = LogBookList(j).LogUserName

                            Exit For

                        End If

                    Next

                End With

            Else

                Dim detailRow As New XRTableRow

                ' Each pass adds its cell before configuring it, so Cells(j) is always the cell
                ' just created. The widths 190, 1030, 220 and 415 add up to 1855.
                For j = 0 To 3

                    detailRow.Cells.Add(New XRTableCell())

                    Select Case j

                        Case 0

                            detailRow.Cells(j).WidthF = 190
                            detailRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                            ' All added cells share the single tableFont1 instance.
                            CType(detailRow.Cells(j), XRControl).Font = tableFont1
                            CType(detailRow.Cells(j), XRControl).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            CType(detailRow.Cells(j), XRTableCell).Text = NotActiveJobsList(i).JobNumber


                        Case 1

                            detailRow.Cells(j).WidthF = 1030
                            detailRow.Cells(j).TextAlignment = TextAlignment.TopLeft
                            CType(detailRow.Cells(j), XRControl).Font = tableFont1
                            CType(detailRow.Cells(j), XRControl).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            CType(detailRow.Cells(j), XRTableCell).Text = NotActiveJobsList(i).JobTitle

                        Case 2

                            detailRow.Cells(j).WidthF = 220
                            detailRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                            CType(detailRow.Cells(j), XRControl).Font = tableFont1
                            CType(detailRow.Cells(j), XRControl).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            CType(detailRow.Cells(j), XRTableCell).Text = "-"

                            ' This repeats the first-row search per column: here it takes the
                            ' date, and column 3 takes the user name, both from the first "Job
                            ' activity" entry.
                            For k = 0 To LogBookList.Count - 1

                                If LogBookList(k).ValueType = "Job activity" Then

                                    CType(detailRow.Cells(j), XRTableCell).Text = LogBookList(k).DateTime.ToShortDateString()
                                    Exit For

                                End If

                            Next


                        Case 3

                            detailRow.Cells(j).WidthF = 415
                            detailRow.Cells(j).TextAlignment = TextAlignment.TopLeft
                            CType(detailRow.Cells(j), XRControl).Font = tableFont1
                            CType(detailRow.Cells(j), XRControl).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            CType(detailRow.Cells(j), XRTableCell).Text = "-"

                            For k = 0 To LogBookList.Count - 1

                                If LogBookList(k).ValueType = "Job activity" Then

                                    CType(detailRow.Cells(j), XRTableCell).Text = LogBookList(k).LogUserName
                                    Exit For

                                End If

                            Next

                    End Select

                Next

                ' The row is appended only after all four cells are filled, so the rows follow the
                ' list order.
                Me.tabNotActiveJobs.Rows.Add(detailRow)

            End If

        Next


        tableFont2.Dispose()
    End Sub


End Class
