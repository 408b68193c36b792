' A picker lists the text of each vessel passed in and, on OK, writes the chosen name back to the
' owning dlgOptimizer. The open-mode string picks the owner field: "OpenResults" sets
' flagSelectedVessel, "OpenReport" sets flagReportedVessel. Cancel clears flagSelectedVessel.
' Owner must be set to a dlgOptimizer before either button is clicked.
Imports DevExpress.XtraEditors

Public Class dlgOptimizerSelectVessel
    Dim Vessels As New ArrayList
    Dim flagOpenMode As String
    Public Sub New(Vessels As ArrayList, OpenMode As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Vessels = Vessels
        flagOpenMode = OpenMode

        For i = 0 To Vessels.Count - 1
            cmbVessels.Properties.Items.Add(Vessels(i).ToString)
        Next
    End Sub

    Private Sub dlgOptimizerSelectVessel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim grfx As Graphics = Me.CreateGraphics()
        If grfx.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Away from 96 DPI, each font size is scaled by 100/DpiX; for example, at 120 DPI a
            ' 9-point font becomes 9*100/120 = 7.5 points.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / grfx.DpiX)
            cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / grfx.DpiX)
            cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / grfx.DpiX)
            cmbVessels.Font = New Font(Me.cmbVessels.Font.FontFamily, Me.cmbVessels.Font.Size * 100 / grfx.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        grfx.Dispose()

    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        CType(Me.Owner, dlgOptimizer).flagSelectedVessel = ""
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        If cmbVessels.Text <> "" Then
            ' Any other mode closes the dialog without setting an owner field.
            Select Case flagOpenMode
                Case "OpenResults"
                    CType(Me.Owner, dlgOptimizer).flagSelectedVessel = cmbVessels.Text
                Case "OpenReport"
                    CType(Me.Owner, dlgOptimizer).flagReportedVessel = cmbVessels.Text
            End Select

            Me.Close()
        Else
            XtraMessageBox.Show("Vessel not selected.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

End Class
