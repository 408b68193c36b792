' A modal dialog that edits rich text for one of three work order fields: the header's remarks or
' notes, or an item's breakdown description. The open mode string picks the field and captions,
' and the dialog mode string makes the editor editable or read-only. On load, fonts are scaled for
' the screen DPI, the saved size is restored, the chosen field is copied into the editor and the
' captions are set. OK checks the length, writes the RTF back to the same field and closes.
' flagCanClose decides on closing whether the update splash appears.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Public Class dlgRemarksRtf

    Dim flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False

    Private flagOpenMode As String
    Private flagDlgMode As String

    Private WorkOrderEdited As clsWOWorkOrderHeader
    Private WorkOrderItemEdited As clsWOWorkOrderItem

    ''' <summary>
    ''' The header and item are held by reference, so OK's write-back changes the caller's objects.
    ''' </summary>
    Sub New(ByRef relWorkOrderEdited As clsWOWorkOrderHeader,
            ByRef relWorkOrderItemEdited As clsWOWorkOrderItem,
            ByVal relOpenMode As String,
            ByVal relDlgMode As String,
            ByVal Language As String)

        flagLoadingData = True

        ' Wywołanie niezbędne przez projektanta.
        InitializeComponent()

        flagCanClose = False

        flagOpenMode = relOpenMode

        flagDlgMode = relDlgMode

        WorkOrderEdited = relWorkOrderEdited
        WorkOrderItemEdited = relWorkOrderItemEdited


        ' Any language other than these two keeps the spell checker culture set in the designer.
        Select Case Language
            Case "Polish"
                Dim Lang As New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = Lang
            Case "English"
                Dim Lang As New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = Lang
        End Select

        ' Dodaj wszelkie inicjowania po wywołaniu funkcji InitializeComponent().

    End Sub

    Private Sub dlgRemarksRtf_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        Call modCom.SaveFormSize(Me, Nothing)
    End Sub

    Private Sub dlgRemarksRtf_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancel or the window's close box reaches here with the flag still False, so the form
        ' closes with no splash. OK sets the flag first, so it takes the other branch and shows
        ' SplashUpdated before closing.
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgRemarksRtf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '****Wybór wielkości formularza
        Dim gr As Drawing.Graphics = Me.CreateGraphics
        ' Away from 96 DPI, fonts shrink by 100/DpiX. For example, at 120 DPI a 10 pt font becomes
        ' 10 × 100 / 120 ≈ 8.33 pt.
        If gr.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / gr.DpiX)
            cbtOK.Font = New Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / gr.DpiX)
            cbtCancel.Font = New Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / gr.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        gr.Dispose()
        ' The saved size is restored after the fonts change and before the content loads.
        Call modCom.GetFormSize(Me, True)

        '----------Pobranie danych----------
        Call procGetData()

        '----------Wygląd----------
        Call procSetUpView()

        flagLoadingData = False
    End Sub


    Private Sub procGetData()

        ' An open mode not listed here leaves the editor with its designer content.
        Select Case flagOpenMode
            Case "WorkOrderRemarks"
                rtfRemarks.RtfText = WorkOrderEdited.Remarks
            Case "WorkOrderNotes"
                rtfRemarks.RtfText = WorkOrderEdited.Notes
            Case "WorkOrderBreakdownReason"
                rtfRemarks.RtfText = WorkOrderItemEdited.BreakDownDescription
        End Select

    End Sub

    Private Sub procSetUpView()

        Select Case flagOpenMode
            Case "WorkOrderRemarks"
                Me.Text = "Edit remarks"
                gboxBase.Text = "Work order remarks"
            Case "WorkOrderNotes"
                Me.Text = "Edit notes"
                gboxBase.Text = "Work order notes"
            Case "WorkOrderBreakdownReason"
                Me.Text = "Edit description"
                gboxBase.Text = "Work order breakdown reason description"
        End Select

        ' A dialog mode not listed here keeps the editor's designer ReadOnly setting.
        Select Case flagDlgMode
            Case "Edit"
                rtfRemarks.ReadOnly = False
            Case "View"
                rtfRemarks.ReadOnly = True
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' Test max remarksRTF lenght
        If rtfRemarks.RtfText.Length > 30000 Then
            XtraMessageBox.Show("Text is to long.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Each field is written back under the same open mode it was read from in procGetData.
        Select Case flagOpenMode
            Case "WorkOrderRemarks"
                WorkOrderEdited.Remarks = rtfRemarks.RtfText
            Case "WorkOrderNotes"
                WorkOrderEdited.Notes = rtfRemarks.RtfText
            Case "WorkOrderBreakdownReason"
                WorkOrderItemEdited.BreakDownDescription = rtfRemarks.RtfText
        End Select

        flagCanClose = True
        Me.Close()
    End Sub

End Class
