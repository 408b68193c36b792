''' <summary>
''' Fills one label cell with a component's code number, QR code, component number, title and
''' location, looked up by part number; with no part number it hides the cell's border and every
''' caption and value instead.
''' </summary>
Public Class repLabelsSub_3x10
    Public Sub New(ByVal nPartNumber As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String, ByVal Language As String)
        InitializeComponent()
        ' In Visual Basic, a part number of Nothing also equals "", so it too yields a blank cell.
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
            Dim mclsMAComponent As New clsMAComponent(nPartNumber, nVesselConnectionString, False, nVesselsConnectionString, Language, True, False)
            lblRefNo.Text = mclsMAComponent.CodeNumber
            ' The QR code encodes the same code number that lblRefNo shows.
            qrRefNo.Text = mclsMAComponent.CodeNumber
            lblVoyNo.Text = mclsMAComponent.ComponentNumber
            ' Any language other than "Polish" or "English" leaves lblTitle with its designed
            ' text.
            Select Case Language
                Case "Polish"
                    lblTitle.Text = mclsMAComponent.ComponentTitleUni
                Case "English"
                    lblTitle.Text = mclsMAComponent.ComponentTitleEng
            End Select
            lblLocation.Text = mclsMAComponent.Location.LocationTitle
            mclsMAComponent = Nothing
        End If
    End Sub

End Class
