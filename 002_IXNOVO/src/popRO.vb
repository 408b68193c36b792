' Designer-generated partial of the popRO form: it releases the designer's component container
' when the form is disposed, and declares grid columns, a picture editor and plain state fields.
' The controls are WithEvents fields, so methods can bind to their events with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class popRO
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed resources are released only on an explicit Dispose (disposing True), not
            ' during finalization; the Nothing check covers a form whose container was never
            ' assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form still disposes its handle and controls even if
            ' releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' As Friend WithEvents, the columns are reachable across the assembly; assigning a new object
    ''' to one moves its Handles bindings to that object.
    ''' </summary>
    Friend WithEvents mycolStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents mycolSplit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsNew As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsSplited As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsCanceled As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodeNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRemarks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuantityOrdered As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuantityReceived As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolDateReceive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequisitionOrderNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCatalogNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOwnerNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuantityExpected As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOrderItemValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSplitFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSplitTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateReceiving As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOrderItemStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Public and unset here, so it stays Nothing until assigned.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Both Integer fields start at 0.
    ''' </summary>
    Private X As Integer, Y As Integer
    ''' <summary>
    ''' Dim at class level makes this a Private field that starts as Nothing.
    ''' </summary>
    Dim Vessel As clsVessel
    Public RequisitionOrderHeaderEdited As clsRORequisitionOrderHeader

End Class
