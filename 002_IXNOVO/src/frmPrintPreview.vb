''' <summary>
''' Previews and prints one of three reports chosen by flgCaller: a user's login details with fixed
''' activation instructions, a table of new events, or a task with its involved, enclosures and
''' documents tables. On Shown the matching PrintDocument is handed to the preview control, and the
''' control's rendering raises that document's PrintPage handler once per page. Each handler reads
''' the public Print* arrays and advances the form's row cursors, so the next page resumes where the
''' last one stopped. The flgPrinting flag separates the two kinds of run: preview renderings count
''' pages for the status bar and the Back/Forward buttons, while the print button resets the
''' cursors, swaps in a standard print controller, raises the flag so the handlers switch drawing
''' units, and restores everything afterwards.
''' </summary>
Public Class frmPrintPreview
    ''' <summary>
    ''' Passed to Vessel.LoadByItemStamp in Load; the loaded vessel's IMO number later forms part of
    ''' the frame key released in FormClosing.
    ''' </summary>
    Public flgVesselItemStamp As String
    ''' <summary>
    ''' "UserNewEdit", "AlertControl" or "TaskNewEdit" pick the document both in Shown and in the
    ''' print button. Any other value leaves the preview without a document and makes the print
    ''' button print nothing. The value is also appended to the frame key on closing.
    ''' </summary>
    Public flgCaller As String
    ''' <summary>
    ''' True while a real print runs. The PrintPage handlers then switch to point-based drawing
    ''' units and stop advancing the page counters that preview renderings fill.
    ''' </summary>
    Public flgPrinting As Boolean
    Private Vessel As New clsVessel(New clsVesselPathCollection)
    ''' <summary>
    ''' Zero-based index of the page chosen with Back/Forward. It is passed to procSetUpButtons,
    ''' which clamps it before showing that page.
    ''' </summary>
    Private intActualPageNumber As Int32 = 0
    ''' <summary>
    ''' Number drawn in each page footer. It is incremented only while the preview renders.
    ''' </summary>
    Private intPageNumber As Integer = 0
    ''' <summary>
    ''' Pages rendered by the preview so far. The status bar shows it, and procSetUpButtons uses it
    ''' as the upper limit for navigation.
    ''' </summary>
    Private intTotalPagesNumber As Integer = 0
    ''' <summary>
    ''' Row cursor shared by two reports. In the task report it is the index of the next
    ''' PrintDataTaskNewEdit field, and 13 means all fields are drawn and the tables are in
    ''' progress. In the events report it is the next event row. It keeps its value between
    ''' PrintPage calls, so each page starts where the previous one stopped.
    ''' </summary>
    Private intRowNo As Integer = 0
    ''' <summary>
    ''' Next row to draw in the involved, enclosures and documents tables. Each cursor indexes the
    ''' second dimension of its table array.
    ''' </summary>
    Private intTAInvolvedRowNo As Integer = 0
    Private intTAEnclosuresRowNo As Integer = 0
    Private intTADocumentsRowNo As Integer = 0
    ''' <summary>
    ''' Extra space kept above the margin bottom in every fit test of the task report. Nothing in
    ''' this form changes it from 0, so the limit is the margin bottom itself.
    ''' </summary>
    Private intTestBoundsOffset As Integer = 0

    ''' <summary>
    ''' Each PrintDocument drives one report through its own PrintPage handler. The preview and the
    ''' print button both run the same handler.
    ''' </summary>
    Private WithEvents PrintDocUserNewEdit As New Drawing.Printing.PrintDocument
    Private WithEvents PrintDocNewEvents As New Drawing.Printing.PrintDocument
    Private WithEvents PrintDocTaskNewEdit As New Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Only elements 0 to 5 are printed: first name, last name, position, login, password and
    ''' access level.
    ''' </summary>
    Public PrintDataUserNewEdit(10) As String
    ''' <summary>
    ''' Events table. The first index is the column: 0 is an image index into imlNewEvents, 1 the
    ''' vessel, 2 the event name, 3 the date and 4 the description. The second index is the row. As
    ''' declared, the array has a single row.
    ''' </summary>
    Public PrintInfoPanelEvents(4, 0) As String

    ''' <summary>
    ''' Task fields 0 to 12 are drawn in this order by the task page handler. The array's upper
    ''' bound, 12, ends the field sequence.
    ''' </summary>
    Public PrintDataTaskNewEdit(12) As String
    ''' <summary>
    ''' Involved table: five columns (realization, position, status, completed, person in charge) by
    ''' rows along the second index.
    ''' </summary>
    Public PrintTableTaskNewEditInvolved(4, 0) As String
    ''' <summary>
    ''' Only column 0 of the enclosures and documents tables is printed. Rows run along the second
    ''' index, and each array starts with one row.
    ''' </summary>
    Public PrintTableTaskNewEditEnclosures(0, 0) As String
    Public PrintTableTaskNewEditDocuments(0, 0) As String

    Private Sub frmPrintPreview_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Refreshes the main form each time this window loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmPrintPreview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Pairs with GetFormSize in Load, which reads the same form's size.
        SaveFormSize(Me, Nothing)
        ' The frame key joins the IMO number of the vessel loaded in Load with flgCaller, so a
        ' preview opened for another report or vessel gives a different key.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", (Vessel.VesselIMONo & flgCaller), 1, "View")
    End Sub

    Private Sub frmPrintPreview_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim gs As Drawing.Graphics
        gs = CreateGraphics()

        ' Fonts are rescaled only when the screen is not at 96 dpi. At 120 dpi a 9-point toolbar,
        ' zoom box or status font becomes 9 * 96 / 120 = 7.2 points. The form and preview fonts
        ' use 100 in place of 96, so a 9-point form font becomes 7.5 points.
        If gs.DpiX <> 96 Then
            'Set the form font size:
            Font = New System.Drawing.Font(Font.FontFamily, Font.Size * 100 / gs.DpiX)
            tsPrintMenu.Font = New System.Drawing.Font(tsPrintMenu.Font.FontFamily, tsPrintMenu.Font.Size * 96 / gs.DpiX)
            tsbtnZoom.Font = New System.Drawing.Font(tsbtnZoom.Font.FontFamily, tsbtnZoom.Font.Size * 96 / gs.DpiX)
            ssPrintStatus.Font = New System.Drawing.Font(ssPrintStatus.Font.FontFamily, ssPrintStatus.Font.Size * 96 / gs.DpiX)
            ' The preview control's font is also set to bold here.
            prevPreview.Font = New System.Drawing.Font(prevPreview.Font.FontFamily, prevPreview.Font.Size * 100 / gs.DpiX, Drawing.FontStyle.Bold)
        End If

        GetFormSize(Me, False)

        ' flgVesselItemStamp must be set before the form loads, because the vessel is read only
        ' here.
        Vessel.LoadByItemStamp(flgVesselItemStamp)

        ' The form starts at 100% zoom with one page per row; tsbtn1c and tsbtn2c switch between
        ' one and two columns.
        tsbtnZoom.Text = "100%"
        prevPreview.Columns = 1

    End Sub

    ''' <summary>
    ''' Clamps the requested zero-based page to 0 through intTotalPagesNumber - 1, shows it, and
    ''' enables Back/Forward to match. The zero-count test comes last because with no pages counted
    ''' the upper clamp yields -1. For example, with 3 pages a request for 5 becomes 2: Back is
    ''' enabled, Forward is disabled, and the status shows 3.
    ''' </summary>
    Private Sub procSetUpButtons(PageToDisplay As Integer)
        If PageToDisplay < 0 Then PageToDisplay = 0
        If PageToDisplay > intTotalPagesNumber - 1 Then PageToDisplay = intTotalPagesNumber - 1
        If intTotalPagesNumber = 0 Then PageToDisplay = 0

        Select Case PageToDisplay
            Case 0
                prevPreview.StartPage = 0

                ' On the first page, Forward is enabled whenever the page count is not exactly 1,
                ' and that includes a count of 0.
                If intTotalPagesNumber = 1 Then
                    tsbtnBack.Enabled = False
                    tsbtnForward.Enabled = False
                Else
                    tsbtnBack.Enabled = False
                    tsbtnForward.Enabled = True
                End If

            Case Is > 0
                prevPreview.StartPage = PageToDisplay

                ' The last page disables Forward. A middle page enables both buttons.
                If PageToDisplay = intTotalPagesNumber - 1 Then
                    tsbtnBack.Enabled = True
                    tsbtnForward.Enabled = False
                Else
                    tsbtnBack.Enabled = True
                    tsbtnForward.Enabled = True
                End If

        End Select

        ' StartPage is zero-based, so the status shows it plus one.
        ssPrintStatusPageNo.Text = (prevPreview.StartPage + 1).ToString

    End Sub
    '================================================================================================================================================================================================

    ''' <summary>
    ''' Mono's printer draws lines in 1/100 inch, the page's unit, but lays text out in points taken as 96-dpi pixels: a
    ''' print run draws in points scaled to 1/100 inch, so that its text stands inside the margins as the preview shows it.
    ''' </summary>
    Private Shared Sub DrawInHundredthsOfAnInch(g As Graphics)
        ' With Point as the page unit, one unit is 1/72 inch. Scaling by 0.72 turns 100 drawing
        ' units into 72 points, which is one inch. The coordinates the handlers take from
        ' MarginBounds, in 1/100 inch, therefore land where they would in the preview.
        g.PageUnit = GraphicsUnit.Point
        g.Transform = New System.Drawing.Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
    End Sub
    ''' <summary>
    ''' Draws one page of the task report per call, resuming from intRowNo and the three table
    ''' cursors. Fields 0 to 10 are drawn in sequence without page checks. The description and
    ''' comments either fit or move whole to the next page. The tables then fill row by row until
    ''' the page bottom, and HasMorePages is set when anything remains once the page is full.
    ''' </summary>
    Private Sub PrintDocTaskNewEdit_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles PrintDocTaskNewEdit.PrintPage
        'Notes - A4 paper = 210 x 297 mm
        '         mm = 0.003937 inch
        '        1 inch = 1440 twips - if size need to be specified in twips
        Dim printFnt = New Font("Arial", 10)
        Dim mesuredsize As SizeF
        ' LineHeight is measured before DrawInHundredthsOfAnInch changes the page unit, so it is
        ' taken in the unit the graphics has at that moment, the same unit as the margin values
        ' read below.
        Dim LineHeight As Single = printFnt.GetHeight(e.Graphics)
        Dim printFormat As New StringFormat
        Dim textHeight As Integer = 0

        ' topMargin starts as the top margin and serves from here on as the running y position of
        ' the next line.
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        If flgPrinting Then DrawInHundredthsOfAnInch(e.Graphics)


        ' Only preview renderings count pages. The total feeds the status bar and the navigation
        ' limit in procSetUpButtons.
        If Not flgPrinting Then
            intPageNumber += 1
            intTotalPagesNumber += 1
            ssPrintStatusPageNoTotal.Text = intTotalPagesNumber.ToString
        End If

        e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        ' The logo is drawn 90 by 18 at half the top-margin height, level with the date at the
        ' right.
        e.Graphics.DrawImage(My.Resources.VOYAGER_120x24, leftMargin, topMargin / 2, 90, 18)

        ' Far alignment anchored at MarginBounds.Right right-aligns the date against the right
        ' margin.
        printFormat.Alignment = StringAlignment.Far
        e.Graphics.DrawString(Date.Today.ToShortDateString, printFnt, Brushes.Black, e.MarginBounds.Right, topMargin / 2, printFormat)

        ' Three line heights separate the header from the first field.
        topMargin += 3 * LineHeight
        ' Where the first field drawn on this page starts.
        Dim pageTop As Single = topMargin

        ' Each field block tests intRowNo, draws its field and increments the cursor, so in one
        ' pass the blocks run in order. A pass not cut short by Exit Do ends with intRowNo at 13,
        ' which ends the loop. The body therefore runs at most once per page.
        Do
            If intRowNo = 0 Then
                'Task number
                printFnt = New Font("Arial", 10, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                ' Labels are right-aligned to end at leftMargin + 120 and values are left-aligned
                ' from the same x. This gives the two-column layout used by every field.
                e.Graphics.DrawString("Task number: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)
                topMargin += LineHeight

                intRowNo += 1
            End If

            If intRowNo = 1 Then
                'Task title
                printFnt = New Font("Arial", 10, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Title: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near

                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black,
                                      New Rectangle(leftMargin + 120, topMargin, e.MarginBounds.Right - leftMargin - 120, mesuredsize.Height), printFormat)


                ' The title is followed by an extra blank line.
                topMargin += 2 * LineHeight

                intRowNo += 1
            End If

            If intRowNo = 2 Then
                'Task layout number
                printFnt = New Font("Arial", 8, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Layout number: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 8, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)
                topMargin += LineHeight

                intRowNo += 1
            End If

            If intRowNo = 3 Then
                'Task layout title
                printFnt = New Font("Arial", 8, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Layout title: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 8, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Near

                ' Only the width of 120 limits this measure. The height is the wrapped height of
                ' the layout title.
                mesuredsize = New SizeF(120, e.MarginBounds.Bottom - topMargin)
                mesuredsize = e.Graphics.MeasureString(PrintDataTaskNewEdit(intRowNo), printFnt, mesuredsize, printFormat)
                ' Assigning to the Integer textHeight rounds the measured height, so 27.6 becomes
                ' 28.
                textHeight = mesuredsize.Height

                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black,
                                    New Rectangle(leftMargin + 120, topMargin, e.MarginBounds.Right - leftMargin - 120, mesuredsize.Height), printFormat)

                ' The layout title advances by its measured height plus one blank line.
                topMargin += textHeight
                topMargin += LineHeight

                intRowNo += 1
            End If

            If intRowNo = 4 Then
                'Task status
                printFnt = New Font("Arial", 10, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Status: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)
                topMargin += LineHeight

                intRowNo += 1
            End If

            If intRowNo = 5 Then
                'Task urgency
                printFnt = New Font("Arial", 10, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Urgency: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)
                topMargin += LineHeight

                intRowNo += 1
            End If

            If intRowNo = 6 Then
                'Task location
                printFnt = New Font("Arial", 10, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Location: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)
                topMargin += LineHeight

                intRowNo += 1
            End If

            If intRowNo = 7 Then
                'Is private
                printFnt = New Font("Arial", 10, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Is private: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)
                topMargin += LineHeight

                intRowNo += 1
            End If

            If intRowNo = 8 Then
                'Created date
                printFnt = New Font("Arial", 10, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Created date: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)
                topMargin += LineHeight

                intRowNo += 1
            End If

            If intRowNo = 9 Then
                'Due date
                printFnt = New Font("Arial", 10, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Due date: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)
                topMargin += LineHeight

                intRowNo += 1
            End If

            If intRowNo = 10 Then
                'Completion date
                printFnt = New Font("Arial", 10, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Completion date: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)
                ' The completion date is followed by a blank line before the description.
                topMargin += 2 * LineHeight

                intRowNo += 1
            End If

            If intRowNo = 11 Then
                'Description

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near

                ' Only the width of this size reaches MeasureString. The result is the full
                ' wrapped height, not limited to the space left on the page, and that full height
                ' is what the fit test compares.
                mesuredsize = New SizeF(e.MarginBounds.Right - leftMargin - 120, e.MarginBounds.Bottom - topMargin - intTestBoundsOffset)
                mesuredsize = e.Graphics.MeasureString(PrintDataTaskNewEdit(intRowNo), printFnt, mesuredsize.Width, printFormat)
                textHeight = mesuredsize.Height

                ' Description is the first field checked against the page foot; rows 0 to 10 are
                ' drawn without a check, so they must fit on the first page. If the measured
                ' description does not fit, Exit Do leaves the outer loop with intRowNo still 11.
                ' The next page then skips rows 0 to 10 and draws the whole description, so the
                ' text is not split across pages. A description taller than a whole page is drawn
                ' at the top of its own page and cut at the page foot.
                If topMargin + textHeight > e.MarginBounds.Bottom - intTestBoundsOffset And topMargin > pageTop Then Exit Do

                printFnt = New Font("Arial", 10, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Description: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFnt = New Font("Arial", 10, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near
                ' The drawing rectangle's height is the smaller of the measured height and the
                ' space left above the foot. This cap is how an over-tall description gets cut.
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black,
                                      New Rectangle(leftMargin + 120, topMargin, e.MarginBounds.Right - leftMargin - 120, Math.Min(mesuredsize.Height, e.MarginBounds.Bottom - intTestBoundsOffset - topMargin)), printFormat)

                ' The full measured height is added even when the text was cut, so topMargin can
                ' then lie past the foot. For example, a 1200-high description started at pageTop
                ' 150 with the foot at 1000 leaves topMargin past 1350. The comments test then
                ' fails with topMargin above pageTop, and the page ends.
                topMargin += textHeight + LineHeight

                intRowNo += 1
            End If
            'Task comment/action
            If intRowNo = 12 Then
                printFnt = New Font("Arial", 8, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Near

                mesuredsize = New SizeF(e.MarginBounds.Right - leftMargin - 120, e.MarginBounds.Bottom - topMargin - intTestBoundsOffset)
                ' The comments get the same full-height measure as the description, at the 8-point
                ' size.
                mesuredsize = e.Graphics.MeasureString(PrintDataTaskNewEdit(intRowNo), printFnt, mesuredsize.Width, printFormat)
                textHeight = mesuredsize.Height

                ' Same rule as the description: the comments either fit whole or move to the next
                ' page with intRowNo left at 12, and comments taller than a whole page are cut at
                ' the foot of their own page.
                If topMargin + textHeight > e.MarginBounds.Bottom - intTestBoundsOffset And topMargin > pageTop Then Exit Do

                printFnt = New Font("Arial", 8, FontStyle.Regular)
                printFormat.Alignment = StringAlignment.Far
                e.Graphics.DrawString("Comments/actions: ", printFnt, Brushes.Black, leftMargin + 120, topMargin, printFormat)

                printFormat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(PrintDataTaskNewEdit(intRowNo), printFnt, Brushes.Black,
                                          New Rectangle(leftMargin + 120, topMargin, e.MarginBounds.Right - leftMargin - 120, Math.Min(mesuredsize.Height, e.MarginBounds.Bottom - intTestBoundsOffset - topMargin)), printFormat)
                ' No blank line follows the comments; each table header adds its own line of
                ' spacing.
                topMargin += textHeight

                intRowNo += 1
            End If

            'Task involved table
            If intRowNo = 13 And intTAInvolvedRowNo <= PrintTableTaskNewEditInvolved.GetUpperBound(1) Then
                'Header
                textHeight = LineHeight
                ' A header is drawn only if four line heights are free. The test runs on each page
                ' where the table is entered, so a table continued on a new page repeats its
                ' header there.
                If topMargin + 4 * textHeight < e.MarginBounds.Bottom - intTestBoundsOffset Then
                    printFnt = New Font("Arial", 8, FontStyle.Bold)
                    printFormat.Alignment = StringAlignment.Near

                    ' The header takes two lines: a gap line holding the titles, then a rule under
                    ' them.
                    topMargin += LineHeight
                    ' The column x offsets of 0, 90, 240, 320 and 400 from leftMargin match the
                    ' row cells drawn below.
                    e.Graphics.DrawString("Realization", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
                    e.Graphics.DrawString("Position", printFnt, Brushes.Black, leftMargin + 90, topMargin, printFormat)
                    e.Graphics.DrawString("Status", printFnt, Brushes.Black, leftMargin + 240, topMargin, printFormat)
                    e.Graphics.DrawString("Completed", printFnt, Brushes.Black, leftMargin + 320, topMargin, printFormat)
                    e.Graphics.DrawString("Person incharged", printFnt, Brushes.Black, leftMargin + 400, topMargin, printFormat)

                    topMargin += LineHeight
                    e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, e.MarginBounds.Right, topMargin)

                End If

                'Task Involved cycle
                Do
                    textHeight = LineHeight
                    ' This Exit Do leaves only the table loop, so the cursor stays at the first
                    ' undrawn row for the next page. The fit test comes before drawing, so a full
                    ' page draws no row.
                    If topMargin + textHeight > e.MarginBounds.Bottom - intTestBoundsOffset Then Exit Do
                    printFnt = New Font("Arial", 8, FontStyle.Regular)
                    e.Graphics.DrawString(PrintTableTaskNewEditInvolved(0, intTAInvolvedRowNo), printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
                    e.Graphics.DrawString(PrintTableTaskNewEditInvolved(1, intTAInvolvedRowNo), printFnt, Brushes.Black, leftMargin + 90, topMargin, printFormat)
                    e.Graphics.DrawString(PrintTableTaskNewEditInvolved(2, intTAInvolvedRowNo), printFnt, Brushes.Black, leftMargin + 240, topMargin, printFormat)
                    e.Graphics.DrawString(PrintTableTaskNewEditInvolved(3, intTAInvolvedRowNo), printFnt, Brushes.Black, leftMargin + 320, topMargin, printFormat)
                    e.Graphics.DrawString(PrintTableTaskNewEditInvolved(4, intTAInvolvedRowNo), printFnt, Brushes.Black, leftMargin + 400, topMargin, printFormat)
                    topMargin += textHeight
                    intTAInvolvedRowNo += 1
                Loop Until intTAInvolvedRowNo > PrintTableTaskNewEditInvolved.GetUpperBound(1)

            End If

            'Task enclosures table
            If intTAInvolvedRowNo > PrintTableTaskNewEditInvolved.GetUpperBound(1) And
               intTAEnclosuresRowNo <= PrintTableTaskNewEditEnclosures.GetUpperBound(1) Then
                'Header
                textHeight = LineHeight
                ' This uses the same four-line room rule for the header as the involved table.
                If topMargin + 4 * textHeight < e.MarginBounds.Bottom - intTestBoundsOffset Then
                    printFnt = New Font("Arial", 8, FontStyle.Bold)
                    printFormat.Alignment = StringAlignment.Near

                    topMargin += LineHeight
                    e.Graphics.DrawString("Enclosures", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)

                    topMargin += LineHeight
                    e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, e.MarginBounds.Right, topMargin)

                End If

                'Task enclosures cycle
                Do
                    textHeight = LineHeight
                    ' When the page is full, the cursor keeps the next enclosure for the following
                    ' page.
                    If topMargin + textHeight > e.MarginBounds.Bottom - intTestBoundsOffset Then Exit Do
                    printFnt = New Font("Arial", 8, FontStyle.Regular)
                    e.Graphics.DrawString(PrintTableTaskNewEditEnclosures(0, intTAEnclosuresRowNo), printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
                    topMargin += textHeight
                    intTAEnclosuresRowNo += 1
                Loop Until intTAEnclosuresRowNo > PrintTableTaskNewEditEnclosures.GetUpperBound(1)

            End If

            'Task documents table
            'Header
            textHeight = LineHeight
            ' The documents header and loop run in every pass that reaches here. When the page is
            ' already full, the header test fails and the first fit test leaves the loop before
            ' anything is drawn.
            If topMargin + 4 * textHeight < e.MarginBounds.Bottom - intTestBoundsOffset Then
                printFnt = New Font("Arial", 8, FontStyle.Bold)
                printFormat.Alignment = StringAlignment.Near

                topMargin += LineHeight
                e.Graphics.DrawString("Documents", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)

                topMargin += LineHeight
                e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, e.MarginBounds.Right, topMargin)

            End If

            'Task documents cycle
            Do
                textHeight = LineHeight
                ' The documents cursor likewise stops at the first row that does not fit.
                If topMargin + textHeight > e.MarginBounds.Bottom - intTestBoundsOffset Then Exit Do
                printFnt = New Font("Arial", 8, FontStyle.Regular)
                e.Graphics.DrawString(PrintTableTaskNewEditDocuments(0, intTADocumentsRowNo), printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
                topMargin += textHeight
                intTADocumentsRowNo += 1
            Loop Until intTADocumentsRowNo > PrintTableTaskNewEditDocuments.GetUpperBound(1)

        Loop Until intRowNo > PrintDataTaskNewEdit.GetUpperBound(0)

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        ' The page number is drawn 10 units below the margin bottom, inside the bottom margin.
        e.Graphics.DrawString("Page: " & intPageNumber.ToString, printFnt, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Bottom + 10, printFormat)

        'Check if more pages to print - Task body
        If intRowNo <= PrintDataTaskNewEdit.GetUpperBound(0) And topMargin + textHeight > e.MarginBounds.Bottom - intTestBoundsOffset Then
            e.HasMorePages = True

        End If
        'Check if more pages to print - Task Involved
        If intRowNo = 13 Then
            If intTAInvolvedRowNo <= PrintTableTaskNewEditInvolved.GetUpperBound(1) And
               topMargin + textHeight > e.MarginBounds.Bottom - intTestBoundsOffset Then
                e.HasMorePages = True
            End If
        End If

        'Check if more pages to print - Task enclosures
        If intTAInvolvedRowNo > PrintTableTaskNewEditInvolved.GetUpperBound(1) Then
            If intTAEnclosuresRowNo <= PrintTableTaskNewEditEnclosures.GetUpperBound(1) And
           topMargin + textHeight > e.MarginBounds.Bottom - intTestBoundsOffset Then
                e.HasMorePages = True
            End If
        End If
        'Check if more pages to print - Task documents
        If intTADocumentsRowNo <= PrintTableTaskNewEditDocuments.GetUpperBound(1) And
           topMargin + textHeight > e.MarginBounds.Bottom - intTestBoundsOffset Then
            e.HasMorePages = True
        End If

    End Sub

    ''' <summary>
    ''' Draws one page of the new-events table per call: a heading with the current user's
    ''' signature, then column titles, then one row per event. Each row is as tall as its tallest
    ''' wrapped cell. intRowNo carries the next event row between pages and is reset to 0 once the
    ''' table is complete.
    ''' </summary>
    Private Sub PrintDocNewEvents_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) _
        Handles PrintDocNewEvents.PrintPage
        'Notes - A4 paper = 210 x 297 mm
        '         mm = 0.003937 inch
        '        1 inch = 1440 twips - if size need to be specified in twips
        Dim printFnt = New Font("Arial", 10)
        Dim mesuredsize As SizeF
        Dim LineHeight As Single = printFnt.GetHeight(e.Graphics)
        Dim printFormat As New StringFormat
        Dim RowHeight As Integer = 0

        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        If flgPrinting Then DrawInHundredthsOfAnInch(e.Graphics)


        If Not flgPrinting Then
            intPageNumber += 1
            intTotalPagesNumber += 1
            ssPrintStatusPageNoTotal.Text = intTotalPagesNumber.ToString
        End If

        e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        e.Graphics.DrawImage(My.Resources.VOYAGER_120x24, leftMargin, topMargin / 2, 90, 18)

        printFormat.Alignment = StringAlignment.Far
        e.Graphics.DrawString(Date.Today.ToShortDateString, printFnt, Brushes.Black, e.MarginBounds.Right, topMargin / 2, printFormat)
        ' The heading sits one line below the date.
        topMargin += LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Bold)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("New events for: " & frmZALVINIA.ZALVINIA.User.UserSignature, printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        ' The rule is drawn at the heading's own y, along the top edge of its text.
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, e.MarginBounds.Right, topMargin)

        topMargin += 3 * LineHeight

        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("Vessel name", printFnt, Brushes.Black, leftMargin + 30, topMargin, printFormat)
        e.Graphics.DrawString("Event name", printFnt, Brushes.Black, leftMargin + 150, topMargin, printFormat)
        e.Graphics.DrawString("Date", printFnt, Brushes.Black, leftMargin + 270, topMargin, printFormat)
        e.Graphics.DrawString("Event description", printFnt, Brushes.Black, leftMargin + 370, topMargin, printFormat)

        ' The column titles reuse the bold heading font and are followed by two line heights.
        topMargin += 2 * LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Regular)

        Do
            ' RowHeight collects the tallest of the four text cells so that the whole row can be
            ' tested against the page foot.
            RowHeight = 0
            'INFOPANEL 1 
            mesuredsize = New SizeF(120, e.MarginBounds.Bottom - topMargin)
            mesuredsize = e.Graphics.MeasureString(PrintInfoPanelEvents(1, intRowNo), printFnt, mesuredsize.Width, printFormat)
            If CInt(mesuredsize.Height) > RowHeight Then RowHeight = CInt(mesuredsize.Height)
            'INFOPANEL 2
            mesuredsize = New SizeF(120, e.MarginBounds.Bottom - topMargin)
            mesuredsize = e.Graphics.MeasureString(PrintInfoPanelEvents(2, intRowNo), printFnt, mesuredsize.Width, printFormat)
            If CInt(mesuredsize.Height) > RowHeight Then RowHeight = CInt(mesuredsize.Height)
            'INFOPANEL 3
            mesuredsize = New SizeF(100, e.MarginBounds.Bottom - topMargin)
            mesuredsize = e.Graphics.MeasureString(PrintInfoPanelEvents(3, intRowNo), printFnt, mesuredsize.Width, printFormat)
            If CInt(mesuredsize.Height) > RowHeight Then RowHeight = CInt(mesuredsize.Height)
            'INFOPANEL 4 - description
            mesuredsize = New SizeF(e.MarginBounds.Right - leftMargin - 370, e.MarginBounds.Bottom - topMargin)
            mesuredsize = e.Graphics.MeasureString(PrintInfoPanelEvents(4, intRowNo), printFnt, mesuredsize.Width, printFormat)
            If CInt(mesuredsize.Height) > RowHeight Then RowHeight = CInt(mesuredsize.Height)

            ' A row that does not fit leaves intRowNo pointing at it, and the next page starts
            ' with that row.
            If topMargin + RowHeight > e.MarginBounds.Bottom Then Exit Do
            'INFOPANEL 1 - image
            e.Graphics.DrawImage(imlNewEvents.Images(CInt(PrintInfoPanelEvents(0, intRowNo))), leftMargin, topMargin, 16, 16)

            'INFOPANEL 1 
            mesuredsize = New SizeF(120, e.MarginBounds.Bottom - topMargin)
            ' Each cell is measured again so that its rectangle is exactly its own wrapped height.
            ' The RowHeight updates here find the same values as the pass above.
            mesuredsize = e.Graphics.MeasureString(PrintInfoPanelEvents(1, intRowNo), printFnt, mesuredsize.Width, printFormat)
            If CInt(mesuredsize.Height) > RowHeight Then RowHeight = CInt(mesuredsize.Height)
            e.Graphics.DrawString(PrintInfoPanelEvents(1, intRowNo), printFnt, Brushes.Black, New Rectangle(leftMargin + 30, topMargin, 120, mesuredsize.Height), printFormat)

            'INFOPANEL 2
            mesuredsize = New SizeF(120, e.MarginBounds.Bottom - topMargin)
            mesuredsize = e.Graphics.MeasureString(PrintInfoPanelEvents(2, intRowNo), printFnt, mesuredsize.Width, printFormat)
            If CInt(mesuredsize.Height) > RowHeight Then RowHeight = CInt(mesuredsize.Height)
            e.Graphics.DrawString(PrintInfoPanelEvents(2, intRowNo), printFnt, Brushes.Black, New Rectangle(leftMargin + 150, topMargin, 120, mesuredsize.Height), printFormat)

            'INFOPANEL 3
            mesuredsize = New SizeF(100, e.MarginBounds.Bottom - topMargin)
            mesuredsize = e.Graphics.MeasureString(PrintInfoPanelEvents(3, intRowNo), printFnt, mesuredsize.Width, printFormat)
            If CInt(mesuredsize.Height) > RowHeight Then RowHeight = CInt(mesuredsize.Height)
            e.Graphics.DrawString(PrintInfoPanelEvents(3, intRowNo), printFnt, Brushes.Black, New Rectangle(leftMargin + 270, topMargin, 100, mesuredsize.Height), printFormat)

            'INFOPANEL 4 - description
            mesuredsize = New SizeF(e.MarginBounds.Right - leftMargin - 370, e.MarginBounds.Bottom - topMargin)
            mesuredsize = e.Graphics.MeasureString(PrintInfoPanelEvents(4, intRowNo), printFnt, mesuredsize.Width, printFormat)
            If CInt(mesuredsize.Height) > RowHeight Then RowHeight = CInt(mesuredsize.Height)
            e.Graphics.DrawString(PrintInfoPanelEvents(4, intRowNo), printFnt, Brushes.Black,
                                  New Rectangle(leftMargin + 370, topMargin, e.MarginBounds.Right - leftMargin - 370, mesuredsize.Height), printFormat)

            ' topMargin advances only when more rows remain. After the last row it still marks
            ' that row's top, so topMargin + RowHeight is that row's bottom.
            intRowNo += 1
            If intRowNo > PrintInfoPanelEvents.GetUpperBound(1) Then Exit Do
            topMargin += RowHeight

        Loop

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("Page: " & intPageNumber.ToString, printFnt, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Bottom + 10, printFormat)


        ' Take rows 0 to 5 as an example. If row 4 did not fit, intRowNo 4 is below 5 and another
        ' page follows. If only row 5 did not fit, intRowNo equals 5, but topMargin + RowHeight
        ' still holds the failed row's overflow, so another page follows. Once row 5 is drawn,
        ' intRowNo is 6 and that row's bottom lies within the margin, so the report ends.
        If intRowNo < PrintInfoPanelEvents.GetUpperBound(1) Or topMargin + RowHeight > e.MarginBounds.Bottom Then
            e.HasMorePages = True
        Else
            ' Resetting the cursor lets the next rendering of this document start again at the
            ' first row.
            intRowNo = 0
        End If
    End Sub

    ''' <summary>
    ''' Draws the single-page user report: a heading, six labelled fields from PrintDataUserNewEdit,
    ''' the signature of the user printing it, then two fixed instruction blocks. It never sets
    ''' HasMorePages and makes no page-bottom checks, so everything is placed on one page at fixed
    ''' line steps.
    ''' </summary>
    Private Sub PrintDocUserNewEdit_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) _
            Handles PrintDocUserNewEdit.PrintPage
        'Notes - A4 paper = 210 x 297 mm
        '         mm = 0.003937 inch
        '        1 inch = 1440 twips - if size need to be specified in twips
        Dim printFnt = New Font("Arial", 10)
        Dim LineHeight As Single = printFnt.GetHeight(e.Graphics)
        Dim printFormat As New StringFormat

        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        If flgPrinting Then DrawInHundredthsOfAnInch(e.Graphics)

        If Not flgPrinting Then
            intPageNumber += 1
            intTotalPagesNumber += 1
            ssPrintStatusPageNoTotal.Text = intTotalPagesNumber.ToString
        End If


        e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        e.Graphics.DrawImage(My.Resources.VOYAGER_120x24, leftMargin, topMargin / 2, 90, 18)

        printFormat.Alignment = StringAlignment.Far
        e.Graphics.DrawString(Date.Today.ToShortDateString, printFnt, Brushes.Black, e.MarginBounds.Right, topMargin / 2, printFormat)
        topMargin += LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Bold)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("User logging details:", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        ' As in the events report, the rule runs along the top edge of the heading text.
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, e.MarginBounds.Right, topMargin)

        topMargin += 3 * LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        ' Each label is drawn at leftMargin in regular type, and its value is drawn in bold at
        ' leftMargin + 100.
        e.Graphics.DrawString("First name:", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        printFnt = New Font("Arial", 10, FontStyle.Bold)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString(PrintDataUserNewEdit(0), printFnt, Brushes.Black, leftMargin + 100, topMargin, printFormat)
        topMargin += LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("Last name:", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        printFnt = New Font("Arial", 10, FontStyle.Bold)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString(PrintDataUserNewEdit(1), printFnt, Brushes.Black, leftMargin + 100, topMargin, printFormat)
        topMargin += LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("Position:", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        printFnt = New Font("Arial", 10, FontStyle.Bold)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString(PrintDataUserNewEdit(2), printFnt, Brushes.Black, leftMargin + 100, topMargin, printFormat)
        topMargin += LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("Login:", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        printFnt = New Font("Arial", 10, FontStyle.Bold)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString(PrintDataUserNewEdit(3), printFnt, Brushes.Black, leftMargin + 100, topMargin, printFormat)
        topMargin += LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("Password:", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        printFnt = New Font("Arial", 10, FontStyle.Bold)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString(PrintDataUserNewEdit(4), printFnt, Brushes.Black, leftMargin + 100, topMargin, printFormat)
        topMargin += LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("Acces level:", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        printFnt = New Font("Arial", 10, FontStyle.Bold)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString(PrintDataUserNewEdit(5), printFnt, Brushes.Black, leftMargin + 100, topMargin, printFormat)
        ' Three line heights separate the fields from the printed-by block.
        topMargin += 3 * LineHeight

        'Printed by
        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("Printed by:", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        topMargin += LineHeight
        printFnt = New Font("Arial", 10, FontStyle.Bold)
        printFormat.Alignment = StringAlignment.Near
        ' The signature comes from the user held by frmZALVINIA.ZALVINIA, not from
        ' PrintDataUserNewEdit.
        e.Graphics.DrawString(frmZALVINIA.ZALVINIA.User.UserSignature, printFnt, Brushes.Black, leftMargin, topMargin, printFormat)

        'Instructions
        topMargin += 3 * LineHeight
        ' Each instruction heading is underlined and followed by two line heights.
        printFnt = New Font("Arial", 10, FontStyle.Underline)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("Entering and activating new user - INSTRUCTION No 1", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        topMargin += 2 * LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        ' Strings are drawn at a point, without a layout rectangle, so they do not wrap. Long
        ' sentences are therefore split across separate DrawString calls.
        e.Graphics.DrawString("Note: VOYAGER users are defined by system administrators. New defined users are not activated", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        topMargin += LineHeight
        e.Graphics.DrawString(" - can not login to the system before activation (changing password)", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        topMargin += 2 * LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("1. Enter VOYAGER system using received login and password", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)

        topMargin += LineHeight
        e.Graphics.DrawString("2. When changing password dialog appear: input received old password, input your password,", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)

        topMargin += LineHeight
        e.Graphics.DrawString("confirm your password, optionally input data to remind password", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)

        topMargin += LineHeight
        e.Graphics.DrawString("3. Click OK. User is active.", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)

        topMargin += LineHeight
        e.Graphics.DrawString("4. Click OK in login dialog", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)

        topMargin += LineHeight
        e.Graphics.DrawString("Succesfully activated user should be logged to VOYAGER system", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)

        topMargin += 3 * LineHeight
        printFnt = New Font("Arial", 10, FontStyle.Underline)
        printFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString("Loading new user form external file - INSTRUCTION No 2", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        topMargin += 2 * LineHeight

        printFnt = New Font("Arial", 10, FontStyle.Regular)
        printFormat.Alignment = StringAlignment.Near
        ' The second block's steps follow at single line steps, like the first.
        e.Graphics.DrawString("1. Enter VOYAGER system using empty login and password", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        topMargin += LineHeight
        e.Graphics.DrawString("2. Choose menu: General - Common managers - Users", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        topMargin += LineHeight
        e.Graphics.DrawString("3. In User manager window choose - Import user", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        topMargin += LineHeight
        e.Graphics.DrawString("4. Fill dialog window (enter your own password !).", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        topMargin += LineHeight
        e.Graphics.DrawString("5. Click OK", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)
        topMargin += LineHeight
        e.Graphics.DrawString("6. Succesfully loaded user can login to VOYAGER system.", printFnt, Brushes.Black, leftMargin, topMargin, printFormat)

    End Sub
    Private Sub tsbtnZoom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tsbtnZoom.SelectedIndexChanged
        ' Preset texts map straight to zoom factors. "Auto" fits the page width: PaperSize.Width
        ' is in hundredths of an inch, and multiplying by 0.96 converts it to 96-dpi pixels. For
        ' example, 827 gives about 794 pixels, and an 830-pixel-wide preview gives (830 - 30) /
        ' 794, about 1.01.
        Select Case tsbtnZoom.Text
            Case "25%"
                prevPreview.Zoom = 0.25
            Case "50%"
                prevPreview.Zoom = 0.5
            Case "75%"
                prevPreview.Zoom = 0.75
            Case "100%"
                prevPreview.Zoom = 1
            Case "200%"
                prevPreview.Zoom = 2
            Case "Auto"
                Dim DocPageWidth As Integer = prevPreview.Document.DefaultPageSettings.PaperSize.Width
                prevPreview.Zoom = (prevPreview.Width - 30) / (DocPageWidth * 0.96)
        End Select
    End Sub
    Private Sub frmPrintPreview_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' The "Auto" fit is recomputed after a resize, using the same formula as the zoom box,
        ' except while the form is minimized.
        If WindowState <> FormWindowState.Minimized Then
            If tsbtnZoom.Text() = "Auto" Then
                Dim DocPageWidth As Integer = prevPreview.Document.DefaultPageSettings.PaperSize.Width
                prevPreview.Zoom = (prevPreview.Width - 30) / (DocPageWidth * 0.96)
            End If
        End If
    End Sub
    Private Sub tsbtnPrint_Click(sender As Object, e As EventArgs) Handles tsbtnPrint.Click
        Dim PrintDialog1 As New PrintDialog()
        ' The preview keeps its own print controller on the document it shows, which would draw the print into the
        ' preview again: the document is printed through a standard controller and hands the preview's back after.
        Dim PreviewController As Printing.PrintController = prevPreview.Document.PrintController
        prevPreview.Document.PrintController = New Printing.StandardPrintController()
        ' With flgPrinting set, the handlers draw in print units and leave the preview's page
        ' counters unchanged.
        flgPrinting = True

        Select Case flgCaller
            Case "UserNewEdit"
                'User
                ' Specify which document the dialog box will print.
                PrintDialog1.Document = PrintDocUserNewEdit
                ' Allow the user to choose the page range he or she would
                ' like to print.
                PrintDialog1.AllowCurrentPage = True
                PrintDialog1.AllowSelection = True
                PrintDialog1.AllowSomePages = True
                ' Have the dialog use the dialog box from the Extended
                ' Printing Dialog Component.
                PrintDialog1.UseEXDialog = True
                ' Determine if the user selected a printer and pressed the
                ' Print button in the dialog box.
                If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                    Try
                        PrintDocUserNewEdit.Print()

                    Catch ex As Exception
                        ' Any exception raised by Print is reported with the same fixed message.
                        DevExpress.XtraEditors.XtraMessageBox.Show("Printer not available", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End If
            Case "AlertControl"
                'New events
                intRowNo = 0

                ' Specify which document the dialog box will print.
                PrintDialog1.Document = PrintDocNewEvents
                ' Allow the user to choose the page range he or she would
                ' like to print.
                PrintDialog1.AllowCurrentPage = True
                PrintDialog1.AllowSelection = True
                PrintDialog1.AllowSomePages = True
                ' Have the dialog use the dialog box from the Extended
                ' Printing Dialog Component.
                PrintDialog1.UseEXDialog = True
                ' Determine if the user selected a printer and pressed the
                ' Print button in the dialog box.
                If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                    Try
                        PrintDocNewEvents.Print()

                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("Printer not available", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            Case "TaskNewEdit"
                'Task
                intRowNo = 0
                intTAInvolvedRowNo = 0
                intTAEnclosuresRowNo = 0
                intTADocumentsRowNo = 0

                ' Specify which document the dialog box will print.
                PrintDialog1.Document = PrintDocTaskNewEdit
                ' Allow the user to choose the page range he or she would
                ' like to print.
                PrintDialog1.AllowCurrentPage = True
                PrintDialog1.AllowSelection = True
                PrintDialog1.AllowSomePages = True
                ' Have the dialog use the dialog box from the Extended
                ' Printing Dialog Component.
                PrintDialog1.UseEXDialog = True
                ' Determine if the user selected a printer and pressed the
                ' Print button in the dialog box.
                If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                    Try
                        ' Print raises PrintDocTaskNewEdit.PrintPage once per page until a call
                        ' leaves HasMorePages False.
                        PrintDocTaskNewEdit.Print()

                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("Printer not available", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End If
        End Select
        ' This restore runs whatever the case or dialog result, so later preview renderings count
        ' pages again and draw through the preview's controller.
        flgPrinting = False
        prevPreview.Document.PrintController = PreviewController
    End Sub
    Private Sub tsbtn1c_Click(sender As Object, e As EventArgs) Handles tsbtn1c.Click
        ' Shows one page per row; tsbtn2c sets two.
        prevPreview.Columns = 1
    End Sub

    Private Sub tsbtn2c_Click(sender As Object, e As EventArgs) Handles tsbtn2c.Click
        prevPreview.Columns = 2
    End Sub
    Private Sub tsbtnForward_Click(sender As Object, e As EventArgs) Handles tsbtnForward.Click
        ' The index can reach intTotalPagesNumber, one past the last page. procSetUpButtons clamps
        ' the page actually shown.
        If intActualPageNumber < intTotalPagesNumber Then
            intActualPageNumber += 1
            procSetUpButtons(intActualPageNumber)
        End If

    End Sub

    Private Sub tsbtnBack_Click(sender As Object, e As EventArgs) Handles tsbtnBack.Click

        ' The index stops at 0; procSetUpButtons then updates the buttons and the page number.
        If intActualPageNumber > 0 Then
            intActualPageNumber -= 1
            procSetUpButtons(intActualPageNumber)
        End If

    End Sub

    ''' <summary>
    ''' Attaches the document matching flgCaller to the preview and makes the preview render it, so
    ''' that pages are counted before navigation is set up.
    ''' </summary>
    Private Sub frmPrintPreview_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Set document to preview
        Select Case flgCaller

            Case "UserNewEdit"
                ' flgPrinting is held True only while the document is assigned. The
                ' InvalidatePreview call below runs with it False, so that rendering counts pages.
                flgPrinting = True
                prevPreview.Document = PrintDocUserNewEdit
                flgPrinting = False
                Try
                    ' The PaperName setter throws unless the paper size is a custom one. The empty
                    ' Catch lets the preview continue with the printer's own paper size.
                    prevPreview.Document.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "A4"

                Catch ex As Exception

                End Try
                ' InvalidatePreview makes the control render the document again, raising its
                ' PrintPage handler for each page.
                prevPreview.InvalidatePreview()
                ' Shows the first page and sets the buttons from the page count known at this
                ' point.
                procSetUpButtons(0)
            Case "AlertControl"
                flgPrinting = True
                prevPreview.Document = PrintDocNewEvents
                flgPrinting = False
                Try
                    prevPreview.Document.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "A4"

                Catch ex As Exception

                End Try
                ' The events report follows the same steps as the user report.
                prevPreview.InvalidatePreview()
                procSetUpButtons(0)

            Case "TaskNewEdit"
                flgPrinting = True
                prevPreview.Document = PrintDocTaskNewEdit
                flgPrinting = False
                Try
                    prevPreview.Document.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "A4"

                Catch ex As Exception

                End Try
                ' The task report is rendered and shown from its first page in the same way.
                prevPreview.InvalidatePreview()
                procSetUpButtons(0)
        End Select
    End Sub

End Class
