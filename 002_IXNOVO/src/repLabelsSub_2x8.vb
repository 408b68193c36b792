''' <summary>
''' Fills one label cell of a report from a part number. An empty number hides the border, captions,
''' values and QR code so the cell prints blank; otherwise the component record is loaded and its
''' fields are copied into the labels.
''' </summary>
Public Class repLabelsSub_2x8
    Public Sub New(ByVal nPartNumber As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String, Language As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If nPartNumber = "" Then
            panBase.Borders = DevExpress.XtraPrinting.BorderSide.None
            lblRefNoCaption.Visible = False
            lblRefNo.Visible = False
            lblVoyNoCaption.Visible = False
            lblVoyNo.Visible = False
            lblTitleCaption.Visible = False
            lblTitle.Visible = False
            lblLocationCaption.Visible = False
            lblLocation.Visible = False
            qrRefNo.Visible = False
        Else
            Dim data As New clsMAComponent(nPartNumber, nVesselConnectionString, False, nVesselsConnectionString, Language, True, False)
            lblRefNo.Text = data.CodeNumber
            ' The QR code carries the same code number that lblRefNo shows.
            qrRefNo.Text = data.CodeNumber
            lblVoyNo.Text = data.ComponentNumber
            ' Only "Polish" and "English" set the title; any other language leaves lblTitle with
            ' its designer text.
            Select Case Language
                Case "Polish"
                    lblTitle.Text = data.ComponentTitleUni
                Case "English"
                    lblTitle.Text = data.ComponentTitleEng
            End Select
            lblLocation.Text = data.Location.LocationTitle
            data = Nothing
        End If
    End Sub
End Class
