' Fills the delivery printout from a requisition order header and its vessel. Each
' procAddHeaderRow call appends one row to tabHeader, so the caption order follows the calls. Then
' the order's items are filtered into a new list, which becomes the data of the items sub-report.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

''' <summary>
''' Delivery report of a requisition order: the order's data, then the received items (not
''' canceled, with a received quantity) with their invoices and deliverers.
''' </summary>
Public Class repRequisitionOrderDeliveryReportPrintout
    ''' <summary>
    ''' Set once in the constructor and read only there.
    ''' </summary>
    Private Vessel As clsVessel

    Public Sub New(ByRef RequisitionOrderHeader As clsRORequisitionOrderHeader, ByRef relVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()
        Vessel = relVessel

        headlblVesselName.Text = Vessel.VesselName
        Me.DisplayName = RequisitionOrderHeader.RequisitionOrderNumber
        ' The signature comes from the user held by frmZALVINIA.ZALVINIA, not from a parameter.
        fotlblCreatedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

        With RequisitionOrderHeader
            procAddHeaderRow("Requisition Order No.", .RequisitionOrderNumber)
            procAddHeaderRow("Title:", .RequisitionOrderTitle)
            procAddHeaderRow("Ship IMO No.", Vessel.VesselIMONo)
            procAddHeaderRow("Component:", .ComponentTree)
            ' ToShortDateString formats with the current culture, so the four dates follow the
            ' machine's date pattern.
            procAddHeaderRow("Date issue:", .DateIssue.ToShortDateString)
            procAddHeaderRow("Date order:", .DateOrder.ToShortDateString)
            procAddHeaderRow("Date delivery:", .DateDelivery.ToShortDateString)
            procAddHeaderRow("Date receiving:", .DateReceiving.ToShortDateString)
            procAddHeaderRow("Receiving status:", .ReceivingStatus)
            foottabcellRemarks.Text = .Remarks

            Dim ReceivedItems As New clsRORequisitionOrderItemList
            For i As Integer = 0 To .RequisitionOrderItems.Count - 1
                ' An item is kept when it is not canceled and its received quantity is non-zero. A
                ' canceled item with 5 received is dropped, an uncanceled one with 0 is dropped,
                ' and an uncanceled one with -2 is kept.
                If .RequisitionOrderItems(i).IsCanceled = False And .RequisitionOrderItems(i).QuantityReceived <> 0 Then ReceivedItems.Add(.RequisitionOrderItems(i))
            Next
            ' The sub-report receives only the filtered list; the header's own item list is left
            ' unchanged.
            subReportItems.ReportSource = New repRequisitionOrderDeliveryReportItemsSub(ReceivedItems)
        End With
    End Sub

    ''' <summary>
    ''' Appends one caption/value row to tabHeader; 500 + 1340 fill the table width.
    ''' </summary>
    Private Sub procAddHeaderRow(ByVal nCaption As String, ByVal nValue As String)
        Dim aRow As New XRTableRow
        aRow.Cells.Add(New XRTableCell)
        aRow.Cells.Add(New XRTableCell)
        ' Together with the 1340-wide value cell, the bold 500-wide caption cell spans the table
        ' width.
        aRow.Cells(0).WidthF = 500
        aRow.Cells(0).Font = New Font("Arial", 9, FontStyle.Bold)
        aRow.Cells(0).Borders = BorderSide.All
        aRow.Cells(0).Text = nCaption
        aRow.Cells(1).WidthF = 1340
        aRow.Cells(1).Borders = BorderSide.All
        aRow.Cells(1).Text = nValue
        tabHeader.Rows.Add(aRow)
    End Sub
End Class
