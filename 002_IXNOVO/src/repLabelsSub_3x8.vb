' Fills one label cell of a DevExpress report from a component looked up by part number: code
' number as text and QR code, component number, language-specific title and location.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

Public Class repLabelsSub_3x8

    Sub New(nPartNumber As String, nVesselConnectionString As String, nVesselsConnectionString As String, Language As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If nPartNumber = "" Then

            ' An empty part number gives a blank cell, with no border and every caption, value and
            ' QR code hidden; the early exit skips the component lookup.
            panBase.Borders = BorderSide.None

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

        Dim mComponent As New clsMAComponent(nPartNumber, nVesselConnectionString, False, nVesselsConnectionString, Language, True, False)

        lblRefNo.Text = mComponent.CodeNumber
        qrRefNo.Text = mComponent.CodeNumber
        lblVoyNo.Text = mComponent.ComponentNumber

        ' Only "Polish" and "English" set a title; any other value leaves lblTitle with its
        ' designer text.
        Select Case Language
            Case "Polish"
                lblTitle.Text = mComponent.ComponentTitleUni

            Case "English"
                lblTitle.Text = mComponent.ComponentTitleEng

        End Select

        lblLocation.Text = mComponent.Location.LocationTitle

        mComponent = Nothing

    End Sub
End Class
