' Shows a dialog that lists a vessel's logged export files, lets the user pick which ones to
' archive before synchronizing, or backs up and zips the whole vessel database. On load, the list
' is filled from the export logger and the owner's current picks are pre-checked. OK writes the
' checked names back to the owner and starts synchronization. The export button asks the owner to
' clear export data first, then runs the SQL backup and compresses the .bak file. Every handler
' reaches the owning form through Me.Owner, so the dialog must be shown with a dlgSynchronizer as
' its owner.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports IXNOVO.Core
Imports IXNOVO.clsDatabase

Public Class dlgSynchronizationArchive

    ''' <summary>
    ''' This default vessel is replaced by the one passed to the constructor, so the handlers only
    ''' ever see the caller's vessel.
    ''' </summary>
    Public Vessel As New clsVessel(New clsVesselPathCollection)

    Public Sub New(ByVal relVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()

        Me.Vessel = relVessel

        ' Add any initialization after the InitializeComponent() call.


    End Sub

    Private Sub dlgSynchronizationArchive_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim g As System.Drawing.Graphics = Me.CreateGraphics()

        ' Fonts are left as they are at exactly 96 DPI. Any other DPI scales each font by
        ' 100/DpiX, so at 120 DPI a 10pt font becomes 10*100/120 ≈ 8.33pt.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else
            'Change Controls font sizes to fit on bigger resolutions

            Me.Font = New Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            cbtOK.Font = New Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
            cbtCancel.Font = New Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            chklstArchiveFiles.Font = New Drawing.Font(chklstArchiveFiles.Font.FontFamily, chklstArchiveFiles.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog

        End If

        g.Dispose()

        ' The list is built from the vessel's own database, so the constructor must have set
        ' Vessel before Load runs.
        procGetExportFilesData(Vessel.DatabaseConnectionString)

    End Sub
    ''' <summary>
    ''' Adds one entry per logged export file name, then checks every entry whose value matches a
    ''' name already in the owner's ArchiveFilesList. A name repeated in that list just checks the
    ''' same entry again.
    ''' </summary>
    Private Sub procGetExportFilesData(ByVal VesselConnectionString As String)

        Dim h_ExportFilesDataList As New ExportImport.clsExportLoggerList(VesselConnectionString)

        For i = 0 To h_ExportFilesDataList.Count - 1
            chklstArchiveFiles.Items.Add(h_ExportFilesDataList.Item(i).SyncFileName)
        Next

        For i = 0 To TryCast(Me.Owner, dlgSynchronizer).ArchiveFilesList.Count - 1
            For j = 0 To chklstArchiveFiles.Items.Count - 1
                ' Entries are compared by their ListBoxItem value as a string, the same value that
                ' cbtOK_Click later copies back.
                If CType(chklstArchiveFiles.Items(j), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString = TryCast(Me.Owner, dlgSynchronizer).ArchiveFilesList(i).ToString() Then
                    chklstArchiveFiles.Items(j).CheckState = CheckState.Checked
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the owner's ArchiveFilesList from scratch, in list order. Synchronization runs only
    ''' when at least one file is checked, and the dialog closes in every case.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        TryCast(Me.Owner, dlgSynchronizer).ArchiveFilesList.Clear()

        For i1 As Integer = 0 To chklstArchiveFiles.Items.Count - 1
            If chklstArchiveFiles.Items(i1).CheckState = CheckState.Checked Then
                TryCast(Me.Owner, dlgSynchronizer).ArchiveFilesList.Add(CType(chklstArchiveFiles.Items(i1), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString)
            End If
        Next

        If TryCast(Me.Owner, dlgSynchronizer).ArchiveFilesList.Count <> 0 Then
            TryCast(Me.Owner, dlgSynchronizer).SynchronizeVessel()
        End If

        Me.Close()
    End Sub
    Private Sub cbtExportDatabase_Click(sender As Object, e As EventArgs) Handles cbtExportDatabase.Click

        ' All backup, zip and .bak files live in this folder, with the vessel prefix as the base
        ' name. The path is joined by plain concatenation, so it must already end with a
        ' separator.
        Dim path As String = Vessel.VesselPaths.VesselPathCollection(3).Path

        If DevExpress.XtraEditors.XtraMessageBox.Show("Export database action will remove all export information." & vbLf & "Database export file MUST BE SENT to the office." & vbLf & "Proceed?", "Export database", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            If Vessel.DatabaseConnectionString <> "" Then
                Dim sConnectionString As String = Vessel.DatabaseConnectionString

                Dim cnCopy As New SqlClient.SqlConnection(sConnectionString)
                Dim cmd As String = "BACKUP DATABASE @dbName TO  DISK = @diskPath WITH NOFORMAT, NOINIT,  NAME = @backupName, SKIP, NOREWIND, NOUNLOAD,  STATS = 10"
                Dim cmdCopy As New SqlClient.SqlCommand(cmd, cnCopy)
                cmdCopy.Parameters.AddWithValue("@dbName", Vessel.VesselPrefix)
                cmdCopy.Parameters.AddWithValue("@diskPath", path & Vessel.VesselPrefix & ".bak")
                cmdCopy.Parameters.AddWithValue("@backupName", Vessel.VesselPrefix)

                ' An old zip is removed before the owner clears export data, so it is gone even if
                ' the backup later fails.
                If IO.File.Exists(path & Vessel.VesselPrefix & ".zip") Then
                    IO.File.Delete(path & Vessel.VesselPrefix & ".zip")
                End If

                ' The backup is only attempted after the owner reports that export data was
                ' cleared.
                If TryCast(Me.Owner, dlgSynchronizer).ClearExportDataFun Then
                    Try
                        cnCopy.Open()
                        Dim i As Integer = cmdCopy.ExecuteNonQuery()
                        cnCopy.Close()
                        ' ExecuteNonQuery returns -1 for statements that are not INSERT, UPDATE or
                        ' DELETE, so -1 is the success result of BACKUP DATABASE here.
                        If i = -1 Then
                            Try
                                With frmZALVINIA.zipCompressor

                                    .CompressionLevel = 9
                                    ' Closing first makes sure Create starts a new archive and
                                    ' does not add to one left open on the shared compressor.
                                    .Close()
                                    .Create(path & Vessel.VesselPrefix & ".zip")

                                    Dim pUserData As Object = 0
                                    Dim loc As Evvotra.ZIP.ZIPCALLBACKFUN = AddressOf zipprogress

                                    ' If AddFile throws, the archive is closed and the error is
                                    ' passed on, so the .bak is kept.
                                    Try
                                        .AddFile(path & Vessel.VesselPrefix & ".bak", Vessel.VesselPrefix & ".bak", loc, pUserData)
                                    Catch ex As Exception
                                        .Close()
                                        Throw
                                    End Try

                                    .Close()

                                    ' The .bak file is deleted only after the archive has closed
                                    ' without an error.
                                    If IO.File.Exists(path & Vessel.VesselPrefix & ".bak") Then
                                        IO.File.Delete(path & Vessel.VesselPrefix & ".bak")
                                    End If

                                End With

                                ' The entries are cleared because the export information they came
                                ' from has just been removed.
                                chklstArchiveFiles.Items.Clear()
                                XtraMessageBox.Show("Database backup file stored in folder:" & vbLf & Vessel.VesselPaths.VesselPathCollection(3).Path & Vessel.VesselPrefix & ".zip", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            Catch ex As Exception
                                XtraMessageBox.Show("Can not compress database", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            End Try
                        Else
                            XtraMessageBox.Show("Can not backup database", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        End If
                    Catch ex As Exception
                        cnCopy.Close()
                        XtraMessageBox.Show(ex.Message.ToString, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    End Try
                Else
                    XtraMessageBox.Show("Can not clear export data", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The progress callback for AddFile ignores the file length and progress values and always
    ''' returns True.
    ''' </summary>
    Private Function zipprogress(ByVal iFileLength As Long, ByVal iSoFar As Long, ByVal pUserData As Object) As Boolean
        Dim p_return As Boolean = True

        Return p_return
    End Function

End Class
