Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmEngineReportConfigurator
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The grid is bound to the report's own item objects, so an edited number goes straight into
    ''' the item that EngineReport.Update saves. The value is stored trimmed and the grid is
    ''' refreshed so that the row shows what is stored. Rebinding the grid (flagLoadingData) is
    ''' not an edit.
    ''' </summary>
    Private Sub gviewMainView_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles gviewMainView.CellValueChanged
        If flagLoadingData Then Exit Sub

        Dim structureList As clsEREngineReportItemsList = TryCast(gridEngineReportItems.DataSource, clsEREngineReportItemsList)
        Dim listIndex As Integer = gviewMainView.GetDataSourceRowIndex(e.RowHandle)
        If structureList Is Nothing OrElse listIndex < 0 OrElse listIndex >= structureList.Count Then Exit Sub

        Select Case e.Column.FieldName
            Case "AlterNumber"
                structureList.Item(listIndex).AlterNumber = If(e.Value, "").ToString.Trim
        End Select
        gviewMainView.RefreshData()
    End Sub

End Class
