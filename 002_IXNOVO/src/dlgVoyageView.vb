' A read-only dialog that shows one voyage. On Load it reads the screen's horizontal DPI, bolds
' the owner and date fields, and shrinks every font when the DPI is not 96. It then copies the
' fields of VoyageEdited into the controls. Callers must set VoyageEdited before the form loads,
' because it is read only that once.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit

Public Class dlgVoyageView
    ''' <summary>
    ''' Assign this before showing the dialog. Changing it after Load has no effect, because
    ''' RefreshData runs only from Load.
    ''' </summary>
    Public VoyageEdited As New clsVoyage("")
    ''' <summary>
    ''' Copies each voyage field into its control. Dates are shown as short dates in the current
    ''' culture, and hours are copied as they are.
    ''' </summary>
    Private Sub RefreshData()
        With VoyageEdited
            gboxVoyage.Text = .VoyageNo
            VOwner.Text = .VoyageOwner
            VDateBegin.Text = .DateBegin.ToShortDateString()
            VDateEnd.Text = .DateEnd.ToShortDateString()
            VHourBegin.Text = .HourBegin
            VHourEnd.Text = .HourEnd
            VComments.Text = .Remarks
        End With
    End Sub

    Private Sub dlgVoyageView_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim ImpostazioneDPI As Single
        ' The Graphics object exists only to read DpiX, and Using disposes of it straight away.
        Using g As Graphics = CreateGraphics()
            ImpostazioneDPI = g.DpiX
        End Using

        ' The test is exact, so any other value, such as 120 or 144, takes the scaling branch.
        If ImpostazioneDPI = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

            VOwner.Font = New Font(VOwner.Font.FontFamily, VOwner.Font.Size, Drawing.FontStyle.Bold)
            VDateBegin.Font = New Font(VDateBegin.Font.FontFamily, VDateBegin.Font.Size, Drawing.FontStyle.Bold)
            VDateEnd.Font = New Font(VDateEnd.Font.FontFamily, VDateEnd.Font.Size, Drawing.FontStyle.Bold)
        Else
            ' Each size is multiplied by 100/DPI. At 120 DPI a 9pt font becomes 9*100/120 = 7.5pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / ImpostazioneDPI)

            ' These three fields are bolded here as well, because the 96 DPI branch is skipped.
            VOwner.Font = New Font(VOwner.Font.FontFamily, VOwner.Font.Size * 100 / ImpostazioneDPI, Drawing.FontStyle.Bold)
            VDateBegin.Font = New Font(VDateBegin.Font.FontFamily, VDateBegin.Font.Size * 100 / ImpostazioneDPI, Drawing.FontStyle.Bold)
            VDateEnd.Font = New Font(VDateEnd.Font.FontFamily, VDateEnd.Font.Size * 100 / ImpostazioneDPI, Drawing.FontStyle.Bold)
            VComments.Font = New Font(VComments.Font.FontFamily, VComments.Font.Size * 100 / ImpostazioneDPI)
            VHourBegin.Font = New Font(VHourBegin.Font.FontFamily, VHourBegin.Font.Size * 100 / ImpostazioneDPI)
            VHourEnd.Font = New Font(VHourEnd.Font.FontFamily, VHourEnd.Font.Size * 100 / ImpostazioneDPI)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / ImpostazioneDPI)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / ImpostazioneDPI)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / ImpostazioneDPI)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / ImpostazioneDPI)
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / ImpostazioneDPI)
            LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / ImpostazioneDPI)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If

        ' Filled only after the fonts are replaced, so the text is shown in its final font.
        RefreshData()
    End Sub
End Class
