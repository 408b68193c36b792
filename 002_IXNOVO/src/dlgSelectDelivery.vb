' Lets the user choose between a fuel and an oil delivery, then opens the matching new-delivery
' dialog with this form's public context fields copied into it. The radio group sets a private
' kind string, and OK branches on it. FormClosing asks for confirmation whenever flagCanClose is
' false, which covers Cancel, the title-bar close button and OK pressed with nothing selected.
' Callers set the public fields before showing this form.
Imports DevExpress.XtraEditors

Public Class dlgSelectDelivery
    ''' <summary>
    ''' Gates the confirmation prompt in FormClosing; OK sets it to True before calling Close, so a
    ''' valid choice closes without asking.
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
    ''' Stays empty until a radio item is picked; cbtOK_Click only acts on "Fuel", "Oil" or "".
    ''' </summary>
    Private flagDeliveryKind As String = ""
    Public flagDateInitial As Date
    Public flagDateFinal As Date

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Select Case flagDeliveryKind
            Case "Fuel"
                'Open a new fuel delivery

                flagCanClose = True
                Dim newFuelDeliveryForm As dlgFuelDeliveryNewEdit
                newFuelDeliveryForm = New dlgFuelDeliveryNewEdit
                newFuelDeliveryForm.flagOpenMode = "New"

                newFuelDeliveryForm.flagVesselItemStamp = flagVesselItemStamp
                newFuelDeliveryForm.flagDRItemItemStamp = Me.flagDRItemItemStamp
                newFuelDeliveryForm.flagDRNumber = Me.flagDRNumber
                newFuelDeliveryForm.flagOVN = Me.flagOVN
                newFuelDeliveryForm.flagCVN = Me.flagCVN
                newFuelDeliveryForm.flagDRType = Me.flagDRType
                newFuelDeliveryForm.flagDateInitial = Me.flagDateInitial
                newFuelDeliveryForm.flagDateFinal = Me.flagDateFinal

                ' Closing first lets FormClosing see flagCanClose as True and skip the prompt; the
                ' new dialog then runs modally inside this handler and is disposed once it
                ' returns.
                Me.Close()
                newFuelDeliveryForm.ShowDialog()
                newFuelDeliveryForm.Dispose()


            Case "Oil"
                'Open a new oil delivery
                flagCanClose = True
                Dim newOilDeliveryForm As dlgOilDeliveryNewEdit
                newOilDeliveryForm = New dlgOilDeliveryNewEdit
                newOilDeliveryForm.flagOpenMode = "New"
                newOilDeliveryForm.flagVesselItemStamp = flagVesselItemStamp
                newOilDeliveryForm.flagDRItemItemStamp = Me.flagDRItemItemStamp
                newOilDeliveryForm.flagDRNumber = Me.flagDRNumber
                newOilDeliveryForm.flagOVN = Me.flagOVN
                newOilDeliveryForm.flagCVN = Me.flagCVN
                newOilDeliveryForm.flagDRType = Me.flagDRType
                newOilDeliveryForm.flagDateInitial = Me.flagDateInitial
                newOilDeliveryForm.flagDateFinal = Me.flagDateFinal

                Me.Close()
                newOilDeliveryForm.ShowDialog()
                newOilDeliveryForm.Dispose()

            ' Nothing was selected, so Close raises the prompt; answering No keeps this form open.
            Case ""

                flagCanClose = False
                Me.Close()
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub dlgSelectDelivery_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim grafx = Me.CreateGraphics()
        If grafx.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Sizes are scaled by 100/DpiX, so at 120 DPI a 10 pt font becomes 10*100/120, about
            ' 8.33 pt.
            Me.Font = New Drawing.Font(Font.FontFamily, Font.Size * 100 / grafx.DpiX)
            Me.cbtOK.Font = New Drawing.Font(cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / grafx.DpiX)
            Me.cbtCancel.Font = New Drawing.Font(cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / grafx.DpiX)
            Me.rbtgroupSelection.Font = New Drawing.Font(Me.rbtgroupSelection.Font.FontFamily, Me.rbtgroupSelection.Font.Size * 100 / grafx.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object from CreateGraphics is only needed to read DpiX.
        grafx.Dispose()

        ' Clearing the selection keeps flagDeliveryKind empty until the user clicks an item.
        rbtgroupSelection.SelectedIndex = -1
    End Sub

    Private Sub dlgSelectDelivery_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            ' Yes lets the close go ahead; No cancels it.
            If XtraMessageBox.Show("Nothing selected. Quite delivery ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        Else

        End If
    End Sub

    Private Sub rbtgroupSelection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupSelection.SelectedIndexChanged
        ' Any index other than 0 or 1 leaves the previous kind in place.
        Select Case rbtgroupSelection.SelectedIndex
            Case 0
                flagDeliveryKind = "Fuel"
            Case 1
                flagDeliveryKind = "Oil"
        End Select
    End Sub
End Class
