' Shows a read-only style information document in a DevExpress rich-text editor, choosing the RTF
' file from a mode string passed to the constructor. The constructor stores the mode in
' flagInfoMode and loads the English file from the application folder. Every button handler reads
' that same field: the EN and PL buttons reload the matching language file, save writes the
' current content to the desktop, and print opens a preview. A mode other than the three known
' keys loads nothing, and save and load then do nothing.
Imports DevExpress.XtraEditors
Imports System.IO
Imports DevExpress.XtraRichEdit


Public Class dlgMRVCargoDWTInfo

    ''' <summary>
    ''' Set once in the constructor and never changed, so the language buttons and save always act
    ''' on the mode the dialog was opened with.
    ''' </summary>
    Dim flagInfoMode As String = ""

    Sub New(ByVal InfoMode As String)

        ' Ten wywo³ywany jest przez projektanta.
        InitializeComponent()

        flagInfoMode = InfoMode

        ' Dodaj dowolny kod inicjujacy po wywolaniu funkcji InitializeComponent().
        Try

            ' The first load is always the English file. Any error is caught without a message,
            ' unlike the load buttons, so a missing file just leaves the editor without that
            ' document.
            Select Case flagInfoMode
                Case "CargoOnBoard"
                    rtfMRVCargoDWTInfo.LoadDocument(My.Application.Info.DirectoryPath & "\MRVInfoCargoEN.rtf")
                Case "DWTCarried"
                    rtfMRVCargoDWTInfo.LoadDocument(My.Application.Info.DirectoryPath & "\MRVInfoDWTCarriedEN.rtf")
                Case "HireStatus"
                    rtfMRVCargoDWTInfo.LoadDocument(My.Application.Info.DirectoryPath & "\HIREInfoStatusEN.rtf")

            End Select

        Catch ex As Exception

        End Try

    End Sub

    Private Sub dlgMRVCargoDWTInfo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' This graphics object is only used to read the horizontal DPI, and it is disposed on both
        ' exit paths.
        Dim v As Graphics = Me.CreateGraphics

        ' At 96 DPI the designed font sizes are kept and the form gets a tool-window border.
        If v.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
            v.Dispose()
            Exit Sub
        End If
        ' Otherwise the sizes scale by 100/DpiX. For example, at 120 DPI a 10 pt font becomes
        ' 10*100/120 ≈ 8.33 pt. Only the form font and these four buttons are rescaled here.
        Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / v.DpiX)

        cbtLoadEN.Font = New System.Drawing.Font(cbtLoadEN.Font.FontFamily, cbtLoadEN.Font.Size * 100 / v.DpiX)
        cbtLoadPL.Font = New System.Drawing.Font(cbtLoadPL.Font.FontFamily, cbtLoadPL.Font.Size * 100 / v.DpiX)
        cbtSaveFile.Font = New System.Drawing.Font(cbtSaveFile.Font.FontFamily, cbtSaveFile.Font.Size * 100 / v.DpiX)
        cbtPrintFile.Font = New System.Drawing.Font(cbtPrintFile.Font.FontFamily, cbtPrintFile.Font.Size * 100 / v.DpiX)

        ' A DPI other than 96 ends with a fixed dialog border instead of a tool-window border.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        v.Dispose()
    End Sub


    Private Sub cbtSaveFile_Click(sender As System.Object, e As System.EventArgs) Handles cbtSaveFile.Click
        Try

            ' Saves the editor's current content as RTF to the user's desktop under a fixed name
            ' per mode. The name does not depend on whether the EN or PL text is shown. Any
            ' failure shows a generic error.
            Select Case flagInfoMode
                Case "CargoOnBoard"
                    rtfMRVCargoDWTInfo.SaveDocument(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\MRVCargoOnBoardInformation.rtf", DevExpress.XtraRichEdit.DocumentFormat.Rtf) 'file saved to pulpit
                    XtraMessageBox.Show("MRV cargo information saved to pulpit.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "DWTCarried"
                    rtfMRVCargoDWTInfo.SaveDocument(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\MRVDWTCarriedInformation.rtf", DevExpress.XtraRichEdit.DocumentFormat.Rtf) 'file saved to pulpit
                    XtraMessageBox.Show("MRV DWT carried information saved to pulpit.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "HireStatus"
                    rtfMRVCargoDWTInfo.SaveDocument(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\VesselStatusInformation.rtf", DevExpress.XtraRichEdit.DocumentFormat.Rtf) 'file saved to pulpit
                    XtraMessageBox.Show("Vessel status information saved to pulpit.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Can't save file.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub cbtPrintFile_Click(sender As System.Object, e As System.EventArgs) Handles cbtPrintFile.Click

        Try
            ' Opens a preview of whatever document is currently displayed, including any PL text
            ' loaded by the buttons.
            rtfMRVCargoDWTInfo.ShowPrintPreview()

        Catch ex As Exception
            XtraMessageBox.Show("Can't print file.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cbtLoadEN_Click(sender As System.Object, e As System.EventArgs) Handles cbtLoadEN.Click
        Try
            ' Uses the same paths as the constructor, but here a failed load is reported to the
            ' user.
            Select Case flagInfoMode
                Case "CargoOnBoard"
                    rtfMRVCargoDWTInfo.LoadDocument(My.Application.Info.DirectoryPath & "\MRVInfoCargoEN.rtf")
                Case "DWTCarried"
                    rtfMRVCargoDWTInfo.LoadDocument(My.Application.Info.DirectoryPath & "\MRVInfoDWTCarriedEN.rtf")
                Case "HireStatus"
                    rtfMRVCargoDWTInfo.LoadDocument(My.Application.Info.DirectoryPath & "\HIREInfoStatusEN.rtf")

            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Can't load file.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same modes as the English loader, with a PL suffix; load errors are reported to the user.
    ''' </summary>
    Private Sub cbtLoadPL_Click(sender As System.Object, e As System.EventArgs) Handles cbtLoadPL.Click
        Try
            Select Case flagInfoMode
                Case "CargoOnBoard"
                    ' The PL files sit in the same application folder and replace the current
                    ' content.
                    rtfMRVCargoDWTInfo.LoadDocument(My.Application.Info.DirectoryPath & "\MRVInfoCargoPL.rtf")
                Case "DWTCarried"
                    rtfMRVCargoDWTInfo.LoadDocument(My.Application.Info.DirectoryPath & "\MRVInfoDWTCarriedPL.rtf")
                Case "HireStatus"
                    rtfMRVCargoDWTInfo.LoadDocument(My.Application.Info.DirectoryPath & "\HIREInfoStatusPL.rtf")

            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Can't load file.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
