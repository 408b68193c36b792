' Builds a printable report of a vessel's component run-hours counters, filled entirely in the
' constructor. The vessel supplies the header name, report title and database connections, and the
' current user's signature goes in the footer. Components are loaded into a clsMAComponentList and
' placed one per table row. The first component fills the cells of the row that already exists in
' the designed table, and each later component gets a new five-cell row appended to
' dettabRunHours.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

Public Class repRunHoursList

    Public Sub New(Vessel As clsVessel)
        InitializeComponent()

        Me.headlblVesselName.Text = Vessel.VesselName
        Me.DisplayName = "Run Hours counters - " & Vessel.VesselName
        Me.fotlblCreatedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

        Dim sWarning As New RichTextBox
        Dim fontFootnote As New Font("Arial", 10, System.Drawing.FontStyle.Bold)

        ' The list is read from the vessel's data connection and its vessels connection, using the
        ' vessel's database language.
        Dim aMAComponentList As New clsMAComponentList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)

        For iComponent As Integer = 0 To aMAComponentList.Count - 1

            ' The first component reuses the designed row instead of adding one. With an empty
            ' list the loop runs zero times, so these cells keep their designed text.
            If iComponent = 0 Then

                Me.detcellOwnerCode.Text = aMAComponentList.Item(iComponent).OwnerCodeNumber
                Me.detcellNumber.Text = aMAComponentList.Item(iComponent).ComponentNumber

                ' Only the exact value "English" selects the English title. Any other language
                ' setting falls back to the ComponentTitleUni text.
                Select Case frmZALVINIA.ZALVINIA.SystemLanguage
                    Case "English"
                        Me.detcellComponent.Text = aMAComponentList.Item(iComponent).ComponentTitleEng
                    Case Else
                        Me.detcellComponent.Text = aMAComponentList.Item(iComponent).ComponentTitleUni
                End Select

                Me.detcellLastCounter.Text = aMAComponentList.Item(iComponent).RunHours.ToString
                ' The actual-counter column is always printed empty.
                Me.detcellActualCounter.Text = ""

            Else
                Dim newRow As New XRTableRow
                ' Cells 0 to 4 hold owner code, number, title, last counter and actual counter.
                ' Their widths sum to 1830 (160+250+1020+200+200).
                For Index As Integer = 0 To 4

                    newRow.Cells.Add(New XRTableCell)

                    Select Case Index
                        Case 0
                            newRow.Cells(Index).WidthF = 160
                            newRow.Cells(Index).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            ' The border flags are summed into one value. Only cells 0 and 1 draw
                            ' a left edge.
                            newRow.Cells(Index).Borders = BorderSide.Left + BorderSide.Right + BorderSide.Bottom
                            newRow.Cells(Index).Text = aMAComponentList.Item(iComponent).OwnerCodeNumber
                        Case 1
                            newRow.Cells(Index).WidthF = 250
                            newRow.Cells(Index).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            newRow.Cells(Index).Borders = BorderSide.Left + BorderSide.Right + BorderSide.Bottom
                            newRow.Cells(Index).Text = aMAComponentList.Item(iComponent).ComponentNumber
                        Case 2
                            newRow.Cells(Index).WidthF = 1020
                            newRow.Cells(Index).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                            newRow.Cells(Index).Borders = BorderSide.Right + BorderSide.Bottom
                            Select Case frmZALVINIA.ZALVINIA.SystemLanguage
                                Case "English"
                                    newRow.Cells(Index).Text = aMAComponentList.Item(iComponent).ComponentTitleEng
                                Case Else
                                    newRow.Cells(Index).Text = aMAComponentList.Item(iComponent).ComponentTitleUni
                            End Select
                        Case 3
                            newRow.Cells(Index).WidthF = 200
                            newRow.Cells(Index).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            newRow.Cells(Index).Borders = BorderSide.Right + BorderSide.Bottom
                            newRow.Cells(Index).Text = aMAComponentList.Item(iComponent).RunHours.ToString
                        Case 4
                            newRow.Cells(Index).WidthF = 200
                            newRow.Cells(Index).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                            newRow.Cells(Index).Borders = BorderSide.Right + BorderSide.Bottom
                            newRow.Cells(Index).Text = ""
                    End Select

                Next
                ' New rows go after the existing row, so the printed order follows the list's
                ' index order.
                Me.dettabRunHours.Rows.Add(newRow)
            End If

        Next

    End Sub


End Class
