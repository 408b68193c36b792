''' <summary>
''' Fills one report label cell with a component's code number (in lblRefNo and qrRefNo), component
''' number, title and location, looked up by part number through clsMAComponent; an empty part
''' number leaves the cell blank.
''' </summary>
Public Class repLabelsSub_3x4
    Public Sub New(ByVal nPartNumber As String, _
                   ByVal nVesselConnectionString As String, _
                   ByVal nVesselsConnectionString As String, _
                   ByVal Language As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' An empty part number hides the border and every caption and value control, then returns
        ' before any component lookup.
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
            Exit Sub
        End If

        Dim LclSub As New clsMAComponent(nPartNumber, nVesselConnectionString, False, nVesselsConnectionString, Language, True, False)

        lblRefNo.Text = LclSub.CodeNumber
        qrRefNo.Text = LclSub.CodeNumber
        lblVoyNo.Text = LclSub.ComponentNumber
        ' Only "Polish" and "English" set the title; any other language leaves lblTitle unchanged.
        Select Case Language
            Case "Polish"
                lblTitle.Text = LclSub.ComponentTitleUni
            Case "English"
                lblTitle.Text = LclSub.ComponentTitleEng
        End Select

        lblLocation.Text = LclSub.Location.LocationTitle

        LclSub = Nothing


    End Sub
    
End Class
