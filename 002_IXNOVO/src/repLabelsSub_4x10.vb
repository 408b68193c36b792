''' <summary>
''' Fills one printed label from a component looked up by part number, or leaves the label blank.
''' With a part number, the constructor builds a clsMAComponent and copies its code number,
''' component number, title and location into the label fields and the QR code. With an empty part
''' number, it removes the border and hides every caption, value and the QR code.
''' </summary>
Public Class repLabelsSub_4x10

    Public Sub New(nPartNumber As String, nVesselConnectionString As String, nVesselsConnectionString As String, Language As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Only an exact empty string takes the blank path.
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
            Dim MAComponent As New clsMAComponent(nPartNumber, nVesselConnectionString, False, nVesselsConnectionString, Language, True, False)

            lblRefNo.Text = MAComponent.CodeNumber
            ' The QR code carries the same code number that is printed in lblRefNo.
            qrRefNo.Text = MAComponent.CodeNumber
            lblVoyNo.Text = MAComponent.ComponentNumber
            ' Only "Polish" and "English" set the title, so any other language leaves lblTitle
            ' with its designer text.
            Select Case Language
                Case "Polish"
                    lblTitle.Text = MAComponent.ComponentTitleUni
                Case "English"
                    lblTitle.Text = MAComponent.ComponentTitleEng
            End Select
            lblLocation.Text = MAComponent.Location.LocationTitle

            MAComponent = Nothing

        End If


    End Sub


End Class
