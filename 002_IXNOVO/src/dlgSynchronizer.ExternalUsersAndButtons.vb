' Reconciles user records between the vessel's local database and a MySQL network database, checks
' a sorted list of update files for gaps in their numbering, and wires the dialog's buttons and
' FTP progress events. The external-data button builds a clsSynchronizer and, only for FTP type
' with MySQL reachable, runs the users, units and addresses passes. It treats a total of 3 as
' success, so each pass must return 1 when it succeeds. Progress events move one of three bars
' chosen by flagPBarSelected; with any other value no bar moves.
Imports System

Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports Evvotra.EvvotraFTP
Imports Evvotra.EvvotraZIP
Imports System.Drawing

Partial Public Class dlgSynchronizer
    Inherits DevExpress.XtraEditors.XtraForm

#Region " GLOBAL Declaretions "
    ''' <summary>
    ''' Shared state for the dialog: handed to each clsSynchronizer and to the log and archive
    ''' dialogs, and read by the user sync for its connection string and by the gap check for
    ''' LastUpdateLoaded.
    ''' </summary>
    Public Vessel As New clsVessel(New clsVesselPathCollection())
    ''' <summary>
    ''' ArrayList is a reference type, so every clsSynchronizer built in cbtSyncExternal_Click
    ''' receives this same list instance.
    ''' </summary>
    Public ArchiveFilesList As New ArrayList()

    'keeping formmanager object  
    Private WaitFormManager As New SplashScreenManager()
#End Region

#Region " PRIVATE function declaretions "
    '100-199 synchronize external data
    Private Function funSynchronizeExternalDataUSERS() As Integer
        ' If the connection checks below fail, these parameterless instances are the lists the
        ' three passes iterate.
        Dim ListVessel As New clsUserList()
        Dim ListNetwork As New clsUserMySQLList()
        Dim intResult As Integer = 1

        Dim strLastError As String = ""
        Dim intLastErrNumber As Integer = 0
        Dim strLastOperation As String = ""

        strLastError = strLastError & Now.ToLongTimeString & ":" & Now.Millisecond.ToString & " - "

        ' Refresh forces an immediate repaint, because the work that follows runs on the UI thread
        ' and the label would otherwise not update until the method returns.
        lblSynchronizeExternalData.Text = "Synchronize external data users...please wait"
        picSyncStatusExternalData.Image = My.Resources.WaitAnim_32_1
        lblSynchronizeExternalData.Refresh()
        picSyncStatusExternalData.Refresh()

        If frmZALVINIA.ZALVINIA.TestConnectionMySQL Then
            ListNetwork = New clsUserMySQLList(frmZALVINIA.ZALVINIA.VoyagerdataConnectionString, True, False)
        End If
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            ListVessel = New clsUserList(Vessel.VesselsConnectionString, True, False, False)
        End If

        'add missing users to the network
        Try
            ' First pass: users are matched by ItemStamp, not by Login, so a network user whose
            ' stamp is absent locally is created locally even if a local user has the same login.
            For m = 0 To ListNetwork.Count - 1
                If Not ListVessel.IsItemStamp(ListNetwork.Item(m).ItemStamp, Vessel.VesselsConnectionString) Then
                    Dim vUserLocal As New clsUser(Vessel.VesselsConnectionString)
                    With vUserLocal
                        .AccessLevel = ListNetwork.Item(m).AccessLevel.ToString
                        .DateModified = ListNetwork.Item(m).DateModified
                        .Department = ListNetwork.Item(m).Department
                        .FirstName = ListNetwork.Item(m).FirstName
                        .IsDeleted = ListNetwork.Item(m).IsDeleted
                        .ItemStamp = ListNetwork.Item(m).ItemStamp
                        .LastName = ListNetwork.Item(m).LastName
                        .Login = ListNetwork.Item(m).Login
                        .MailAddress = ListNetwork.Item(m).MailAddress
                        .Password = ListNetwork.Item(m).Password
                        .Position = ListNetwork.Item(m).Position
                        .RemindMePassword = ListNetwork.Item(m).RemindMePassword
                        .Suspended = ListNetwork.Item(m).Suspended
                        ' AccessLevel is text locally and an integer on the network, converted
                        ' with ToString here and CInt in the reverse direction. In VB, CInt(True)
                        ' is -1, so an activated network user arrives locally with Verified -1;
                        ' CBool turns any nonzero Verified back into True.
                        .Verified = CInt(ListNetwork.Item(m).Activated)
                        .UserSignature = ListNetwork.Item(m).UserSignature

                        ' The user is appended to ListVessel only when UpdateNew reports 1, so the
                        ' in-memory list mirrors what was actually stored and the later passes see
                        ' it.
                        If .UpdateNew(False, "") = 1 Then
                            ListVessel.Add(vUserLocal)
                            strLastOperation = strLastOperation & "New Local user: " & vUserLocal.UserSignature & vbLf
                        End If
                    End With
                End If
            Next
        Catch excError As Exception
            ' An exception ends the pass part way; users created before it stay in the database
            ' and in ListVessel.
            intResult = -30
        End Try

        'add missing users from network
        If frmZALVINIA.ZALVINIA.DBSystem = "Office" Then
            Try
                For m = 0 To ListVessel.Count - 1
                    ' This loop also visits users appended in the first pass, but their stamps
                    ' already exist in ListNetwork, so they are skipped.
                    If Not ListNetwork.IsItemStamp(ListVessel.Item(m).ItemStamp, Vessel.VesselsConnectionString) Then
                        Dim vUserNetwork As New clsUserMySQL(frmZALVINIA.ZALVINIA.VoyagerdataConnectionString)
                        With vUserNetwork
                            .AccessLevel = CInt(ListVessel(m).AccessLevel)
                            .DateModified = ListVessel(m).DateModified
                            .Department = ListVessel(m).Department
                            .FirstName = ListVessel(m).FirstName
                            .IsDeleted = ListVessel(m).IsDeleted
                            .ItemStamp = ListVessel(m).ItemStamp
                            .LastName = ListVessel(m).LastName
                            .Login = ListVessel(m).Login
                            .MailAddress = ListVessel(m).MailAddress
                            .Password = ListVessel(m).Password
                            .Position = ListVessel(m).Position
                            .RemindMePassword = ListVessel(m).RemindMePassword
                            .Suspended = ListVessel(m).Suspended
                            .Activated = CBool(ListVessel(m).Verified)
                            .UserSignature = ListVessel(m).UserSignature

                            ' On success the record joins ListNetwork, so the third pass finds it,
                            ' sees equal DateModified values and leaves it unchanged.
                            If .UpdateNew("") = 1 Then
                                ListNetwork.Add(vUserNetwork)
                                strLastOperation = strLastOperation & "New Network user: " & vUserNetwork.UserSignature & vbLf
                            End If
                        End With
                    End If
                Next
            Catch excError As Exception
                intResult = -40
            End Try
        End If

        Dim index As Integer = 0
        'update outdated entries
        Try
            ' Third pass: only users present on both sides are compared, and the newer
            ' DateModified wins, with every field copied, including DateModified itself.
            For m = 0 To ListVessel.Count - 1
                If ListNetwork.IsItemStamp(ListVessel.Item(m).ItemStamp, Vessel.VesselsConnectionString) Then
                    index = ListNetwork.GetItemStampIndex(ListVessel.Item(m).ItemStamp)

                    If index <> -1 Then
                        'compare DateModified
                        If ListVessel.Item(m).DateModified <> ListNetwork.Item(index).DateModified Then
                            ' For example, a vessel record dated the 10th and a network record
                            ' dated the 8th make this branch copy the vessel values to the network
                            ' record.
                            If ListVessel.Item(m).DateModified > ListNetwork.Item(index).DateModified Then
                                'copy from vessel to network
                                With ListNetwork.Item(index)
                                    .AccessLevel = CInt(ListVessel.Item(m).AccessLevel)
                                    .DateModified = ListVessel.Item(m).DateModified
                                    .Department = ListVessel.Item(m).Department
                                    .FirstName = ListVessel.Item(m).FirstName
                                    .IsDeleted = ListVessel.Item(m).IsDeleted
                                    .ItemStamp = ListVessel.Item(m).ItemStamp
                                    .LastName = ListVessel.Item(m).LastName
                                    .Login = ListVessel.Item(m).Login
                                    .MailAddress = ListVessel.Item(m).MailAddress
                                    .Password = ListVessel.Item(m).Password
                                    .Position = ListVessel.Item(m).Position
                                    .RemindMePassword = ListVessel.Item(m).RemindMePassword
                                    .Suspended = ListVessel.Item(m).Suspended
                                    .Activated = CBool(ListVessel.Item(m).Verified)
                                    .UserSignature = ListVessel.Item(m).UserSignature

                                    If .UpdateEdit("") = 1 Then
                                        strLastOperation = strLastOperation & "Network user updated: " & ListVessel.Item(m).UserSignature & vbLf
                                    End If
                                End With
                            End If

                            ' This is a separate If rather than ElseIf. After the first branch
                            ' copies DateModified, both dates are equal, so this test is false and
                            ' a record is never copied both ways.
                            If ListVessel.Item(m).DateModified < ListNetwork.Item(index).DateModified Then
                                'copy from network to vessel
                                With ListVessel.Item(m)
                                    .AccessLevel = ListNetwork.Item(index).AccessLevel.ToString
                                    .DateModified = ListNetwork.Item(index).DateModified
                                    .Department = ListNetwork.Item(index).Department
                                    .FirstName = ListNetwork.Item(index).FirstName
                                    .IsDeleted = ListNetwork.Item(index).IsDeleted
                                    .ItemStamp = ListNetwork.Item(index).ItemStamp
                                    .LastName = ListNetwork.Item(index).LastName
                                    .Login = ListNetwork.Item(index).Login
                                    .MailAddress = ListNetwork.Item(index).MailAddress
                                    .Password = ListNetwork.Item(index).Password
                                    .Position = ListNetwork.Item(index).Position
                                    .RemindMePassword = ListNetwork.Item(index).RemindMePassword
                                    .Suspended = ListNetwork.Item(index).Suspended
                                    .Verified = CInt(ListNetwork.Item(index).Activated)
                                    .UserSignature = ListNetwork.Item(index).UserSignature

                                    If .UpdateEdit("") = 1 Then
                                        strLastOperation = strLastOperation & "Local user updated: " & ListNetwork.Item(index).UserSignature & vbLf
                                    End If
                                End With
                            End If
                        End If
                    End If
                End If
            Next
        Catch excError As Exception
            ' Each pass overwrites intResult on failure, so when several fail the last one's code
            ' is returned, e.g. -30 and then -50 returns -50.
            intResult = -50
        End Try

        ' 1 means all three passes completed without an exception; the caller relies on this value
        ' when summing the three sync results.
        Return intResult

    End Function
#End Region

    ''' <summary>
    ''' Returns the names of update files expected after Vessel.VesselStatus.LastUpdateLoaded but
    ''' absent from FilesList, each followed by a space, or an empty string when the list is empty
    ''' or nothing is missing.
    ''' </summary>
    Private Function funCheckNoGaps(ByVal FilesList As SortedList(Of String, Boolean)) As String
        Dim LowestFileNo As Integer = Vessel.VesselStatus.LastUpdateLoaded
        Dim intFileListNo As Integer
        Dim HighestFileNo As Integer
        Dim intMissingFilesCount As Integer
        Dim MissingFilesList As String = ""
        Dim FileListItem() As String
        Dim MissingFilesNoList() As Integer

        ' Each key's five characters from index 7 are read as its file number, and the last key in
        ' the list's sorted order is taken to hold the highest number.
        If FilesList.Count > 0 Then
            'verify 
            intFileListNo = CInt(FilesList.ElementAt(FilesList.Count - 1).Key.Substring(7, 5))

            ' Equals highest minus last loaded. With LastUpdateLoaded = 40 and a highest file of
            ' 43, the count is 3 and the expected numbers are 41, 42 and 43. When the highest
            ' number equals or is below LastUpdateLoaded, the arrays are empty and nothing is reported.
            intMissingFilesCount = Math.Max(0, intFileListNo - LowestFileNo - 1 + 1)

            ReDim FileListItem(intMissingFilesCount - 1)
            ReDim MissingFilesNoList(intMissingFilesCount - 1)

            ' Fills the expected numbers in ascending order: LastUpdateLoaded + 1, + 2, up to the
            ' highest number found.
            For i = 0 To MissingFilesNoList.Count - 1
                MissingFilesNoList(i) = LowestFileNo + i + 1
            Next

            For i = 0 To MissingFilesNoList.Count - 1
                FileListItem(i) = ""

                ' Scans every key for each expected number, leaving FileListItem(i) empty when no
                ' key carries that number.
                For e = 0 To FilesList.Count - 1
                    If CInt(FilesList.ElementAt(e).Key.Substring(7, 5)) = MissingFilesNoList(i) Then
                        FileListItem(i) = FilesList.ElementAt(e).Key
                    End If
                Next

            Next

            ' Each missing name is rebuilt from the last key: its first seven characters, then the
            ' NumExtender(…, 5) form of the number, then its final four characters. With keys for
            ' 41 and 43 and LastUpdateLoaded 40, only 42 produces a name.
            For i = 0 To FileListItem.Count - 1
                If FileListItem(i) = "" Then
                    MissingFilesList += FilesList.ElementAt(FilesList.Count - 1).Key.Substring(0, 7) + _
                    NumExtender(MissingFilesNoList(i).ToString, 5) + FilesList.ElementAt(FilesList.Count - 1).Key.Substring(FilesList.ElementAt(FilesList.Count - 1).Key.Length - 4, 4) + " "
                End If
            Next

        Else
            MissingFilesList = ""
        End If

        Return MissingFilesList
    End Function

    ''' <summary>
    ''' Routes transfer progress to the bar for the operation named in flagPBarSelected; the bar's
    ''' Value is set to the bytes transferred so far.
    ''' </summary>
    Private Sub ftpSynchronizer_Progress(ByVal sender As Object, ByVal e As ProgressEventArgs) Handles ftpSynchronizer.Progress
        Select Case flagPBarSelected
            Case "Export"
                pbarExport.Value = CInt(e.BytesTransferred)
                Exit Select
            Case "Import"
                pbarImport.Value = CInt(e.BytesTransferred)
                Exit Select
            Case "Log"
                pbarLog.Value = CInt(e.BytesTransferred)
                Exit Select
        End Select
    End Sub

    Private Sub cbtClearExportData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtClearExportData.Click
        procClearExportData()
    End Sub

    ''' <summary>
    ''' The help page is chosen by viewer, location and language settings; any combination not
    ''' listed in the cases opens nothing or leaves HelpFile unset.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame gates opening another help window; when it refuses, only the message
                ' box is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim dlgNewDocument As New frmHelp
                    dlgNewDocument.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    dlgNewDocument.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        ' When On-line is configured but TestInternetConnection fails, the viewer
                        ' falls back to the local server copy.
                        Case "On-line"
                            'check if the on-line help is available
                            If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                dlgNewDocument.HelpFilesLocation = "On-line"
                            Else
                                dlgNewDocument.HelpFilesLocation = "Local server"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    dlgNewDocument.HelpFile = "2150_Synchronization.html"
                                Case "Polish"
                                    dlgNewDocument.HelpFile = "2150_SynchronizationPOL.html"
                            End Select
                        Case "Local server"
                            dlgNewDocument.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    dlgNewDocument.HelpFile = "2150_Synchronization.html"
                                Case "Polish"
                                    dlgNewDocument.HelpFile = "2150_SynchronizationPOL.html"
                            End Select
                    End Select

                    dlgNewDocument.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' In browser mode the page goes straight to Process.Start, so it opens in whatever the
            ' system associates with the URL or file.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2150_Synchronization.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2150_SynchronizationPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory is concatenated directly with the file name,
                                ' so the setting must end with a path separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2150_Synchronization.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2150_SynchronizationPOL.html")
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Runs the three external-data passes and reports the combined outcome in the status label and
    ''' image.
    ''' </summary>
    Private Sub cbtSyncExternal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSyncExternal.Click
        Dim result As Integer = 0

        ' A new clsSynchronizer is built on every click, so its SyncType reflects the current
        ' settings.
        Synchronizer = New clsSynchronizer(Vessel, VesselsConnectionString, frmZALVINIA.ZALVINIA.Notifications, ArchiveFilesList)

        ' Only FTP synchronization runs the external passes; any other type is reported with the
        ' OK image, not as a failure.
        If Synchronizer.SyncType = "FTP" Then
            If frmZALVINIA.ZALVINIA.TestConnectionMySQL Then

                result = result + funSynchronizeExternalDataUSERS()
                result = result + funSynchronizeExternalDataUNITS()
                result = result + funSynchronizeExternalDataADDRESSES()

                ' Each pass returns 1 on success, so 3 means all succeeded. Any negative code,
                ' e.g. 1 + -30 + 1 = -28, leads to the failure message.
                If result = 3 Then
                    lblSynchronizeExternalData.Text = "Synchronize external data completed"
                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                    lblSynchronizeExternalData.Refresh()
                    picSyncStatusExternalData.Refresh()
                Else
                    lblSynchronizeExternalData.Text = "Synchronize external data failed"
                    picSyncStatusExternalData.Image = My.Resources.Cross_32
                    lblSynchronizeExternalData.Refresh()
                    picSyncStatusExternalData.Refresh()
                End If
            Else
                ' The MySQL check here means the passes run only when the network database
                ' answered.
                lblSynchronizeExternalData.Text = "Synchronize external data not completed - server connection failed"
                picSyncStatusExternalData.Image = My.Resources.Info_24
                lblSynchronizeExternalData.Refresh()
                picSyncStatusExternalData.Refresh()
            End If
        Else
            lblSynchronizeExternalData.Text = "No external data synchronized. FTP synchronization type required"
            picSyncStatusExternalData.Image = My.Resources.Ok_24
            lblSynchronizeExternalData.Refresh()
            picSyncStatusExternalData.Refresh()
        End If
    End Sub

    Private Sub cbtNonSyncData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNonSyncData.Click
        ' The log dialog and the archive dialog below each receive the same Vessel instance and
        ' open modally, owned by this form.
        Dim dlgNew As New dlgSynchronizerLog(Vessel)
        dlgNew.ShowDialog(Me)
    End Sub

    Private Sub cbtSyncArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSyncArchive.Click
        Dim dlgNew As New dlgSynchronizationArchive(Vessel)
        dlgNew.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist before
    ''' procUpdateServersConfiguration and the upgrade dialog use the form.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        procUpdateServersConfiguration()

        ' When a newer version is reported, the upgrade dialog opens modally during construction,
        ' before this form is shown, and is given a fixed path to a version file.
        If frmZALVINIA.IsInNewVersionAvailable(False) Then
            Dim dlgNewVersion As dlgUpgrade
            dlgNewVersion = New dlgUpgrade("C:\_vversion.txt")
            dlgNewVersion.ShowDialog(Me)
        End If

    End Sub
End Class
