' Lets the user choose between a fuel and an oil survey, then opens the matching new-survey dialog
' with the context fields the caller set on this form. The radio group writes the choice into
' flagSurveyKind, and the OK handler branches on it. flagCanClose tells the closing handler
' whether to close quietly or ask the user to confirm leaving with nothing selected.
Imports DevExpress.XtraEditors

Public Class dlgSelectSurvey
    ''' <summary>
    ''' Set to True only in the OK handler once a kind is chosen, so that closing skips the
    ''' confirmation prompt.
    ''' </summary>
    Public flagCanClose As Boolean = False
    Public flagVesselItemStamp As String
    Public flagDRItemItemStamp As String
    Public flagDRNumber As String
    Public flagOVN As String
    Public flagCVN As String
    Public flagDRType As String
    Public flagVesselConectionString As String
    ''' <summary>
    ''' Stays empty until the radio group reports index 0 or 1.
    ''' </summary>
    Dim flagSurveyKind As String = ""
    Public flagDateInitial As Date
    Public flagDateFinal As Date

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        Select Case flagSurveyKind
            Case ("Fuel")
                flagCanClose = True
                ' The context fields are copied into the new dialog before this one closes, then
                ' the survey dialog is shown modally.
                Dim frm As System.Windows.Forms.Form = New dlgFuelSurveyNewEdit
                Dim tmp As dlgFuelSurveyNewEdit = DirectCast(frm, dlgFuelSurveyNewEdit)
                tmp.flagOpenMode = "New"
                tmp.flagOpenFrom = "DRItem"
                tmp.flagVesselItemStamp = flagVesselItemStamp
                tmp.flagDRItemItemStamp = flagDRItemItemStamp
                tmp.flagDRNumber = flagDRNumber
                tmp.flagOVN = flagOVN
                tmp.flagCVN = flagCVN
                tmp.flagDRType = flagDRType
                tmp.flagDateInitial = flagDateInitial
                tmp.flagDateFinal = flagDateFinal
                Me.Close()
                tmp.ShowDialog()
            Case ("Oil")
                flagCanClose = True
                Dim frm As System.Windows.Forms.Form = New dlgOilSurveyNewEdit
                Dim tmp As dlgOilSurveyNewEdit = DirectCast(frm, dlgOilSurveyNewEdit)
                tmp.flagOpenMode = "New"
                tmp.flagOpenFrom = "DRItem"
                tmp.flagVesselItemStamp = flagVesselItemStamp
                tmp.flagDRItemItemStamp = flagDRItemItemStamp
                tmp.flagDRNumber = flagDRNumber
                tmp.flagOVN = flagOVN
                tmp.flagCVN = flagCVN
                tmp.flagDRType = flagDRType
                tmp.flagDateInitial = flagDateInitial
                tmp.flagDateFinal = flagDateFinal
                Me.Close()
                tmp.ShowDialog()
            ' With no kind picked, Close goes through the confirmation prompt, and answering No
            ' keeps this dialog open.
            Case ("")
                flagCanClose = False
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' flagCanClose is not changed here, so Cancel also asks for confirmation unless a survey was
    ''' already opened.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()

    End Sub

    Private Sub dlgSelectSurvey_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim theGraphic As System.Drawing.Graphics = CreateGraphics()

        ' At other DPI, fonts are scaled by 96/DpiX; at 120 DPI a 9 pt font becomes 9 × 96 / 120 =
        ' 7.2 pt.
        If theGraphic.DpiX = CDbl(96) Then
            ' We're running at 100% scaling
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        Else
            ' We're not running at 100% scaling - Font or other scaling other than normal desktop

            ' Fix Form Font

            Font = New Font(Font.FontFamily, Font.Size * CSng(96) / theGraphic.DpiX)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * CSng(96) / theGraphic.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * CSng(96) / theGraphic.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        End If

        theGraphic.Dispose()

        ' Starting with no selection keeps flagSurveyKind empty until the user actually picks an
        ' option.
        rbtgroupSelection.SelectedIndex() = -1

    End Sub




    Private Sub dlgSelectSurvey_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Yes lets the form close, and No cancels the close.
        If flagCanClose = False Then
            Dim _Msg As System.Windows.Forms.DialogResult = XtraMessageBox.Show("Nothing selected. Quite survey ?", "", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Information)

            If _Msg = Windows.Forms.DialogResult.Yes Then
                e.Cancel = False
            Else
                e.Cancel = True
                Exit Sub
            End If
        End If

    End Sub

    Private Sub rbtgroupSelection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupSelection.SelectedIndexChanged
        ' Any other index, including -1, leaves the previous choice in place.
        Select Case rbtgroupSelection.SelectedIndex
            Case (0)
                flagSurveyKind = "Fuel"
            Case (1)
                flagSurveyKind = "Oil"

        End Select
    End Sub
End Class
