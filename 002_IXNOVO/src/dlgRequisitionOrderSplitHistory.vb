''' <summary>
''' Dialog that lists the split history of one requisition order item in a grid, with print preview
''' and font scaling for non-96 DPI screens. The constructor builds the history list from the item's
''' SplitFrom and SplitTo values, binds it to the grid and captions the view with the item's
''' ComponentTitle. On load, fonts are scaled unless the screen is at 96 DPI, and the border is then
''' fixed.
''' </summary>
Public Class dlgRequisitionOrderSplitHistory
    Sub New(ByVal RequisitionOrderItem As clsRORequisitionOrderItem)
        ' This call is required by the designer.
        InitializeComponent()

        Dim SplitHistoryCollection As New clsROSplitHistoryItemList(RequisitionOrderItem.SplitFrom, RequisitionOrderItem.SplitTo)
        gridRequisitionOrderItemHistory.DataSource = SplitHistoryCollection
        ' Refreshes the main view so it shows the collection just bound as its data source.
        gridRequisitionOrderItemHistory.MainView.RefreshData()


        Me.gviewMainViewRequisitionOrderItems.ViewCaption = RequisitionOrderItem.ComponentTitle


        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub cbtPrint_Click(sender As Object, e As EventArgs) Handles cbtPrint.Click
        ' The previous cursor is kept so it can be restored once the preview call returns.
        Dim formercursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        Me.PrintableComponentLinkROItemHistory.CreateDocument()
        ' The document is generated first, then fitted to one page width so every column fits
        ' across the page.
        Me.PrintableComponentLinkROItemHistory.PrintingSystem.Document.AutoFitToPagesWidth = 1 'propoorcional columns to page
        Me.PrintableComponentLinkROItemHistory.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)


        Cursor.Current = formercursor
    End Sub

    Private Sub dlgRequisitionOrderSplitHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'avoid zoom problems
        Dim g As Graphics = Me.CreateGraphics
        ' At 96 DPI no scaling is applied, so the graphics object is disposed here before the
        ' early exit.
        If g.DpiX = 96 Then
            'we are at 100%  (96dpi)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            g.Dispose()
            Exit Sub
        End If

        ' Each font is scaled by 100/DpiX; at 144 DPI a 9pt font becomes 9 × 100 / 144 = 6.25pt.
        Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
        Me.cbtPrint.Font = New Font(Me.cbtPrint.Font.FontFamily, Me.cbtPrint.Font.Size * 100 / g.DpiX)


        Me.gridRequisitionOrderItemHistory.Font = New Font(Me.gridRequisitionOrderItemHistory.Font.FontFamily, Me.gridRequisitionOrderItemHistory.Font.Size * 100 / g.DpiX)

        Me.colSplitFrom.AppearanceHeader.Font = New Font(Me.colSplitFrom.AppearanceHeader.Font.FontFamily, Me.colSplitFrom.AppearanceHeader.Font.Size * 100 / g.DpiX)
        Me.colSplitFrom.AppearanceCell.Font = New Font(Me.colSplitFrom.AppearanceCell.Font.FontFamily, Me.colSplitFrom.AppearanceCell.Font.Size * 100 / g.DpiX)

        Me.colSplitTo.AppearanceHeader.Font = New Font(Me.colSplitTo.AppearanceHeader.Font.FontFamily, Me.colSplitTo.AppearanceHeader.Font.Size * 100 / g.DpiX)
        Me.colSplitTo.AppearanceCell.Font = New Font(Me.colSplitTo.AppearanceCell.Font.FontFamily, Me.colSplitTo.AppearanceCell.Font.Size * 100 / g.DpiX)


        g.Dispose()

        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    End Sub
End Class
