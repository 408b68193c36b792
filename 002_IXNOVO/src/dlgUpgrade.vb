' A dialog that offers to upgrade the running VOYAGER to a newer version, in one of two modes. On
' load it rescales fonts for non-96 DPI screens, then reads the version numbers and file names
' from C:\_vversion.txt if that file exists (external upgrade). Otherwise it takes the highest
' installed version from the station and a fixed installer name. "Upgrade now" fetches the
' installer over FTP, or copies it from the first vessel's upgrade path when the connection fails,
' then starts it and closes the main form. "Download now" fetches the new version file over FTP
' and leaves it on the desktop. flagIsTransfering is True while an FTP session is open, so Cancel
' knows whether to disconnect first.
Imports DevExpress.XtraEditors
Imports Evvotra
Imports System.IO

Public Class dlgUpgrade
    ''' <summary>
    ''' True only between a successful Connect and the matching Disconnect in funUpgrade or
    ''' funDownload; cbtCancel_Click reads it to decide whether to disconnect before closing the
    ''' main form.
    ''' </summary>
    Private flagIsTransfering As Boolean = False
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True when C:\_vversion.txt was found on load; it decides which file names are used and
    ''' whether the Download link is enabled.
    ''' </summary>
    Private flagExternalUpgrade As Boolean
    ''' <summary>
    ''' Shown together as "major.minor" in lblNewVersion, so 3 and 12 display as "3.12".
    ''' </summary>
    Private intMajorNewVersion, intMinorNewVersion As Integer
    ''' <summary>
    ''' The same name serves as the remote file under UpgradeRoot, the local copy in the application
    ''' data folder and the copy in the vessel upgrade path.
    ''' </summary>
    Private strUpgradeFile As String
    ''' <summary>
    ''' The remote name fetched by funDownload and the file name left on the desktop; it is empty
    ''' when there is no external upgrade file.
    ''' </summary>
    Private strNewVersionFile As String

    Public Sub New(vversionPathFile As String)
        flagIsTransfering = False

        InitializeComponent()

        flagCanClose = False

    End Sub

    ''' <summary>
    ''' The DPI check must run before GetFormSize, and the version values must be read before the
    ''' label and link states are set below.
    ''' </summary>
    Private Sub dlgUpgrade_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim flagDefaultDPI As Boolean = True
        Dim g As Graphics = CreateGraphics()
        Dim values As FileInfo

        If g.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.lblNewVersion.Font = New Font(lblNewVersion.Font.FontFamily, lblNewVersion.Font.Size, FontStyle.Bold)
            Me.lblUpgradeNow.Font = New Font(lblUpgradeNow.Font.FontFamily, lblUpgradeNow.Font.Size, FontStyle.Bold)
        Else
            ' Each font size is multiplied by 100 / DpiX, so a 9 pt font at 120 DPI becomes 9 *
            ' 100 / 120 = 7.5 pt. At exactly 96 DPI the sizes are kept and only the two headline
            ' labels are made bold.
            Font = New Font(Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            Me.cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            Me.pbarDownloadProgress.Font = New Font(pbarDownloadProgress.Font.FontFamily, pbarDownloadProgress.Font.Size * 100 / g.DpiX)
            Me.lblNewVersion.Font = New Font(lblNewVersion.Font.FontFamily, lblNewVersion.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.lblUpgradeNow.Font = New Font(lblUpgradeNow.Font.FontFamily, lblUpgradeNow.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.lblDownloadNow.Font = New Font(lblDownloadNow.Font.FontFamily, lblDownloadNow.Font.Size * 100 / g.DpiX)
            Me.lblDownloadSize.Font = New Font(lblDownloadSize.Font.FontFamily, lblDownloadSize.Font.Size * 100 / g.DpiX)
            Me.LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            Me.LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            Me.LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            Me.LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX)
            Me.LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If

        ' Disposed only after the last DpiX read, because every scaled font above depends on g.
        g.Dispose()
        Call modCom.GetFormSize(Me, True)

        ' The file must hold four lines in this order: major version, minor version, upgrade file
        ' name and new version file name. CInt throws if either of the first two lines is not
        ' numeric.
        values = New FileInfo("C:\_vversion.txt")
        If values.Exists Then
            Dim FILE_NAME As String = "C:\_vversion.txt"
            Dim reader As StreamReader = New StreamReader(FILE_NAME)
            reader.BaseStream.Position = 0
            intMajorNewVersion = CInt(reader.ReadLine())
            intMinorNewVersion = CInt(reader.ReadLine())
            strUpgradeFile = reader.ReadLine()
            strNewVersionFile = reader.ReadLine()
            reader.Close()
            flagExternalUpgrade = True
        Else
            ' Without the external file, the version shown is the highest one the station reports
            ' as installed, and the installer name is fixed.
            intMajorNewVersion = frmZALVINIA.ZALVINIA.VoyagerStation.GetMaxMajorVersionInstalled()
            intMinorNewVersion = frmZALVINIA.ZALVINIA.VoyagerStation.GetMaxMinorVersionInstalled()
            strUpgradeFile = "VoyagerUpgrade.msi"
            strNewVersionFile = ""
            flagExternalUpgrade = False
        End If

        Me.lblNewVersion.Text = intMajorNewVersion.ToString + "." + intMinorNewVersion.ToString

        ' The size label and progress bar stay hidden until a transfer starts; funUpgrade and
        ' funDownload show them after connecting.
        Me.lblDownloadSize.Visible = False
        Me.pbarDownloadProgress.Visible = False


        ' In the non-external case strNewVersionFile is empty, so the download link is disabled
        ' because there is nothing to fetch.
        Select Case flagExternalUpgrade
            Case True
                Me.lblDownloadNow.Enabled = True
            Case False
                Me.lblDownloadNow.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' The bar's Maximum comes from the listed file size, and this handler writes the running byte
    ''' count into its text.
    ''' </summary>
    Private Sub ftpDownload_Progress(ByVal sender As Object, ByVal e As EvvotraFTP.ProgressEventArgs) Handles ftpDownload.Progress
        pbarDownloadProgress.Text = e.BytesTransferred.ToString
    End Sub

    ''' <summary>
    ''' On No nothing happens and the dialog stays open. On Yes the main form is closed, with the
    ''' FTP session disconnected first if one is open.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Dim ans As DialogResult
        ans = XtraMessageBox.Show("Application will be closed. Upgrade to new version", "",
             Windows.Forms.MessageBoxButtons.YesNo,
             Windows.Forms.MessageBoxIcon.Exclamation)

        If ans = DialogResult.Yes Then
            If Me.flagIsTransfering = True Then
                ftpDownload.Disconnect()
                frmZALVINIA.Close()
            Else
                frmZALVINIA.Close()
            End If
        End If

    End Sub

    Private Sub lblUpgradeNow_Click(sender As Object, e As EventArgs) Handles lblUpgradeNow.HyperlinkClick
        Call funUpgrade()
    End Sub

    Private Sub lblDownloadNow_Click(sender As Object, e As EventArgs) Handles lblDownloadNow.HyperlinkClick
        Call funDownload()
    End Sub

    ''' <summary>
    ''' Returns True once an installer file was found and started. It tries FTP first and falls back
    ''' to the copy in the vessel path when Connect fails.
    ''' </summary>
    Private Function funUpgrade() As Boolean
        Dim f As EvvotraFTP
        Dim dtb As DataTable = New DataTable
        Dim intCodePointer As Integer = 0
        Dim flagUpgrade As Boolean = False

        Dim strTempPath As String = ""

        Dim pip As KeyValuePair(Of String, clsVessel)

        f = Me.ftpDownload

        ' Uses port 21 and credentials from the ZALVINIA settings. A failed connect leads to the
        ' Else branch, which needs no network.
        If f.Connect(frmZALVINIA.ZALVINIA.FTPServer, 21, frmZALVINIA.ZALVINIA.FTPLogin, frmZALVINIA.ZALVINIA.FTPPassword) Then
            ' The links are disabled so that a second transfer cannot start while this one runs;
            ' they are restored at the end of the function.
            Me.flagIsTransfering = True
            Me.lblUpgradeNow.Enabled = False
            Me.lblDownloadNow.Enabled = False
            Me.lblDownloadSize.Visible = True
            Me.pbarDownloadProgress.Visible = True

            f.CurrentWorkingDirectory = frmZALVINIA.ZALVINIA.UpgradeRoot
            ' List is expected to return rows with NAME and SIZE columns. Only the row that
            ' matches strUpgradeFile sets the size label and the progress maximum.
            dtb = f.List()

            If Not IsNothing(dtb) Then
                For intCodePointer = 0 To dtb.Rows.Count - 1 Step 1
                    If CStr(dtb.Rows(intCodePointer).Item("NAME")) = strUpgradeFile Then
                        Dim intFiles As Int64 = 0
                        intFiles = CLng(dtb.Rows(intCodePointer).Item("SIZE"))
                        ' For example, 500 bytes shows "500 B" and 2560 bytes shows "2.5 kB". CInt
                        ' below throws for sizes above Int32.MaxValue.
                        Select Case intFiles
                            Case Is < 1024
                                Me.lblDownloadSize.Text = "Download size: " + CStr(intFiles) + " B"
                            Case Is >= 1024
                                Me.lblDownloadSize.Text = "Download size: " + FormatNumber(intFiles / 1024, 1) + " kB"
                        End Select
                        pbarDownloadProgress.Properties.Maximum = CInt(intFiles)
                    End If
                Next
            Else
                XtraMessageBox.Show("VOYAGER upgrade file download error. Check internet connection.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' The first vessel's path at index 5 must be non-empty even though the download itself
            ' goes to the application data folder, because the copy below writes there.
            pip = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0)
            If pip.Value.VesselPaths.VesselPathCollection(5).Path <> "" Then

                strTempPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\"
                Dim dif As IO.DirectoryInfo = New IO.DirectoryInfo(strTempPath)

                If dif.Exists Then
                    ' Downloads into the application data folder under the same file name; the
                    ' installer is later started from there.
                    If f.Get(frmZALVINIA.ZALVINIA.UpgradeRoot + strUpgradeFile, strTempPath + strUpgradeFile, 0) Then
                        Dim vfif As IO.FileInfo = New IO.FileInfo(strTempPath + strUpgradeFile)
                        If vfif.Exists Then
                            ' Disconnects before launching setup, so the session is not held while
                            ' the installer runs.
                            f.Disconnect()
                            Me.flagIsTransfering = False

                            flagUpgrade = True

                            '' copy files to upgrade path for VOYAGER station
                            Try
                                ' This copy in the vessel path is what the no-connection branch
                                ' reads on a later run. Any error is swallowed, so setup still
                                ' starts if the copy fails.
                                pip = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0)
                                strTempPath = pip.Value.VesselPaths.VesselPathCollection(5).Path

                                vfif.CopyTo(strTempPath + strUpgradeFile, True)

                            Catch ex As Exception

                            End Try
                            '' start setup
                            System.Diagnostics.Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" + strUpgradeFile)

                            '' close program
                            frmZALVINIA.Close()

                        Else ' If vfif.Exists Then
                            flagUpgrade = False
                            XtraMessageBox.Show("VOYAGER upgrade file not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else ' If f.Get(frmZALVINIA.ZALVINIA.UpgradeRoot + strUpgradeFile, strTempPath + strUpgradeFile) Then
                        flagUpgrade = False
                        XtraMessageBox.Show("VOYAGER upgrade file not downloaded.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else ' If dif.Exists Then
                    flagUpgrade = False
                    XtraMessageBox.Show("VOYAGER upgrade path not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else ' If pip.Value.VesselPaths.VesselPathCollection(5).Path <> "" Then
                flagUpgrade = False
                XtraMessageBox.Show("VOYAGER upgrade path not defined or empty.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Reached on every connected path, including success, because Close does not stop
            ' execution of this function.
            f.Disconnect()
            Me.flagIsTransfering = False
        Else
            ' No FTP connection: the installer must already be in the vessel path, for example
            ' left there by an earlier connected upgrade.
            pip = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0)
            If pip.Value.VesselPaths.VesselPathCollection(5).Path <> "" Then

                pip = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0)
                ' The path is joined directly to the file name, so it must end with a separator.
                strTempPath = pip.Value.VesselPaths.VesselPathCollection(5).Path

                Dim dif As IO.DirectoryInfo = New IO.DirectoryInfo(strTempPath)

                If dif.Exists Then

                    ' When found, the file is copied to the application data folder, launched from
                    ' there, and the main form is closed.
                    Dim vfif As IO.FileInfo = New IO.FileInfo(strTempPath + strUpgradeFile)
                    If vfif.Exists Then
                        flagUpgrade = True

                        '' copy files to upgrade path for VOYAGER station
                        vfif.CopyTo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" + strUpgradeFile, True)
                        '' start setup
                        System.Diagnostics.Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" + strUpgradeFile)

                        '' close program
                        frmZALVINIA.Close()

                    Else ' If vfif.Exists Then
                        flagUpgrade = False
                        XtraMessageBox.Show("VOYAGER upgrade file: " + strUpgradeFile + " not found in location: " + strTempPath, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' When the file is missing, login is shown, autosynchronization is opened
                        ' if enabled, and this dialog closes, so the program continues on its
                        ' current version.
                        dlgLogin.ShowDialog(frmZALVINIA)
                        If frmZALVINIA.ZALVINIA.Autosynchronization Then
                            Dim frmas As New frmAutosynchronizer()
                            frmas.MdiParent = Me
                            frmas.Show()
                        End If
                        Me.Close()
                    End If

                Else ' If dif.Exists Then
                    flagUpgrade = False
                    XtraMessageBox.Show("VOYAGER upgrade path not found: " + strTempPath, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else ' If pip.Value.VesselPaths.VesselPathCollection(5).Path <> "" Then
                flagUpgrade = False
                XtraMessageBox.Show("VOYAGER upgrade path not defined or empty.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If


        ' Only the local reference is cleared; the ftpDownload component remains on the form.
        f = Nothing

        ' Link states are returned to the same values Load set.
        Me.lblUpgradeNow.Enabled = True
        Select Case flagExternalUpgrade
            Case True
                Me.lblDownloadNow.Enabled = True
            Case False
                Me.lblDownloadNow.Enabled = False
        End Select
        Me.lblDownloadSize.Visible = False
        Me.pbarDownloadProgress.Visible = False

        Return flagUpgrade
    End Function

    ''' <summary>
    ''' Returns True when the new version file was fetched and copied to the desktop. Unlike
    ''' funUpgrade, failures here show no message and there is no offline fallback.
    ''' </summary>
    Private Function funDownload() As Boolean
        Dim flagDownload As Boolean = False
        Dim f As EvvotraFTP
        Dim dtb As DataTable = New DataTable
        Dim intCodePointer As Integer = 0
        Dim strTempPath As String = ""

        f = Me.ftpDownload

        If f.Connect(frmZALVINIA.ZALVINIA.FTPServer, 21, frmZALVINIA.ZALVINIA.FTPLogin, frmZALVINIA.ZALVINIA.FTPPassword) Then
            Me.flagIsTransfering = True
            Me.lblUpgradeNow.Enabled = False
            Me.lblDownloadNow.Enabled = False
            Me.lblDownloadSize.Visible = True
            Me.pbarDownloadProgress.Visible = True

            f.CurrentWorkingDirectory = frmZALVINIA.ZALVINIA.UpgradeRoot
            dtb = f.List()

            ' A Nothing listing only skips the size display; the Get below is still attempted.
            If Not IsNothing(dtb) Then
                For intCodePointer = 0 To dtb.Rows.Count - 1 Step 1
                    If CStr(dtb.Rows(intCodePointer).Item("NAME")) = strNewVersionFile Then
                        Dim intFiles As Int64 = 0
                        intFiles = CLng(dtb.Rows(intCodePointer).Item("SIZE"))

                        Select Case intFiles
                            Case Is < 1024
                                Me.lblDownloadSize.Text = "Download size: " + CStr(intFiles) + " B"
                            Case Is >= 1024
                                Me.lblDownloadSize.Text = "Download size: " + FormatNumber(intFiles / 1024, 1) + " kB"
                        End Select
                        pbarDownloadProgress.Properties.Maximum = CInt(intFiles)
                    End If
                Next
            End If

            ' The vessel path is used directly as the download folder, so it must exist and end
            ' with a separator.
            If (frmZALVINIA.ZALVINIA.Vessels.ElementAt(0).Value.VesselPaths.VesselPathCollection(5).Path <> "") Then
                strTempPath = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0).Value.VesselPaths.VesselPathCollection(5).Path
                ' Saves the remote strNewVersionFile locally under the strUpgradeFile name,
                ' overwriting any installer already in that path, and then copies it to the
                ' desktop under its remote name.
                If f.Get(frmZALVINIA.ZALVINIA.UpgradeRoot + strNewVersionFile, strTempPath + strUpgradeFile, 0) Then

                    Dim vfif As IO.FileInfo = New IO.FileInfo(strTempPath + strUpgradeFile)
                    If vfif.Exists Then
                        f.Disconnect()
                        Me.flagIsTransfering = False

                        '' copy files to upgrade path for VOYAGER station

                        vfif.CopyTo(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + "\" + strNewVersionFile, True)
                        XtraMessageBox.Show("Newest version of the VOYAGER was downloaded and saved on Desktop. VOYAGER will be closed. Run downloaded file to upgrade VOYAGER.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        flagDownload = True

                        '' close program
                        frmZALVINIA.Close()
                    Else
                        flagDownload = False
                    End If
                Else
                    flagDownload = False
                End If
            Else
                flagDownload = False
            End If

            ' Runs on success as well, after the main form's Close has returned.
            f.Disconnect()
            Me.flagIsTransfering = False
        End If

        f = Nothing

        Me.lblUpgradeNow.Enabled = True
        ' The download link is re-enabled here regardless of flagExternalUpgrade, unlike the
        ' restore at the end of funUpgrade.
        Me.lblDownloadNow.Enabled = True
        Me.lblDownloadSize.Visible = False
        Me.pbarDownloadProgress.Visible = False

        Return flagDownload
    End Function

End Class
