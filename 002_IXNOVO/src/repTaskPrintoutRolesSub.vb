''' <summary>
''' Builds the roles table of a task printout subreport from a list of task role items, one table
''' row per item. The first row of tabRoles, made in the designer, is filled in place from the first
''' item. Each later item gets a new five-cell row appended below it. Both paths map the same fields
''' the same way: the type code becomes a role label, followed by the displayed owner position, the
''' status, the completion date and the person shown. The parameterless constructor leaves the table
''' as designed, so item data appears only through the list constructor.
''' </summary>
Public Class repTaskPrintoutRolesSub

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Walks the collection by index, so row order follows collection order. With an empty
    ''' collection the loop body never runs and the first row keeps its designer text.
    ''' </summary>
    Sub New(ByRef TaskRoleItemList As clsTAItems)

        ' Chiamata richiesta da Progettazione report
        InitializeComponent()

        ' Add any constructor code after InitializeComponent(...) call.
        For j As Integer = 0 To TaskRoleItemList.TAItemsCollection.Count - 1
            ' Index 0 reuses the existing designer cells, while every other index builds and
            ' appends its own row.
            If j = 0 Then
                ' Popola prima riga
                With TaskRoleItemList.TAItemsCollection(j)
                    ' Only the four known type codes set a label; any other code leaves the role
                    ' cell with whatever text the designer gave it.
                    Select Case .Type
                        Case "FRM"
                            Me.tabcellRole.Text = "Creation"
                        Case "TOO"
                            Me.tabcellRole.Text = "Realization"
                        Case "CON"
                            Me.tabcellRole.Text = "Confirmation"
                        Case "NOT"
                            Me.tabcellRole.Text = "Notification"
                    End Select
                    Me.tabcellPosition.Text = .OwnerPositionDisplayed
                    Me.tabcellStatus.Text = .Status
                    ' A completed item shows DateType in the current culture's short date format;
                    ' any other status gets a fixed dash placeholder so the column is never blank.
                    If .Status = "Completed" Then
                        Me.tabcellCompleted.Text = .DateType.ToShortDateString
                    Else
                        Me.tabcellCompleted.Text = "---- -- --"
                    End If
                    ' The person column changes meaning with Status: it shows who completed the
                    ' item when completed, otherwise the owner's signature.
                    If .Status = "Completed" Then
                        Me.tabcellIncharged.Text = .CompletedBy
                    Else
                        Me.tabcellIncharged.Text = .OwnerSignature
                    End If
                End With
            Else
                ' Prepara altre righe
                Dim rowItem As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow
                Dim itemPos As Integer
                ' Five cells are added in order 0 to 4, so Cells(itemPos) is always the cell added
                ' in this same pass. Their widths of 270, 450, 250, 220 and 645 total 1835 and
                ' follow the first row's column order of role, position, status, date and person.
                For itemPos = 0 To 4
                    rowItem.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    With TaskRoleItemList.TAItemsCollection(j)
                        Select Case itemPos
                            Case 0
                                rowItem.Cells(itemPos).WidthF = 270
                                rowItem.Cells(itemPos).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                                ' Each new row draws left, right and bottom edges but no top edge.
                                rowItem.Cells(itemPos).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                ' Unlike the first row, an unknown type code here leaves the new
                                ' cell with no text.
                                Select Case .Type
                                    Case "FRM"
                                        DirectCast(rowItem.Cells(itemPos), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = "Creation"
                                    Case "TOO"
                                        DirectCast(rowItem.Cells(itemPos), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = "Realization"
                                    Case "CON"
                                        DirectCast(rowItem.Cells(itemPos), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = "Confirmation"
                                    Case "NOT"
                                        DirectCast(rowItem.Cells(itemPos), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = "Notification"
                                End Select
                            Case 1
                                rowItem.Cells(itemPos).WidthF = 450
                                rowItem.Cells(itemPos).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                                rowItem.Cells(itemPos).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                DirectCast(rowItem.Cells(itemPos), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = .OwnerPositionDisplayed
                            Case 2
                                rowItem.Cells(itemPos).WidthF = 250
                                rowItem.Cells(itemPos).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                                rowItem.Cells(itemPos).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                DirectCast(rowItem.Cells(itemPos), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = .Status
                            Case 3
                                rowItem.Cells(itemPos).WidthF = 220
                                rowItem.Cells(itemPos).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                                rowItem.Cells(itemPos).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                ' Same completed-or-placeholder rule as the first row's date cell.
                                If .Status = "Completed" Then
                                    DirectCast(rowItem.Cells(itemPos), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = .DateType.ToShortDateString
                                Else
                                    DirectCast(rowItem.Cells(itemPos), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = "---- -- --"
                                End If
                            Case 4
                                rowItem.Cells(itemPos).WidthF = 645
                                rowItem.Cells(itemPos).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                                rowItem.Cells(itemPos).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                ' Same completer-or-signature rule as the first row's last cell.
                                If .Status = "Completed" Then
                                    DirectCast(rowItem.Cells(itemPos), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = .CompletedBy
                                Else
                                    DirectCast(rowItem.Cells(itemPos), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = .OwnerSignature
                                End If
                        End Select
                    End With
                Next itemPos
                ' The row is appended only after all five cells are filled, placing it below every
                ' row already in tabRoles.
                Me.tabRoles.Rows.Add(rowItem)
            End If
        Next j

    End Sub

End Class
