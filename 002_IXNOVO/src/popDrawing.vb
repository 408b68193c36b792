' Shows one drawing record of a vessel in a small dialog: its title, its description and a preview
' of its file. The constructor only stores the drawing, the vessel, the open mode and a screen
' position. The Load handler then scales the fonts, places the form, fills the fields from the
' drawing and sets which fields are editable. The open mode string ("New", "Edit" or "View")
' decides editability, which vessel path a double-click opens the file from, and whether closing
' the form goes through the confirmation logic.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Public Class popDrawing
    Private flagLoadingData As Boolean = False

    Public flagCanClose As Boolean = False
    Public flagOpenMode As String
    Private flagFilePathToEnclose As String = ""
    Private flagFileToEnclose As String = ""
    Private VesselConnectionString As String = ""
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Screen coordinates kept until Load, where SetFormLocation uses them to place the form.
    ''' </summary>
    Private X As Integer
    Private Y As Integer

    Private Vessel As clsVessel
    Private DrawingEdited As clsMADrawing

    Public Sub New(ByRef relDrawingEdited As clsMADrawing, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)
        ' Stays True until the Load handler has filled the controls, marking the span in which
        ' control values are being set by code.
        flagLoadingData = True

        InitializeComponent()
        X = nX
        Y = nY
        flagCanClose = False
        Vessel = relVessel
        VesselConnectionString = Vessel.DatabaseConnectionString

        DrawingEdited = relDrawingEdited

        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
    End Sub

    Private Sub popDrawing_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim g As Graphics = Me.CreateGraphics
        ' At 96 DPI the designer fonts are kept. Otherwise each font is scaled by 100 / DpiX, so
        ' at 120 DPI a 10 pt font becomes 10 * 100 / 120 ≈ 8.33 pt. Both branches end with a fixed
        ' tool-window border.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)

            gboxGeneral.AppearanceCaption.Font = New Font(gboxGeneral.AppearanceCaption.Font.FontFamily, gboxGeneral.AppearanceCaption.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            txtDrawingTitle.Font = New Font(txtDrawingTitle.Font.FontFamily, txtDrawingTitle.Font.Size * 100 / g.DpiX)
            txtDrawingDescription.Font = New Font(txtDrawingDescription.Font.FontFamily, txtDrawingDescription.Font.Size * 100 / g.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If

        g.Dispose()

        Call SetFormLocation(Me, X, Y)

        ' Runs after the form is positioned: the fields are filled first, and then
        ' procSetUpButtons builds the caption from the drawing title and sets read-only states.
        Call procGetDrawingData()
        Call procSetUpButtons()

        flagLoadingData = False
    End Sub

    Private Sub popDrawing_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub popDrawing_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' In "View" mode the close is never intercepted. In other modes, if flagCanClose is False
        ' on entry it becomes True and the form closes. If it was already True, SplashUpdated is
        ' shown modally first. In both cases the close goes ahead.
        If Not flagOpenMode = "View" Then
            If Not flagCanClose Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub

    Public Function funIsInvalidField(ByVal ValidatedControl As System.Windows.Forms.Control) As Boolean
        ' ErrorProvider.GetError returns an empty string when no error is set, so a non-zero
        ' Length means the control failed validation. It then shows the message, moves focus back
        ' to the control and returns True.
        If provErrEntry.GetError(ValidatedControl).Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' Empty text puts an error on the error provider, and non-empty text clears it. Only the
        ' error text changes here, so funIsInvalidField is what later reports it.
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub txtDrawingTitle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDrawingTitle.Validating
        Dim myTextBox As TextEdit = CType(sender, TextEdit)
        procValidateTxtNoEmptyDX(myTextBox, e.Cancel)
    End Sub

    Private Sub procGetDrawingData()
        Dim myFileExist As Boolean
        Dim TRUE_VALUE As Boolean = True

        With DrawingEdited
            txtDrawingTitle.Text = .DrawingTitle
            txtDrawingDescription.Text = .DrawingDescription
            flagFileToEnclose = .DrawingFileName
        End With

        Try
            ' The full path is the text of vessel path entry 2 with the file name added directly
            ' after it, with no separator inserted. An existing file is loaded asynchronously. A
            ' missing one clears the picture. Any exception, such as the collection lacking entry
            ' 2, shows the built-in placeholder image.
            myFileExist = New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & flagFileToEnclose).Exists
            Select Case myFileExist
                Case TRUE_VALUE
                    picDrawing.LoadAsync(Vessel.VesselPaths.VesselPathCollection(2).Path & flagFileToEnclose)
                Case Else
                    picDrawing.Image = Nothing
                    picDrawing.Text = "No drawing loaded"
            End Select

        Catch ex As Exception
            picDrawing.Image = My.Resources.No_preview_128
        End Try

    End Sub

    Private Sub procSetUpButtons()
        ' Gives a caption such as "Drawing: Deck plan - [Edit]".
        Me.Text = "Drawing: " & DrawingEdited.DrawingTitle & " - [" & flagOpenMode & "]"

        txtDrawingTitle.Properties.ReadOnly = False
        txtDrawingDescription.Properties.ReadOnly = False

        ' Both fields start editable, and only "View" makes them read-only. An unrecognised mode
        ' therefore leaves them editable.
        Select Case flagOpenMode
            Case "New"
                txtDrawingTitle.Properties.ReadOnly = False
                txtDrawingDescription.Properties.ReadOnly = False

            Case "Edit"
                txtDrawingTitle.Properties.ReadOnly = False
                txtDrawingDescription.Properties.ReadOnly = False

            Case "View"
                txtDrawingTitle.Properties.ReadOnly = True
                txtDrawingDescription.Properties.ReadOnly = True
        End Select

    End Sub

    Private Sub picDrawing_DoubleClick(sender As Object, e As EventArgs) Handles picDrawing.DoubleClick
        ' Opens the drawing with the program the shell associates with its file type. "New" builds
        ' the path from vessel path entry 5, while "Edit" and "View" use entry 2. Nothing happens
        ' when the file name is empty. Any failure to start the file is reported as "not found".
        Select Case flagOpenMode
            Case "New"
                If Not DrawingEdited.DrawingFileName = "" Then
                    Try
                        System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & DrawingEdited.DrawingFileName)
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("Drawing file not found.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If

            Case "Edit"
                If Not DrawingEdited.DrawingFileName = "" Then
                    Try
                        System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & DrawingEdited.DrawingFileName)
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("Drawing file not found.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If

            Case "View"
                If Not DrawingEdited.DrawingFileName = "" Then
                    Try
                        System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & DrawingEdited.DrawingFileName)
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("Drawing file not found.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If

        End Select

    End Sub

End Class
