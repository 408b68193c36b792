''' <summary>
''' A report that prints a list of test results as a table under a header of system details. The
''' constructor with arguments fills the header labels from nZALVINIA, then walks nTestResultsList
''' in order. The first result goes into the tabcell controls already on the report. Each later
''' result gets a new four-cell row with the same formatting, appended to tabTestResults. A result
''' whose parameter and Communicate are both empty is treated as a heading: its element is shown
''' bold and its result cell stays blank.
''' </summary>
Public Class repTestMode

    Public Sub New()
        Me.InitializeComponent()
    End Sub
    ''' <summary>
    ''' All content is set here, so the report's data is fixed at construction; with an empty list
    ''' the loop never runs and the first-row cells keep the text they already had.
    ''' </summary>
    Public Sub New(ByVal nTestResultsList As clsTestResultList, nZALVINIA As clsZALVINIA)
        Me.InitializeComponent()

        ' One Font instance is shared by every bold heading cell.
        Dim _FontName As Font = New Font("Arial", 8, FontStyle.Bold)

        ' Vul de informatie in het rapport in. 
        Me.lblStationName.Text = nZALVINIA.DongleNumber
        Me.lblSystemVersion.Text = nZALVINIA.DBSystem
        Me.lblSystemLanguage.Text = nZALVINIA.SystemLanguage
        Me.lblSystemVersionNumber.Text = nZALVINIA.StatusSystem.DBVersion
        ' The timestamp is formatted with the current culture's default date and time format.
        Me.lblDateTime.Text = Date.Now.ToString
        Me.fotlblCreatedBy.Text = nZALVINIA.User.UserSignature


        ' Vul de testen in
        For TestCounter = 0 To nTestResultsList.Count - 1

            ' Eerste regel
            If TestCounter = 0 Then

                ' Als elementparameter en Communicate leeg zijn, toon dan het test element VET
                If (nTestResultsList.Item(TestCounter).TestElementParameter = "") And (nTestResultsList.Item(TestCounter).Communicate = "") Then
                    ' The bold font is only ever set, never reset, so non-heading rows keep the
                    ' cell's existing font.
                    Me.tabcellTestElement.Font = _FontName
                End If

                Me.tabcellTestElement.Text = nTestResultsList.Item(TestCounter).TestElement
                Me.tabcellTestElementParameter.Text = nTestResultsList.Item(TestCounter).TestElementParameter
                ' An empty parameter hides the result even when Passed is True, so heading rows
                ' show no verdict.
                Select Case nTestResultsList.Item(TestCounter).TestElementParameter
                    Case ""
                        Me.tabcellTestResult.ForeColor = Color.Black
                        Me.tabcellTestResult.Text = ""
                    Case Else
                        Select Case nTestResultsList.Item(TestCounter).Passed
                            Case True
                                Me.tabcellTestResult.ForeColor = Color.Green
                                Me.tabcellTestResult.Text = "Passed"
                            Case False
                                Me.tabcellTestResult.ForeColor = Color.Red
                                Me.tabcellTestResult.Text = "Not passed"
                        End Select
                End Select

                Me.tabcellTestComments.Text = nTestResultsList.Item(TestCounter).Communicate

            Else

                ' Each later result gets its own row object, which is filled cell by cell before
                ' it is added to the table.
                Dim TabelCel As New DevExpress.XtraReports.UI.XRTableRow
                Dim _counter As Integer = 0

                ' Four passes, _counter 0 to 3, give element, parameter, result and comments. Each
                ' cell is added just before it is filled, so Cells(_counter) is always the cell
                ' created in the same pass.
                While _counter <= 3
                    ' Voeg een nieuwe cel toe
                    TabelCel.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    Select Case _counter
                        Case 0
                            ' The widths 600, 600, 200 and 450 add up to a row width of 1850.
                            TabelCel.Cells(_counter).WidthF = 600
                            ' Als elementparameter en Communicate leeg zijn, toon dan het test element VET
                            If (nTestResultsList.Item(TestCounter).TestElementParameter = "") And (nTestResultsList.Item(TestCounter).Communicate = "") Then
                                TabelCel.Cells(_counter).Font = _FontName
                            End If
                            TabelCel.Cells(_counter).Text = nTestResultsList.Item(TestCounter).TestElement
                        Case 1
                            TabelCel.Cells(_counter).WidthF = 600
                            TabelCel.Cells(_counter).Text = nTestResultsList.Item(TestCounter).TestElementParameter
                        Case 2
                            TabelCel.Cells(_counter).WidthF = 200
                            TabelCel.Cells(_counter).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            Select Case nTestResultsList.Item(TestCounter).TestElementParameter
                                Case ""
                                    TabelCel.Cells(_counter).ForeColor = Color.Black
                                    TabelCel.Cells(_counter).Text = ""
                                Case Else
                                    Select Case nTestResultsList.Item(TestCounter).Passed
                                        Case True
                                            TabelCel.Cells(_counter).ForeColor = Color.Green
                                            TabelCel.Cells(_counter).Text = "Passed"
                                        Case False
                                            TabelCel.Cells(_counter).ForeColor = Color.Red
                                            TabelCel.Cells(_counter).Text = "Not passed"
                                    End Select
                            End Select
                        Case 3
                            TabelCel.Cells(_counter).WidthF = 450
                            TabelCel.Cells(_counter).Text = nTestResultsList.Item(TestCounter).Communicate
                    End Select
                    _counter = _counter + 1
                End While

                ' Rows are appended in list order, so the table follows the order of
                ' nTestResultsList after the first row.
                Me.tabTestResults.Rows.Add(TabelCel)

            End If
        Next

    End Sub
End Class
