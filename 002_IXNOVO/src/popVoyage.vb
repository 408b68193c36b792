''' <summary>
''' Shows one voyage record in a fixed tool window placed at a given screen position. The
''' constructor stores the record and the X and Y coordinates. The Load handler adjusts fonts for
''' the screen DPI, passes X and Y to SetFormLocation, and then calls RefreshData to copy the
''' record's fields into the controls.
''' </summary>
Public Class popVoyage
    Dim X As Integer
    Dim Y As Integer

    ''' <summary>
    ''' Holds the record that RefreshData displays; the constructor replaces this default instance
    ''' with the one passed in.
    ''' </summary>
    Public VoyageEdited As New clsVoyage("")


    Public Sub New(nVoyageEdited As clsVoyage, nX As Integer, nY As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        X = nX
        Y = nY

        VoyageEdited = nVoyageEdited

    End Sub

    Private Sub RefreshData()

        With VoyageEdited

            Me.gboxVoyage.Text = .VoyageNo

            VOwner.Text = .VoyageOwner
            VDateBegin.Text = .DateBegin.ToShortDateString
            VDateEnd.Text = .DateEnd.ToShortDateString

            VHourBegin.Text = .HourBegin
            VHourEnd.Text = .HourEnd

            VComments.Text = .Remarks

        End With

    End Sub


    Private Sub popVoyage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mGraphics As Graphics = Me.CreateGraphics

        ' At 96 DPI the designer font sizes are kept; otherwise each font is scaled by 100/DpiX,
        ' so a 9-point font at 120 DPI becomes 7.5 points.
        If mGraphics.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / mGraphics.DpiX)
            Me.gboxVoyage.AppearanceCaption.Font = New Font(Me.gboxVoyage.AppearanceCaption.Font.FontFamily, _
                                                            Me.gboxVoyage.AppearanceCaption.Font.Size * 100 / mGraphics.DpiX, _
                                                            FontStyle.Bold)

            ' These three labels are rebuilt as bold whatever style they had before.
            Me.VOwner.Font = New Font(Me.VOwner.Font.FontFamily, _
                                                        Me.VOwner.Font.Size * 100 / mGraphics.DpiX, _
                                                        FontStyle.Bold)
            Me.VDateBegin.Font = New Font(Me.VDateBegin.Font.FontFamily, _
                                                        Me.VDateBegin.Font.Size * 100 / mGraphics.DpiX, _
                                                        FontStyle.Bold)
            Me.VDateEnd.Font = New Font(Me.VDateEnd.Font.FontFamily, _
                                                        Me.VDateEnd.Font.Size * 100 / mGraphics.DpiX, _
                                                        FontStyle.Bold)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        mGraphics.Dispose()

        Call SetFormLocation(Me, X, Y)

        Call RefreshData()

    End Sub

End Class
