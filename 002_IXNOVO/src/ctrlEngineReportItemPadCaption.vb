' Shows one caption image picked by a code string and, on load, shrinks the fonts of four labels
' when the screen is not at 96 DPI. The constructor must run InitializeComponent before setting
' CaptionType, because the setter reads the designer-created image list and picture box.
Imports DevExpress.XtraEditors

Public Class ctrlEngineReportItemPadCaption

    Public Property Owner As Form

    'Tipos de caption são: "FB" = Fast Boats, "TB" = Transit Boats, "CC" = Container Carrier,
    '"CL" Crude and Chemical Tankers, "IV" =Investigation
    Private _CaptionType As String
    ''' <summary>
    ''' Each setter call maps the code to a fixed index in imlCaption, from "FB" at 0 to "SG01" at
    ''' 15. A code not in the list leaves the current image in place.
    ''' </summary>
    Public Property CaptionType() As String

        Get
            Return _CaptionType
        End Get
        Set(Value As String)
            _CaptionType = Value

            Select Case _CaptionType
                Case "FB"
                    picCaption.Image = imlCaption.Images(0)
                Case "TB"
                    picCaption.Image = imlCaption.Images(1)
                Case "CC"
                    picCaption.Image = imlCaption.Images(2)
                Case "CL"
                    picCaption.Image = imlCaption.Images(3)
                Case "IV"
                    picCaption.Image = imlCaption.Images(4)
                Case "PC"
                    picCaption.Image = imlCaption.Images(5)
                Case "CH"
                    picCaption.Image = imlCaption.Images(6)
                Case "CP"
                    picCaption.Image = imlCaption.Images(7)
                Case "MB"
                    picCaption.Image = imlCaption.Images(8)
                Case "FP"
                    picCaption.Image = imlCaption.Images(9)
                Case "TC01"
                    picCaption.Image = imlCaption.Images(10)
                Case "TC02"
                    picCaption.Image = imlCaption.Images(11)
                Case "AC01"
                    picCaption.Image = imlCaption.Images(12)
                Case "AC02"
                    picCaption.Image = imlCaption.Images(13)
                Case "EV"
                    picCaption.Image = imlCaption.Images(14)
                Case "SG01"
                    picCaption.Image = imlCaption.Images(15)
            End Select

        End Set

    End Property

    Public Sub New(ByVal relCaptionType As String)

        InitializeComponent()
        ' Goes through the property setter so the image is chosen at construction.
        CaptionType = relCaptionType

    End Sub

    Private Sub ctrlEngineReportItemPadCaption_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim g As System.Drawing.Graphics = CreateGraphics()

        ' Sizes are scaled by 100 over the horizontal DPI, so at 120 DPI a 9-point label becomes 9
        ' × 100 / 120 = 7.5 points. At exactly 96 DPI the fonts keep their designed size.
        If g.DpiX <> 96 Then
            lblActualRunHours.Font = New System.Drawing.Font(lblActualRunHours.Font.FontFamily, lblActualRunHours.Font.Size * 100 / g.DpiX)
            lblLastReport.Font = New System.Drawing.Font(lblLastReport.Font.FontFamily, lblLastReport.Font.Size * 100 / g.DpiX)
            lblNo.Font = New System.Drawing.Font(lblNo.Font.FontFamily, lblNo.Font.Size * 100 / g.DpiX)
            lblRemainRunHours.Font = New System.Drawing.Font(lblRemainRunHours.Font.FontFamily, lblRemainRunHours.Font.Size * 100 / g.DpiX)
        End If
        ' Releases the Graphics object made by CreateGraphics, which is needed only to read DpiX.
        g.Dispose()

    End Sub


End Class
