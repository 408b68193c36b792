''' <summary>
''' Fills one label panel from a component loaded by part number, or leaves the panel blank and
''' borderless when the part number is empty.
''' </summary>
Public Class repLabelsSub_2x6
    Public Sub New(nPartNumber As String _
, nVesselConnectionString As String,
     nVesselsConnectionString As String,
     Language As String)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        If nPartNumber = "" Then
            ' An empty part number returns before any component is loaded, so the captions, values
            ' and QR field stay hidden.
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

            Exit Sub
        End If

        Dim nComponenet As clsMAComponent = New clsMAComponent(nPartNumber, nVesselConnectionString, False, nVesselsConnectionString, Language, True, False)

        lblRefNo.Text = nComponenet.CodeNumber
        ' The QR field encodes the same code number that is printed as text.
        qrRefNo.Text = nComponenet.CodeNumber
        lblVoyNo.Text = nComponenet.ComponentNumber

        ' Any language other than these two leaves lblTitle unchanged.
        Select Case Language
            Case "Polish"
                lblTitle.Text = nComponenet.ComponentTitleUni
            Case "English"
                lblTitle.Text = nComponenet.ComponentTitleEng
        End Select

        lblLocation.Text = nComponenet.Location.LocationTitle

        nComponenet = Nothing
    End Sub
End Class
