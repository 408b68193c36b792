''' <summary>
''' Shows a component's rich-text description or notes for editing or viewing, and in Edit mode
''' returns the text to the owning form when OK is pressed. The constructor copies the RTF into the
''' dialog and sets the spell checker's culture from the vessel's database language. Load scales
''' fonts, then sets the captions and the read-only state from the open mode and the dialog mode. OK
''' writes the text back and sets flagCanClose, so no prompt appears; any other close asks the user
''' first.
''' </summary>
Public Class dlgNotesRtf
    Private flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False

    Private flagOpenMode As String
    Private flagDlgMode As String

    ''' <summary>
    ''' Only the RTF text is copied, so edits stay inside this dialog until OK writes them back. A
    ''' language other than Polish or English leaves the spell checker culture unchanged.
    ''' </summary>
    Public Sub New(ByRef rtfEdited As DevExpress.XtraRichEdit.RichEditControl, ByRef relVessel As clsVessel, ByVal relOpenMode As String, ByVal relDlgMode As String)
        flagLoadingData = True
        InitializeComponent()

        flagCanClose = False
        flagOpenMode = relOpenMode
        flagDlgMode = relDlgMode

        richNotes.RtfText = rtfEdited.RtfText

        Select Case relVessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim enCulture = New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = enCulture
            Case "English"
                Dim enCulture = New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = enCulture
        End Select


    End Sub


    Private Sub dlgNotesRtf_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Unless OK or an earlier Yes has set flagCanClose, closing asks the user to confirm.
    ''' Answering No cancels the close, so the edits are kept.
    ''' </summary>
    Private Sub dlgNotesRtf_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            If DevExpress.XtraEditors.XtraMessageBox.Show("Close without update ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                flagCanClose = True
                e.Cancel = False
            Else
                e.Cancel = True
                Exit Sub
            End If


        End If
    End Sub

    Private Sub dlgNotesRtf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim graphic1 = Me.CreateGraphics()
        ' At 96 DPI the fonts are left as they are. Otherwise each size is multiplied by 100/DpiX;
        ' for example, a 9 pt font at 120 DPI becomes 9*100/120 = 7.5 pt.
        If graphic1.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / graphic1.DpiX)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / graphic1.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / graphic1.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        graphic1.Dispose()

        GetFormSize(Me, True)

        ' procSetUpView depends on the mode fields set in the constructor.
        procGetData()
        procSetUpView()
        flagLoadingData = False
    End Sub

    Private Sub procGetData()

    End Sub

    Private Sub procSetUpView()

        ' A mode value not matched here leaves the captions unchanged. The read-only state is set
        ' only for Edit or View.
        Select Case flagOpenMode
            Case "ComponentDescription"
                gboxBase.Text = "Component description"
            Case "ComponentNotes"
                gboxBase.Text = "Component notes"
        End Select

        Select Case flagDlgMode
            Case "Edit"
                Select Case flagOpenMode
                    Case "ComponentDescription"
                        Me.Text = "Edit description"
                    Case "ComponentNotes"
                        Me.Text = "Edit notes"
                End Select
                richNotes.ReadOnly = False
            Case "View"
                Select Case flagOpenMode
                    Case "ComponentDescription"
                        Me.Text = "View description"
                    Case "ComponentNotes"
                        Me.Text = "View notes"
                End Select
                richNotes.ReadOnly = True
        End Select

    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        If flagOpenMode = "View" Then
            flagCanClose = False
        End If
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' The limit counts the length of the RTF markup, so formatting adds to the 30000. When the
        ' text is too long, the dialog stays open.
        If richNotes.RtfText.Length > 30000 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Text is to long.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Select Case flagDlgMode
            Case "Edit"

                Select Case flagOpenMode
                    Case "ComponentDescription"
                        ' If the owner is not a dlgComponentNewEdit, TryCast returns Nothing and
                        ' this line throws.
                        TryCast(Me.Owner, dlgComponentNewEdit).richTechnicalDescription.RtfText = richNotes.RtfText
                    Case "ComponentNotes"
                        TryCast(Me.Owner, dlgComponentNewEdit).richNotes.RtfText = richNotes.RtfText
                End Select
            Case "View"
        End Select

        ' This is set before Close so FormClosing skips the confirmation prompt. In View mode, OK
        ' simply closes the dialog.
        flagCanClose = True
        Me.Close()

    End Sub
End Class
