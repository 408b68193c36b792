''' <summary>
''' Fills one label cell from a part number: a blank number leaves an empty, borderless cell,
''' otherwise the part's code, number, title and location fill the labels and qrRefNo.
''' </summary>
Public Class repLabelsSub_3x7
    Public Sub New(ByVal nPartNumber As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String, ByVal Language As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If nPartNumber = "" Then
            ' A blank part number hides the border and every field, and returns before any part
            ' lookup.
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

            Return
        End If


        Dim nPart As New clsMAComponent(nPartNumber, nVesselConnectionString, False, nVesselsConnectionString, Language, True, False)

        lblRefNo.Text = nPart.CodeNumber
        qrRefNo.Text = nPart.CodeNumber
        lblVoyNo.Text = nPart.ComponentNumber
        ' Only "Polish" and "English" set the title, so any other language leaves lblTitle with
        ' its designer text.
        Select Case Language
            Case "Polish" : lblTitle.Text = nPart.ComponentTitleUni
            Case "English" : lblTitle.Text = nPart.ComponentTitleEng
        End Select
        lblLocation.Text = nPart.Location.LocationTitle
        nPart = Nothing
    End Sub
End Class
