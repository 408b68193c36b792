''' <summary>
''' Fills one label cell of a report from a component record: an empty part number blanks the cell,
''' while any other part number loads the component and copies its code number, component number,
''' title and location into the labels and the QR code.
''' </summary>
Public Class repLabelsSub_4x12

    Public Sub New(ByVal nPartNumber As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String, ByVal Language As String)
        InitializeComponent()
        ' VB string equality treats Nothing as "", so a Nothing part number also takes this
        ' branch.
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
            Dim nEquipmentNew As New clsMAComponent(nPartNumber, nVesselConnectionString, False, nVesselsConnectionString, Language, True, False)
            lblRefNo.Text = nEquipmentNew.CodeNumber
            qrRefNo.Text = nEquipmentNew.CodeNumber
            lblVoyNo.Text = nEquipmentNew.ComponentNumber
            ' Only "Polish" and "English" set a title; any other language leaves lblTitle with its
            ' designer text.
            Select Case Language
                Case "Polish" : lblTitle.Text = nEquipmentNew.ComponentTitleUni
                Case "English" : lblTitle.Text = nEquipmentNew.ComponentTitleEng
            End Select
            lblLocation.Text = nEquipmentNew.Location.LocationTitle
            nEquipmentNew = Nothing
        End If
    End Sub
End Class
