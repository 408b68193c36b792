' Fills one report label cell with a component's reference code (as text and as a QR element),
' component number, title and location, all looked up from the part number; an empty part number
' gives a blank cell instead.
Imports DevExpress.XtraReports.UI

Public Class repLabelsSub_2x4

    Public Sub New(nPartNumber As String, nVesselConnectionString As String, nVesselsConnectionString As String, ByVal Language As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If nPartNumber = "" Then
            ' With no part number, every caption and value is hidden and the border removed so the
            ' slot prints empty, and no lookup is made.
            Me.panBase.Borders = DevExpress.XtraPrinting.BorderSide.None
            Me.lblRefNoCaption.Visible = False
            Me.lblRefNo.Visible = False
            Me.lblVoyNoCaption.Visible = False
            Me.lblVoyNo.Visible = False
            Me.lblTitleCaption.Visible = False
            Me.lblTitle.Visible = False
            Me.lblLocationCaption.Visible = False
            Me.lblLocation.Visible = False
            Me.qrRefNo.Visible = False
            Exit Sub
        End If

        Dim MAC As clsMAComponent = New clsMAComponent(nPartNumber, nVesselConnectionString, False, nVesselsConnectionString, Language, True, False)

        Me.lblRefNo.Text = MAC.CodeNumber
        Me.qrRefNo.Text = MAC.CodeNumber
        Me.lblVoyNo.Text = MAC.ComponentNumber

        ' Only "English" and "Polish" set a title; any other language leaves lblTitle with its
        ' designer text.
        Select Case Language
            Case "English"
                Me.lblTitle.Text = MAC.ComponentTitleEng
            Case "Polish"
                Me.lblTitle.Text = MAC.ComponentTitleUni
        End Select

        Me.lblLocation.Text = MAC.Location.LocationTitle

        MAC = Nothing

    End Sub
End Class
