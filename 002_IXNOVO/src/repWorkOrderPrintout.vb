' Builds a printable work order report from a work order header, one work order item, the vessel
' and the owner's status settings. The constructor copies their fields into report cells and binds
' a picture list to a grid. The grid then requests each picture through an unbound column event,
' which reads the file and keeps a bitmap copy per row in a cache. The report's Disposed handler
' releases that cache. The constructor must run first, because it sets the folder paths and the
' list the event reads.
Imports DevExpress.DataAccess.Sql
Imports DevExpress.Utils.Gesture
Imports DevExpress.XtraGauges.Win.Gauges.LinearScale
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Drawing
Imports DevExpress.XtraPrinting.Preview
Imports DevExpress.XtraReports.UI

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.IO


Public Class repWorkOrderPrintout
  Private Vessel As clsVessel        'local copy of Vessel object
  Private tempPathTemp As String        'internal report variable - temporary vessel path
  Private tempPathDocs As String        'internal report variable - vessel documents path
  Private PictureList As clsMAPictureList 'report datasource - list of clsMAPicture objecttype
  ''' <summary>
  ''' Keyed by list source row index, so each row's file is read only once however often the grid
  ''' asks; the bitmaps belong to the report and are disposed with it.
  ''' </summary>
  Private PictureCache As New Dictionary(Of Integer, System.Drawing.Image) 'loaded pictures by list row index

  Public Sub New(ByRef WorkOrderHeader As clsWOWorkOrderHeader, ByRef WorkOrderItem As clsWOWorkOrderItem, ByRef relVessel As clsVessel, ByRef relStatusSystem As clsStatusSystem)

    ' This call is required by the designer.
    InitializeComponent()

    Vessel = relVessel

    ' Picture lookups later join these strings to file names by plain concatenation, adding no
    ' separator between them.
    tempPathTemp = Vessel.VesselPaths.VesselPathCollection.Item(5).Path
    tempPathDocs = Vessel.VesselPaths.VesselPathCollection.Item(2).Path

    'Header
    Dim picLogo As New DevExpress.XtraPrinting.Drawing.ImageSource(ConvertByteArrayToImage(relStatusSystem.OwnerLogoByte))
    ' The helper returns Nothing for empty or unreadable logo bytes; checking IsEmpty lets the
    ' logo cell keep its designed image in that case.
    If picLogo.IsEmpty = False Then
      topheadOwnerLogo.ImageSource = picLogo
    End If
    If relStatusSystem.OwnerName <> "" Then
      topheadOwnerName.Text = relStatusSystem.OwnerName
    End If
    headlblVesselName.Text = Vessel.VesselName

    DisplayName = WorkOrderHeader.WorkOrderNumber

    footlblPrintedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

    footlblOrderNumber.Text = WorkOrderHeader.WorkOrderNumber

    'Work order tag
    With WorkOrderHeader
      ' Only these two general statuses set a watermark; any other status leaves the watermark
      ' text as designed.
      If .StatusGeneral = "Project" Then
        Watermark.Text = "PROJECT"
      End If
      If .StatusGeneral = "Canceled" Then
        Watermark.Text = "CANCELED"
      End If

      detlblShipIMONo.Text = Vessel.VesselIMONo
      detlblWorkOrderNumber.Text = .WorkOrderNumber

      'Basic things
      dettabcellTitle.Text = .WorkOrderTitle
      dettabcellGroup.Text = .WorkOrderGroupTitle

      Dim tempAL As New ArrayList()
      tempAL = ParseStringToArray(.WorkOrderJobSource, "#")
      ' Each parsed element is followed by "; ", so two elements A and B print as "A; B; " with a
      ' trailing separator.
      Dim tempString As String = ""
      For i As Integer = 0 To tempAL.Count - 1
        tempString = tempString & tempAL(i).ToString & "; "
      Next
      dettabcellSource.Text = tempString

      dettabcellGeneralDepartment.Text = .GeneralDepartment
      dettabcellIncharged.Text = .Incharged
      dettabcellCreatedBy.Text = .CreatedBySingature

      'Approval
      If .IsApproved = True Then
        dettabcellApprovedBySignature.Text = .ApprovedBySignature
        dettabcellApprovedStamp.Text = "APPROVED"
      Else
        dettabcellApprovedBySignature.Text = ""
        dettabcellApprovedStamp.Text = ""
      End If

      dettabcellDueDateBegin.Text = .DateDueBeginRescheduled.ToShortDateString
      dettabcellDueDateEnd.Text = .DateDueEndRescheduled.ToShortDateString
      dettabcellDateIssue.Text = .DateIssue.ToShortDateString
      ' Only the urgent case changes the colour; a normal priority keeps the designed fore colour.
      Select Case .IsUrgent
        Case True
          dettabcellPriority.Text = "Urgent"
          dettabcellPriority.ForeColor = System.Drawing.Color.Red
        Case False
          dettabcellPriority.Text = "Normal"
      End Select
      dettabcellComponentTree.Text = .ComponentTree

      Select Case .IsTechnicalDataEnclosed
        Case True
          If .TechnicalDescriptionComponentItemStamp <> "" Then
            ' The component is loaded from the vessel database here only to read its remarks for
            ' the machinery description.
            Dim tempComp As clsMAComponent = New clsMAComponent(.TechnicalDescriptionComponentItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
            ' Text starting with "{\" is treated as RTF and converted to plain text through a
            ' RichTextBox. The length check keeps Substring from throwing on strings shorter than
            ' two characters, which are copied unchanged.
            If tempComp.Remarks.Length >= 2 Then
              If tempComp.Remarks.Substring(0, 2) <> "{\" Then
                dettabcellMachineryDescription.Text = tempComp.Remarks
              Else
                Dim rtb As New RichTextBox()
                rtb.Rtf = tempComp.Remarks
                dettabcellMachineryDescription.Text = rtb.Text
              End If
            Else
              dettabcellMachineryDescription.Text = tempComp.Remarks
            End If
          Else
            dettabcellMachineryDescription.Text = "[Not found]"
          End If
        Case Else
          dettabcellMachineryDescription.Text = "[Not enclosed]"
      End Select
      ' The manufacturer card is printed only when a manufacturer stamp is set.
      If .ManufacturerItemStamp = "" Then
        dettabcellManufacturerCard.Text = "[Not selected]"
      Else
        dettabcellManufacturerCard.Text = .ManufacturerCard
      End If

      ' A contractor type other than Ship or Service leaves this cell as designed.
      Select Case .ContractorType
        Case "Ship"
          dettabcellContractorCard.Text = "Crew"
        Case "Service"
          If .ContractorItemStamp <> "" Then
            dettabcellContractorCard.Text = .ContractorCard
          Else
            dettabcellContractorCard.Text = "[Not selected]"
          End If
      End Select

      dettabcellTechnicalManagerCard.Text = .TechnicalManagerCard
      ' Same RTF detection as the machinery description: plain or short remarks are copied, and
      ' RTF remarks are flattened to text.
      If .Remarks.Length >= 2 Then
        If .Remarks.Substring(0, 2) <> "{\" Then
          dettabcellRemarks.Text = .Remarks
        Else
          Dim rtb As New RichTextBox()
          rtb.Rtf = .Remarks
          dettabcellRemarks.Text = rtb.Text
        End If
      Else
        dettabcellRemarks.Text = .Remarks
      End If
      dettabcellWorkDescription.Text = .WorkDescription
    End With

    'Work Order arrangement head
    With WorkOrderItem
      If .LocationItemStamp <> "" Then
        dettabcellLocalisationCard.Text = .LocationCard
      Else
        dettabcellLocalisationCard.Text = "[Not selected]"
      End If
      ' The breakdown reason uses the same two-character RTF test before it is printed.
      If .BreakDownDescription.Length >= 2 Then
        If .BreakDownDescription.Substring(0, 2) <> "{\" Then
          dettabcellBreakdownReason.Text = .BreakDownDescription
        Else
          Dim rtb As New RichTextBox()
          rtb.Rtf = .BreakDownDescription
          dettabcellBreakdownReason.Text = rtb.Text
        End If
      Else
        dettabcellBreakdownReason.Text = .BreakDownDescription
      End If

      Select Case .IsRequisitionOrdersEnclosed
        Case True
          ' Each enclosed order is appended on its own line after any text the cell already holds.
          For i As Integer = 0 To .RequisitionOrdersEnclosedList.Count - 1
            dettabcellRequisionOrders.Text = dettabcellRequisionOrders.Text & .RequisitionOrdersEnclosedList(i).ToString & vbLf
          Next
        Case False
          dettabcellRequisionOrders.Text = "[not needed]"
      End Select
    End With

    'Work Order files - pictures
    With WorkOrderHeader
      'List pictures
      PictureList = New clsMAPictureList(.DrawingsList)
      ' Binding the list makes the grid request the unbound picture column through
      ' GridViewPictures_CustomUnboundColumnData.
      detgridPictures.DataSource = PictureList
      detgridPictures.MainView.RefreshData()
    End With
  End Sub

  Private Sub GridViewPictures_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GridViewPictures.CustomUnboundColumnData
    ' Only data reads for the picture column are served; set requests and other columns fall
    ' through untouched.
    If e.Column.FieldName = "mycolPicture" And e.IsGetData = True Then
      ' A cached bitmap is returned directly, so repeated layout passes do not reopen the file.
      If PictureCache.ContainsKey(e.ListSourceRowIndex) Then
        e.Value = PictureCache(e.ListSourceRowIndex)
        Exit Sub
      End If
      ' Row indexes from the grid match positions in PictureList, the same key the cache uses.
      Dim oPicture As clsMAPicture = PictureList.Item(e.ListSourceRowIndex)
      Dim oBitmap As System.Drawing.Image

      'Equipment drawing
      Try
        ' The documents folder is tried first and the temporary folder second. If both loads
        ' throw, e.Value stays unset and nothing is cached, so the cell shows no picture and a
        ' later request tries both paths again.
        oBitmap = LoadPictureCopy(tempPathDocs & oPicture.PictureFileName)
        e.Value = oBitmap
        PictureCache(e.ListSourceRowIndex) = oBitmap
      Catch ex As Exception
        'Equipment drawing
        Try
          oBitmap = LoadPictureCopy(tempPathTemp & oPicture.PictureFileName)
          e.Value = oBitmap
          PictureCache(e.ListSourceRowIndex) = oBitmap
        Catch ex2 As Exception
        End Try
      End Try
    End If
  End Sub

  Private Function LoadPictureCopy(ByVal filePath As String) As System.Drawing.Image
    ' Image.FromFile keeps its file locked while the image lives. Copying into a new Bitmap lets
    ' Using dispose the original, so the returned image is independent of the file.
    Using fileImage As System.Drawing.Image = System.Drawing.Image.FromFile(filePath)
      Return New System.Drawing.Bitmap(fileImage)
    End Using
  End Function

  Private Sub repWorkOrderPrintout_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
    ' Every cached bitmap was created by LoadPictureCopy and is released here. Clearing the
    ' dictionary afterwards leaves no disposed images referenced.
    For Each oImage As System.Drawing.Image In PictureCache.Values
      oImage.Dispose()
    Next
    PictureCache.Clear()
  End Sub

  Public Function ConvertByteArrayToImage(ByVal byteArrayIn() As Byte) As DevExpress.Drawing.DXImage

        ' Nothing or zero-length input returns Nothing without an attempt to decode. A decode
        ' exception also yields Nothing, and the constructor's IsEmpty check covers that result.
        If byteArrayIn Is Nothing OrElse byteArrayIn.Length = 0 Then
            Return Nothing
        End If

        Try
            ' The image reads its stream for as long as it lives, so the stream is not closed here.
            ConvertByteArrayToImage = DevExpress.Drawing.DXImage.FromStream(New IO.MemoryStream(byteArrayIn))
        Catch ex As Exception
            ConvertByteArrayToImage = Nothing
        End Try

  End Function


End Class
