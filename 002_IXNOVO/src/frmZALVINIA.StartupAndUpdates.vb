' Runs the main form's startup, shutdown and update check. On load it rescales fonts when the
' screen is not at 96 DPI and loads any dictionaries not yet loaded. It then shows either the
' upgrade dialog, when a newer version is found, or the login dialog, optionally followed by the
' autosynchronizer. Afterwards it checks each vessel's prefix and database system against its
' stored status. IsInNewVersionAvailable fetches a version file over FTP into C:\_vversion.txt and
' compares it with the running assembly, using VoyagerStation version numbers instead when FTP
' cannot connect or local priority is requested; procUpdateServersConfiguration supplies the FTP
' settings it reads.
Imports DevExpress.XtraEditors

Partial Public Class frmZALVINIA
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmZALVINIA_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim MyGraphic As Graphics = Me.CreateGraphics()
        If MyGraphic.DpiX <> 96 Then
            ' The form font is scaled by 100/DpiX, while the menu and status bar use 96/DpiX: at
            ' 120 DPI a 10pt form font becomes about 8.33pt, and a 10pt status-bar font becomes
            ' 8pt.
            Dim myFont As New Font(Me.Font.FontFamily, Me.Font.Size * 100 / MyGraphic.DpiX)
            Me.Font = myFont
            Dim myFont1 As New Font(Me.TSSmenu.Font.FontFamily, Me.TSSmenu.Font.Size * 96 / MyGraphic.DpiX)
            Me.TSSmenu.Font = myFont1
            Dim myFont2 As New Font(Me.sbarStatus.Font.FontFamily, Me.sbarStatus.Font.Size * 96 / MyGraphic.DpiX)
            Me.sbarStatus.Font = myFont2
        End If
        ' The Graphics object is needed only to read DpiX, so it is released before any further
        ' work.
        MyGraphic.Dispose()
        ' Dictionaries whose Loaded flag is already set are skipped; only the rest get Load
        ' called.
        For Counter As Integer = 0 To Me.SharedDictionaryStorageZALVINIA.Dictionaries.Count - 1
            If Not Me.SharedDictionaryStorageZALVINIA.Dictionaries(Counter).Loaded Then
                Me.SharedDictionaryStorageZALVINIA.Dictionaries(Counter).Load()
            End If
        Next
        ' Passing False makes the FTP version file the first source tried. On this branch the
        ' upgrade dialog is shown and login never is.
        If Me.IsInNewVersionAvailable(False) Then
            ' The dialog receives the same local path that IsInNewVersionAvailable downloads the
            ' version file to.
            Dim oDlgUpgrade As New dlgUpgrade("C:\_vversion.txt")
            oDlgUpgrade.ShowDialog(Me)
        Else
            dlgLogin.ShowDialog(Me)

            'Otvori autosynchronization
            If ZALVINIA.Autosynchronization Then
                ' Opened as an MDI child only after login, when ZALVINIA.Autosynchronization is set.
                Dim FrmAutoSync = New frmAutosynchronizer
                FrmAutoSync.MdiParent = Me
                FrmAutoSync.Show()
            End If

        End If


        'ovo sam dodao zato sto izgleda da se ZALVINIA.Vessels.vesselstatus neispravno dodjeljuje iz baze u memorijsku varijablu
        For i As Integer = 0 To ZALVINIA.Vessels.Count - 1
            ' The vessel check runs after either the upgrade dialog or the login dialog. A prefix
            ' mismatch is reported first, and DBSystem is compared only when the prefixes match,
            ' so each vessel produces at most one message.
            If ZALVINIA.Vessels.ElementAt(i).Value.VesselPrefix <> ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBOwner Then
                XtraMessageBox.Show("Different vessel database: " & ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBOwner, ZALVINIA.Vessels.ElementAt(i).Value.VesselName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf ZALVINIA.Vessels.ElementAt(i).Value.DBSystem <> ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem Then
                XtraMessageBox.Show("Different vessel database status: " & ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem & " instead of system status: " & ZALVINIA.DBSystem, ZALVINIA.Vessels.ElementAt(i).Value.VesselName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Next
    End Sub

    Private Sub frmZALVINIA_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        'Mode text present on statbar
        Me.TestModeSwitch(ZALVINIA.IsTestMode)
    End Sub

    Private Sub frmZALVINIA_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' CancelAsync only requests that each worker stop; the form does not wait for them before
        ' closing.
        Me.backwInternetConnection.CancelAsync()
        Me.backwServerConnection.CancelAsync()
        Me.backwGetEvents.CancelAsync()
    End Sub

    Public Function IsInNewVersionAvailable(Optional OnLocalServerPriority As Boolean = False) As Boolean
        Dim blnOutput As Boolean = False
        Dim filString As System.IO.StreamReader
        If Not OnLocalServerPriority Then
            ' Any old copy is deleted first so a previous download is never read as current. A
            ' failed delete is silently ignored.
            Dim fiVersionFile As New System.IO.FileInfo("C:\_vversion.txt")
            If fiVersionFile.Exists Then
                Try
                    fiVersionFile.Delete()
                Catch ex As Exception
                End Try
            End If
            With Me.ftpFTP
                ' Port 21 is fixed. Server and credentials come from ZALVINIA, which
                ' procUpdateServersConfiguration can overwrite.
                If .Connect(ZALVINIA.FTPServer, 21, ZALVINIA.FTPLogin, ZALVINIA.FTPPassword) Then
                    If .Get(ZALVINIA.UpgradeRoot + "_vversion.txt", "C:\_vversion.txt", 0) Then
                        Dim myVersionFile As New System.IO.FileInfo("C:\_vversion.txt")
                        If myVersionFile.Exists Then
                            filString = New System.IO.StreamReader("C:\_vversion.txt")
                            ' The file must hold the major number on its first line and the minor
                            ' number on its second. A non-numeric line makes CInt throw, and
                            ' nothing in this method catches it.
                            Dim intMajor As Integer = CInt(filString.ReadLine)
                            Dim intMinor As Integer = CInt(filString.ReadLine)
                            filString.Close()
                            With My.Application.Info.Version
                                ' Only Major and Minor are compared. For example, with app 3.4 and
                                ' file 3.5, the majors are equal and 4 < 5, so the result is True;
                                ' with a file of 2.9 the result is False.
                                If .Major < intMajor Then
                                    blnOutput = True
                                ElseIf .Major = intMajor Then
                                    If .Minor < intMinor Then
                                        blnOutput = True
                                    Else
                                        blnOutput = False
                                    End If
                                ElseIf .Major > intMajor Then
                                    blnOutput = False
                                End If
                            End With
                        Else
                            blnOutput = False
                        End If
                    Else
                        blnOutput = False
                    End If
                    ' Disconnect is reached only after a successful Connect.
                    .Disconnect()
                Else
                    'Provjeriti neka druga mjesta sa kojih IXNOVO moze da se ucita
                    Try
                        ' This fallback runs only when the FTP connection fails. Any exception
                        ' from the version lookup yields False.
                        If ZALVINIA.VoyagerStation.VersionNumber < ZALVINIA.VoyagerStation.GetMaxVersionInstalled Then
                            blnOutput = True
                        Else
                            blnOutput = False
                        End If

                    Catch ex As Exception
                        blnOutput = False
                    End Try
                End If
            End With
        Else
            'Provjeriti neka druga mjesta sa kojih IXNOVO moze da se ucita
            Try
                ' With local priority the FTP server is never contacted and the old version file
                ' is left in place.
                If ZALVINIA.VoyagerStation.VersionNumber < ZALVINIA.VoyagerStation.GetMaxVersionInstalled Then
                    blnOutput = True
                Else
                    blnOutput = False
                End If

            Catch ex As Exception
                blnOutput = False
            End Try
        End If

        Return blnOutput

    End Function

    Private Sub procUpdateServersConfiguration()
        Dim objServersConfiguration As New clsServersConfiguration(Me.ZALVINIA.VesselsConnectionString)
        ' An invalid configuration leaves the registry and all current ZALVINIA server settings
        ' unchanged.
        If objServersConfiguration.IsValidConfiguration Then
            ' Settings go to the registry before the in-memory ZALVINIA values are replaced.
            objServersConfiguration.SaveDataServersToRegistry()
            With Me.ZALVINIA
                .FTPServer = objServersConfiguration.FTPServerName
                .FTPLogin = objServersConfiguration.FTPServerLogin
                .FTPPassword = objServersConfiguration.FTPSeverPassword
                .UsersRoot = objServersConfiguration.FTPUsersRoot
                ' UpgradeRoot becomes the remote folder prefix that IsInNewVersionAvailable puts
                ' in front of _vversion.txt.
                .UpgradeRoot = objServersConfiguration.FTPUpgradeRoot

                .MySQLServer = objServersConfiguration.MySQLSeverName
                .MySQLLogin = objServersConfiguration.MySQLSeverLogin
                .MySQLPassword = objServersConfiguration.MySQLSeverPassword
                ' Timeout and port are kept in ZALVINIA as strings.
                .MySQLTimeOut = objServersConfiguration.MySQLTimeout.ToString
                .MySQLPort = objServersConfiguration.MySQLPortNumber.ToString
                .MySQLUsersDatabase = objServersConfiguration.MySQLDatabaseName
            End With
        End If
    End Sub

End Class
