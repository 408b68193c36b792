''' <summary>
''' Fills a DevExpress report with one requisition order, using the order header, the vessel and the
''' owner settings from the status system. The constructor fills the whole layout in one pass: the
''' owner logo and name, the vessel, the footer, a watermark, the detail cells and the items
''' subreport. Header fields whose item stamp is empty print a bracketed placeholder instead of
''' their card text. ConvertByteArrayToImage turns the stored logo bytes into an image and returns
''' Nothing when the bytes are missing or can't be read.
''' </summary>
Public Class repRequisitionOrderPrintout
    Private Vessel As clsVessel

    Public Sub New(ByRef RequisitionOrderHeader As clsRORequisitionOrderHeader, ByRef relVessel As clsVessel, ByRef relStatusSystem As clsStatusSystem)

        ' To jest wymagane przez projektanta.
        InitializeComponent()
        ' Stored first, because the header name and the IMO number below are both read from this
        ' field.
        Vessel = relVessel

        ' Missing or unreadable bytes give Nothing from ConvertByteArrayToImage, and the logo
        ' control is replaced only when the wrapped source is not empty.
        Dim logo As New DevExpress.XtraPrinting.Drawing.ImageSource(ConvertByteArrayToImage(relStatusSystem.OwnerLogoByte))
        If Not logo.IsEmpty Then topheadOwnerLogo.ImageSource = logo
        ' An empty owner name leaves the text set in the designer.
        If relStatusSystem.OwnerName <> "" Then topheadOwnerName.Text = relStatusSystem.OwnerName
        headlblVesselName.Text = Vessel.VesselName
        Me.DisplayName = RequisitionOrderHeader.RequisitionOrderNumber

        ' The footer shows the signature of the user running the program, while the detail cell
        ' below shows the order's own creator.
        fotlblCreatedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature
        footlblOrderNumber.Text = RequisitionOrderHeader.RequisitionOrderNumber
        foottabcellRemarks.Text = RequisitionOrderHeader.Remarks

        With RequisitionOrderHeader
            If .SendingStatus = "Not sent" Then watermark.Text = "NOT SENT"
            ' This check runs second, so an order that is both unsent and canceled gets
            ' "CANCELED". When neither case holds, the watermark keeps its designer text.
            If .OrderStatus = "Canceled" Then watermark.Text = "CANCELED"

            detlblShipIMONo.Text = Vessel.VesselIMONo
            detlblRequisitionOrderNumber.Text = .RequisitionOrderNumber
            dettabcellTitle.Text = .RequisitionOrderTitle
            dettabcellCreatedBy.Text = .CreatedBySingature
            dettabcellOrderedBy.Text = .OrderedBySignature

            ' Both cells are cleared when the order is not approved, so no stamp text from the
            ' layout is printed.
            If .IsApproved = True Then
                dettabcellApprovedBySignature.Text = .ApprovedBySignature
                dettabcellApprovedStamp.Text = "APPROVED"
            Else
                dettabcellApprovedBySignature.Text = ""
                dettabcellApprovedStamp.Text = ""
            End If

            dettabcellDateIssue.Text = .DateIssue.ToShortDateString
            ' An order date equal to the issue date counts as unset and prints dashes. The same
            ' rule applies to the delivery date below.
            If .DateOrder <> .DateIssue Then
                dettabcellDateOrder.Text = .DateOrder.ToShortDateString
            Else
                dettabcellDateOrder.Text = "---- -- --"
            End If
            If .DateDelivery <> .DateIssue Then
                dettabcellDateDelivery.Text = .DateDelivery.ToShortDateString
            Else
                dettabcellDateDelivery.Text = "---- -- --"
            End If
            Select Case .IsUrgent
                Case True
                    dettabcellPriority.Text = "URGENT"
                Case False
                    dettabcellPriority.Text = ""
            End Select
            dettabcellComponentTree.Text = .ComponentTree
            ' Each linked party prints its card only when its item stamp is non-empty; the card
            ' text itself is not checked.
            If .TechnicalManagerItemStamp <> "" Then
                dettabcellTechMan.Text = .TechnicalManagerCard
            Else
                dettabcellTechMan.Text = "[Not selected]"
            End If
            If .TechnicalDescriptionComponentItemStamp <> "" Then
                dettabcellMachDesc.Text = .TechnicalDescriptionCard
            Else
                dettabcellMachDesc.Text = "[Not enclosed]"
            End If

            If .DeliveryPlaceItemStamp <> "" Then
                dettabcellDelAddress.Text = .DeliveryPlaceCard
            Else
                dettabcellDelAddress.Text = "[Not selected]"
            End If

            If .ManufacturerComponentItemStamp <> "" Then
                dettabcellManuf.Text = .ManufacturerCard
            Else
                dettabcellManuf.Text = "[Not selected]"
            End If

            If .VendorItemStamp <> "" Then
                dettabcellVendor.Text = .VendorCard
            Else
                dettabcellVendor.Text = "[Not selected]"
            End If

            If .AgentItemStamp <> "" Then
                dettabcellAgent.Text = .AgentCard
            Else
                dettabcellAgent.Text = "[Not selected]"
            End If

            dettabcellDelCond.Text = .DeliveryConditions

            If .InvoicingAddressItemStamp <> "" Then
                dettabcellInvoicing.Text = .InvoicingAddressCard
            Else
                dettabcellInvoicing.Text = "[Not selected]"
            End If

            ' The order's item list goes to a separate subreport, which lays out the lines.
            Dim repItems As New repRequisitionOrderItemsSub(RequisitionOrderHeader.RequisitionOrderItems)
            subReportItems.ReportSource = repItems

        End With
    End Sub

    ''' <summary>
    ''' Returns Nothing for null or zero-length input, and also when decoding throws, because every
    ''' exception is caught.
    ''' </summary>
    Public Function ConvertByteArrayToImage(byteArrayIn As Byte()) As DevExpress.Drawing.DXImage
        If byteArrayIn Is Nothing OrElse byteArrayIn.Length = 0 Then
            Return Nothing
        End If
        Try
            ' The image reads its stream for as long as it lives, so the stream is not closed here.
            Return DevExpress.Drawing.DXImage.FromStream(New System.IO.MemoryStream(byteArrayIn))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


End Class
