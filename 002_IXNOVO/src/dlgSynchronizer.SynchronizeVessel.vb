' Runs one synchronization pass for the vessel shown in the dialog by calling the form's own step
' functions in a fixed order and branching on the integer code each one returns. Vessel and its
' VesselStatus record are shared with other users through the database. Synchronizer is rebuilt on
' each call and holds SyncProgress and SyncType. flagAutosynchronization switches between an
' interactive run, which shows message boxes, and a silent automatic run. The step chain starts
' only after the lock is claimed, and every branch of the nested Select Case tree falls through to
' the one release block, so a new step has to go inside that tree and not after it. Summaries and
' the button and file labels are handled after the release, in that order.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen

Partial Public Class dlgSynchronizer
    Inherits XtraForm

#Region "Members: methods"

    ''' <summary>
    ''' Runs one synchronization of the current vessel under a lock kept in its status record. It
    ''' checks the FTP connection, generates and sends the export, retrieves and loads imports,
    ''' generates and sends the export log, then synchronizes external data. Each step's result
    ''' decides the next one and is shown in that step's status row. After the lock is released the
    ''' Office side may email summaries, and the button and file labels are set according to the
    ''' synchronization type.
    ''' </summary>
    Public Sub SynchronizeVessel()
        ' intResultGeneration and intResultSending each serve two steps: export and export log
        ' generation, and export and export log sending.
        Dim intResultFTPConnection As Integer
        ' Generation results are compared with -1, 0 and 1 only. Any other value matches no Case,
        ' so the run goes straight to the lock release with no message and no status row filled.
        Dim intResultGeneration As Integer
        ' Sending results are also matched on -1, 0 and 1, but the export send has no Case 0. A 0
        ' from funSendExport therefore behaves like an unknown code and ends the chain.
        Dim intResultSending As Integer
        ' Retrieve results use Case Is >= 1, so a count of 4 takes the same path as a count of 1.
        ' A value below -1 matches nothing and ends the chain silently.
        Dim intResultRetriving As Integer
        ' funLoadImport is called only after a positive retrieve result. On any path where
        ' retrieving returned -1 or 0, this variable keeps its default value of 0 and is never
        ' read.
        Dim intResultLoading As Integer

        ' Holds the sum of the three external data calls. That total alone decides the text and
        ' icon of the external data row, and it never feeds into SyncProgress or the final row.
        Dim intResultExternalData As Integer
        ' The three per-table results are stored separately, but they are only ever read through
        ' the sum in intResultExternalData.
        Dim intResultExternalDataUSERS As Integer
        Dim intResultExternalDataUNITS As Integer
        Dim intResultExternalDataADDRESSES As Integer

        ' The two summary results are set only on the Office side when a summary is due. Otherwise
        ' they keep their default 0 and nothing reads them.
        Dim intResultSumTech As Integer
        Dim intResultSumElec As Integer

        ' A fresh clsSynchronizer is created on every call, even when the lock check below then
        ' exits.
        Synchronizer = New clsSynchronizer(Vessel, VesselsConnectionString, frmZALVINIA.ZALVINIA.Notifications, ArchiveFilesList)

        ' Re-read the status from the database before testing the lock, so a claim written by
        ' another user since the form loaded is seen.
        Vessel.VesselStatus.Refresh()

        ' SyncState works as a shared lock kept in the vessel status record. While it is True
        ' another user or instance is synchronizing this vessel, so this run stops. Exiting here
        ' leaves the lock, the status rows and cbtSynchronize exactly as they were, and an
        ' automatic run ends without any message.
        Select Case Vessel.VesselStatus.SyncState
            ' SyncState is Boolean, so this Case matches only a lock set to True. False takes Case
            ' Else and claims the lock.
            Case True
                ' An interactive run tells the user who holds the lock. The name comes from
                ' SyncUser, as the other instance wrote it when it made its claim.
                If flagAutosynchronization = False Then
                    XtraMessageBox.Show("Synchronization already in progess by: " & Vessel.VesselStatus.SyncUser & " - wait for completion.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' Leaving here skips the release block at the end, and that is what keeps the
                ' other user's claim intact. Running the release would clear their SyncState and
                ' SyncUser.
                Exit Sub
            ' From this branch on, every path through the step tree ends at the release block, so
            ' the claim made here is paired with exactly one release.
            Case Else
                ' Claim the lock and record who holds it. UpdateEdit writes it, so other instances
                ' see SyncState True in their own check and their message names this user.
                Vessel.VesselStatus.SyncState = True
                ' UserSignature is stored so that another instance's lock message can name this
                ' user. The release block sets it back to an empty string.
                Vessel.VesselStatus.SyncUser = frmZALVINIA.ZALVINIA.User.UserSignature
                ' Both fields are set first and then written by a single UpdateEdit call. Other
                ' instances can see the claim only after this write.
                Vessel.VesselStatus.UpdateEdit()
                ' Reloads the status object from the stored row before any step runs, so later
                ' reads start from what was just written.
                Vessel.VesselStatus.Refresh()

                ' Clear every status row before the steps run, so icons and texts from an earlier
                ' run cannot be read as results of this one. Refresh repaints each control at
                ' once, because this method keeps the UI thread busy until it returns.
                lblDescriptionFTPConnection.Text = ""
                ' Setting Image to Nothing removes the status icon. The picture box stays empty
                ' until a step assigns Ok_24, Cross_32 or Info_24.
                picSyncStatusFTPConnection.Image = Nothing
                ' The label and the picture box are refreshed separately because each control
                ' paints itself. The same pair of calls is repeated for every row below.
                lblDescriptionFTPConnection.Refresh()
                picSyncStatusFTPConnection.Refresh()

                ' This method only ever clears the export generation row. No branch below writes
                ' text or an icon to it.
                lblDescriptionExportGeneration.Text = ""
                picSyncStatusExportGeneration.Image = Nothing
                lblDescriptionExportGeneration.Refresh()
                picSyncStatusExportGeneration.Refresh()

                ' This row is cleared here and written below only when no export was generated,
                ' with the text "Nothing to send". On the branch where an export is sent, this
                ' method writes nothing to it.
                lblDescriptionExportSending.Text = ""
                picSyncStatusExportSending.Image = Nothing
                lblDescriptionExportSending.Refresh()
                picSyncStatusExportSending.Refresh()

                ' The retrieving row is written below only when funRetriveImports returns 0. A
                ' positive count leaves it as cleared here.
                lblDescriptionExportRetriving.Text = ""
                picSyncStatusExportRetriving.Image = Nothing
                lblDescriptionExportRetriving.Refresh()
                picSyncStatusExportRetriving.Refresh()

                ' The loading row gets "No import information to load" in two cases: when loading
                ' returns 0, and when nothing was retrieved after a sent export.
                lblDescriptionImportLoading.Text = ""
                picSyncStatusImportLoading.Image = Nothing
                lblDescriptionImportLoading.Refresh()
                picSyncStatusImportLoading.Refresh()

                ' The export log generation row is written only for a generation result of 0. A
                ' generated log leaves it blank.
                lblDescriptionExportLogGeneration.Text = ""
                picSyncStatusExportLogGeneration.Image = Nothing
                lblDescriptionExportLogGeneration.Refresh()
                picSyncStatusExportLogGeneration.Refresh()

                ' The export log sending row is written for sending results 0 and 1. It is also
                ' written when the sent-export branch retrieves nothing and generates no log.
                lblDescriptionExportLogSending.Text = ""
                picSyncStatusExportLogSending.Image = Nothing
                lblDescriptionExportLogSending.Refresh()
                picSyncStatusExportLogSending.Refresh()

                ' The external data row is written on every completed path with one of four texts.
                ' Which one depends on SyncType, the MySQL test and the summed result.
                lblSynchronizeExternalData.Text = ""
                picSyncStatusExternalData.Image = Nothing

                ' The final row only ever shows "Synchronization completed" with Ok_24. After a
                ' failed step it stays blank, so a blank final row after a run means the chain
                ' stopped early.
                lblDescriptionFinalComunicate.Text = ""
                picSyncStatusFinalComunicate.Image = Nothing
                lblDescriptionFinalComunicate.Refresh()
                picSyncStatusFinalComunicate.Refresh()

        End Select

        ' The button stays disabled for the whole run. It is enabled again only at the end, and
        ' only when the synchronization type is not Mail.
        cbtSynchronize.Enabled = False

        ' funCheckFTPConnection returns 0 when no connection is available and 1 when it is. Any
        ' other value skips every step and goes straight to releasing the lock.
        intResultFTPConnection = Me.funCheckFTPConnection()

        ' Only 0 and 1 are handled, so the whole step tree sits inside Case 1. Each later step's
        ' result is nested one Select Case deeper.
        Select Case intResultFTPConnection
            ' A failed connection check stops the run before any other step function is called.
            Case 0
                ' In an automatic run this branch is silent: there is no message, no status row
                ' changes and progress is left untouched.
                If flagAutosynchronization = False Then
                    XtraMessageBox.Show("Internet connection not available. Check connection.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' SyncProgress is reset to 0 only in an interactive run; an automatic run
                    ' leaves it at the value reached before the failure. The same rule holds for
                    ' every failure and every completion below.
                    Synchronizer.SyncProgress = 0
                End If
            ' A working connection is the only way into export generation. The generation result
            ' then splits the run into a no-export branch and a sent-export branch, and their
            ' sub-steps mirror each other.
            Case 1
                ' funGenerateExport returns -1 on failure, 0 when there is nothing to export and 1
                ' when an export was generated. Only 1 leads to sending. After a 0 the export log
                ' steps run only if imports are then retrieved and loaded.
                intResultGeneration = Me.funGenerateExport()

                ' On every branch below, progress is raised only after a step succeeds or finds
                ' nothing. A failure never raises it.
                Select Case intResultGeneration
                    ' A failed generation ends the chain before retrieving, so no imports are
                    ' fetched in this pass.
                    Case -1
                        If flagAutosynchronization = False Then
                            XtraMessageBox.Show("Export information sending failed. Check internet connection.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Synchronizer.SyncProgress = 0
                        End If
                    ' With no export generated, the sending row is marked done without calling
                    ' funSendExport, and progress moves straight to 3.
                    Case 0
                        ' These lines mark sending as done because funSendExport is not called on
                        ' this branch. Without them the sending row would stay blank on a
                        ' successful pass.
                        lblDescriptionExportSending.Text = "Nothing to send"
                        picSyncStatusExportSending.Image = My.Resources.Ok_24
                        lblDescriptionExportSending.Refresh()
                        picSyncStatusExportSending.Refresh()

                        ' SyncProgress marks the last step reached: 3 after export sending, 4
                        ' after retrieving, 5 after loading, 6 after export log generation and 7
                        ' when the run is complete.
                        Synchronizer.SyncProgress = 3

                        ' funRetriveImports returns -1 on failure, 0 when nothing was retrieved,
                        ' and a count of 1 or more otherwise. Only a positive result goes on to
                        ' loading.
                        intResultRetriving = Me.funRetriveImports()

                        ' Trace for this branch: nothing is exported, 2 files are retrieved and
                        ' loaded, and a log is generated and sent. Progress goes from 3 straight
                        ' to 7. The sending and log sending rows are filled, while the retrieving,
                        ' loading and log generation rows stay as they were cleared.
                        Select Case intResultRetriving
                            ' A retrieve failure here follows a pass with no export, so nothing
                            ' was sent in this run.
                            Case -1
                                If flagAutosynchronization = False Then
                                    XtraMessageBox.Show("Import information retriving failed. Check internet connection.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Synchronizer.SyncProgress = 0
                                End If
                            ' Nothing exported and nothing retrieved: loading and both export log
                            ' steps are skipped, their rows stay blank, and the run is marked
                            ' complete at 7.
                            Case 0
                                ' This row is set only because retrieving found nothing. When
                                ' files are retrieved, this method writes no text for it.
                                lblDescriptionExportRetriving.Text = "No import information to retrive"
                                picSyncStatusExportRetriving.Image = My.Resources.Ok_24
                                lblDescriptionExportRetriving.Refresh()
                                picSyncStatusExportRetriving.Refresh()

                                ' Progress reaches 4 only through this 0 result. A positive
                                ' retrieve count does not set 4 on its way to loading.
                                Synchronizer.SyncProgress = 4

                                ' External data (users, units, addresses) is synchronized only for
                                ' SyncType "FTP" and only when the MySQL connection test passes.
                                ' The same block closes every branch that completes.
                                If Synchronizer.SyncType = "FTP" Then
                                    ' The MySQL test is separate from the FTP check at the start,
                                    ' so passing the FTP check does not mean this test passes.
                                    If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                        ' intResultExternalData is declared once for the whole
                                        ' method and summed below, so it is reset to 0 before each
                                        ' use.
                                        intResultExternalData = 0

                                        ' All three are called in this order even if an earlier
                                        ' one fails; no result stops the others.
                                        intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                        ' Each result is added to the sum as soon as its call
                                        ' returns. With USERS, UNITS and ADDRESSES all returning
                                        ' 1, the sum reaches 3.
                                        intResultExternalData += intResultExternalDataUSERS

                                        ' UNITS is called after USERS whatever USERS returned.
                                        intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                        intResultExternalData += intResultExternalDataUNITS

                                        ' ADDRESSES is called last, and its result is the final
                                        ' term of the sum checked below.
                                        intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                        intResultExternalData += intResultExternalDataADDRESSES

                                        ' Each of the three calls adds its own result, and 3 is
                                        ' the only sum shown as complete. For example, users 1,
                                        ' units 0 and addresses 1 give 2, shown as "failed: 2";
                                        ' the sum does not tell which call failed.
                                        If intResultExternalData = 3 Then
                                            ' Ok_24 marks a full external sync. The branch below
                                            ' uses Cross_32, the only failure icon this block
                                            ' shows.
                                            lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                            lblSynchronizeExternalData.Refresh()
                                            picSyncStatusExternalData.Refresh()
                                        Else
                                            ' The sum is appended as text. If all three calls
                                            ' return 0, the row reads "Synchronize external data
                                            ' failed: 0".
                                            lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                            picSyncStatusExternalData.Image = My.Resources.Cross_32
                                            lblSynchronizeExternalData.Refresh()
                                            picSyncStatusExternalData.Refresh()
                                        End If
                                    Else
                                        ' This branch is reached when SyncType is "FTP" but the
                                        ' MySQL test does not return True. None of the three
                                        ' external calls is made.
                                        lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection falied"
                                        ' An unreachable database gets the Info icon rather than
                                        ' the Cross used for a failed external sync, and the run
                                        ' is still reported as completed below.
                                        picSyncStatusExternalData.Image = My.Resources.Info_24
                                        lblSynchronizeExternalData.Refresh()
                                        picSyncStatusExternalData.Refresh()
                                    End If
                                Else
                                    ' For any SyncType other than "FTP", skipping external data
                                    ' counts as success and gets the Ok icon.
                                    lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                    lblSynchronizeExternalData.Refresh()
                                    picSyncStatusExternalData.Refresh()
                                End If

                                ' The final row is set to completed whatever the external data
                                ' block showed, including the Cross_32 shown for a failed sum.
                                lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                lblDescriptionFinalComunicate.Refresh()
                                picSyncStatusFinalComunicate.Refresh()

                                ' Progress is set to 7, the completed value, even though loading
                                ' and the log steps were skipped.
                                Synchronizer.SyncProgress = 7

                                ' In an interactive run, 7 lasts only until this reset, so
                                ' anything reading SyncProgress afterwards sees 0 whatever the
                                ' outcome. An automatic run keeps 7.
                                If flagAutosynchronization = False Then
                                    Synchronizer.SyncProgress = 0
                                End If

                            ' Any positive retrieve count leads to loading. The count itself is
                            ' not passed on, because funLoadImport takes no arguments.
                            Case Is >= 1
                                ' funLoadImport returns -1 on failure, 0 when nothing was loaded
                                ' and 1 or more when imports were loaded. Only a positive result
                                ' leads to the export log steps.
                                intResultLoading = Me.funLoadImport()

                                ' Loading is matched on -1, 0 and any positive count. A value
                                ' below -1 matches nothing and ends the chain without a message.
                                Select Case intResultLoading
                                    ' A failed load stops the run before the export log steps, so
                                    ' no log is generated for imports that were retrieved but not
                                    ' loaded.
                                    Case -1
                                        If flagAutosynchronization = False Then
                                            XtraMessageBox.Show("Loading import information failed", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                            Synchronizer.SyncProgress = 0
                                        End If
                                    ' A load of 0 after a positive retrieve count still counts as
                                    ' a completed pass and reaches the final row.
                                    Case 0
                                        lblDescriptionImportLoading.Text = "No import information to load"
                                        picSyncStatusImportLoading.Image = My.Resources.Ok_24
                                        lblDescriptionImportLoading.Refresh()
                                        picSyncStatusImportLoading.Refresh()

                                        ' In this branch progress is not raised to 7 before
                                        ' completion. An automatic run ends with SyncProgress at
                                        ' 5, while an interactive one resets it to 0.
                                        Synchronizer.SyncProgress = 5

                                        ' This is one of twelve copies of the external data block
                                        ' in this method. A change to that step has to be repeated
                                        ' in each copy.
                                        If Synchronizer.SyncType = "FTP" Then
                                            If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                ' The sum is reset here as in every copy. Only one
                                                ' copy runs in a pass, but the reset keeps each copy
                                                ' independent of the others.
                                                intResultExternalData = 0

                                                intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                intResultExternalData += intResultExternalDataUSERS

                                                intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                intResultExternalData += intResultExternalDataUNITS

                                                intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                intResultExternalData += intResultExternalDataADDRESSES

                                                If intResultExternalData = 3 Then
                                                    lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                    lblSynchronizeExternalData.Refresh()
                                                    picSyncStatusExternalData.Refresh()
                                                Else
                                                    lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                    picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                    lblSynchronizeExternalData.Refresh()
                                                    picSyncStatusExternalData.Refresh()
                                                End If
                                            Else
                                                lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection failed"
                                                picSyncStatusExternalData.Image = My.Resources.Info_24
                                                lblSynchronizeExternalData.Refresh()
                                                picSyncStatusExternalData.Refresh()
                                            End If
                                        Else
                                            lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                            lblSynchronizeExternalData.Refresh()
                                            picSyncStatusExternalData.Refresh()
                                        End If

                                        ' Completion after a load of 0 shows the same final text
                                        ' as a full pass with a sent log.
                                        lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                        picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                        lblDescriptionFinalComunicate.Refresh()
                                        picSyncStatusFinalComunicate.Refresh()

                                        ' An automatic run leaves 5 here. Most completed paths
                                        ' leave 7, so 5 is how this path can be told apart.
                                        If flagAutosynchronization = False Then
                                            Synchronizer.SyncProgress = 0
                                        End If

                                    ' A positive load count is the only way into the export log
                                    ' steps on this branch.
                                    Case Is >= 1
                                        ' intResultGeneration is reused here for the export log,
                                        ' since the export result has already been acted on in
                                        ' this branch.
                                        intResultGeneration = Me.funGenerateExportLog()

                                        ' funGenerateExportLog is handled for -1, 0 and 1 only.
                                        ' Any other value leaves the log rows blank, skips
                                        ' completion and goes straight to releasing the lock.
                                        Select Case intResultGeneration
                                            ' A failed log generation ends the chain after imports
                                            ' were loaded. Nothing in this method undoes the load.
                                            Case -1
                                                If flagAutosynchronization = False Then
                                                    XtraMessageBox.Show("Export log generation failed", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                    Synchronizer.SyncProgress = 0
                                                End If
                                            ' A result of 0 means no log was produced. The sending
                                            ' step is skipped and its row stays blank on this
                                            ' branch, unlike the sent-export branch with nothing
                                            ' retrieved, which fills that row.
                                            Case 0
                                                lblDescriptionExportLogGeneration.Text = "No export log to generate"
                                                picSyncStatusExportLogGeneration.Image = My.Resources.Ok_24
                                                lblDescriptionExportLogGeneration.Refresh()
                                                picSyncStatusExportLogGeneration.Refresh()

                                                ' With no export log generated, sending is skipped,
                                                ' and an automatic run ends with progress at 6.
                                                Synchronizer.SyncProgress = 6

                                                ' In this copy the external data block runs with
                                                ' progress at 6. The external result does not change
                                                ' that value.
                                                If Synchronizer.SyncType = "FTP" Then
                                                    If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                        intResultExternalData = 0

                                                        intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                        intResultExternalData += intResultExternalDataUSERS

                                                        intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                        intResultExternalData += intResultExternalDataUNITS

                                                        intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                        intResultExternalData += intResultExternalDataADDRESSES

                                                        If intResultExternalData = 3 Then
                                                            lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        Else
                                                            lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                            picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        End If
                                                    Else
                                                        lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection failed"
                                                        picSyncStatusExternalData.Image = My.Resources.Info_24
                                                        lblSynchronizeExternalData.Refresh()
                                                        picSyncStatusExternalData.Refresh()
                                                    End If
                                                Else
                                                    lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                    lblSynchronizeExternalData.Refresh()
                                                    picSyncStatusExternalData.Refresh()
                                                End If

                                                lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                                picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                                lblDescriptionFinalComunicate.Refresh()
                                                picSyncStatusFinalComunicate.Refresh()

                                                If flagAutosynchronization = False Then
                                                    Synchronizer.SyncProgress = 0
                                                End If

                                            ' funSendImportLog is called without parentheses,
                                            ' which in VB still invokes the method. Here it is the
                                            ' sender paired with funGenerateExportLog.
                                            Case 1
                                                ' The result drives the export log sending row: -1
                                                ' on failure, 0 when nothing was sent and 1 when the
                                                ' log was sent. Both 0 and 1 complete the run at 7.
                                                intResultSending = Me.funSendImportLog

                                                ' Log sending is matched on -1, 0 and 1. Any other
                                                ' value leaves the log sending row blank and skips
                                                ' completion.
                                                Select Case intResultSending
                                                    ' A failed log send comes after imports were loaded,
                                                    ' but the run does not reach 7 or the completion
                                                    ' row.
                                                    Case -1
                                                        If flagAutosynchronization = False Then
                                                            XtraMessageBox.Show("Export log sending failed. Check internet connection.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                            Synchronizer.SyncProgress = 0
                                                        End If
                                                    ' Trace: nothing is exported, 3 files are retrieved
                                                    ' and loaded, a log is generated, and the send
                                                    ' returns 0. Progress goes to 3 and then 7, and an
                                                    ' interactive run then resets it to 0.
                                                    Case 0
                                                        lblDescriptionExportLogSending.Text = "No export log to send"
                                                        picSyncStatusExportLogSending.Image = My.Resources.Ok_24
                                                        lblDescriptionExportLogSending.Refresh()
                                                        picSyncStatusExportLogSending.Refresh()

                                                        ' Progress jumps from 3 straight to 7 on this path.
                                                        ' Retrieving, loading and log generation all
                                                        ' returned positive results, and those results set
                                                        ' no progress value.
                                                        Synchronizer.SyncProgress = 7

                                                        ' In this copy progress is already 7 before external
                                                        ' data runs, so a failed external sync still leaves
                                                        ' 7 in an automatic run.
                                                        If Synchronizer.SyncType = "FTP" Then
                                                            If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                                intResultExternalData = 0

                                                                intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                                intResultExternalData += intResultExternalDataUSERS

                                                                intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                                intResultExternalData += intResultExternalDataUNITS

                                                                intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                                intResultExternalData += intResultExternalDataADDRESSES

                                                                If intResultExternalData = 3 Then
                                                                    lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                Else
                                                                    lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                                    picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                End If
                                                            Else
                                                                lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection failed"
                                                                picSyncStatusExternalData.Image = My.Resources.Info_24
                                                                lblSynchronizeExternalData.Refresh()
                                                                picSyncStatusExternalData.Refresh()
                                                            End If
                                                        Else
                                                            lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        End If

                                                        lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                                        picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                                        lblDescriptionFinalComunicate.Refresh()
                                                        picSyncStatusFinalComunicate.Refresh()

                                                        If flagAutosynchronization = False Then
                                                            Synchronizer.SyncProgress = 0
                                                        End If

                                                    ' A sent log and an empty one complete the same way;
                                                    ' only the row text differs.
                                                    Case 1
                                                        lblDescriptionExportLogSending.Text = "Export log sent"
                                                        picSyncStatusExportLogSending.Image = My.Resources.Ok_24
                                                        lblDescriptionExportLogSending.Refresh()
                                                        picSyncStatusExportLogSending.Refresh()

                                                        ' This is the same jump from 3 to 7 as in the Case 0
                                                        ' branch above. A fully successful pass with no
                                                        ' export ends here.
                                                        Synchronizer.SyncProgress = 7

                                                        ' This copy runs after the log was sent. The
                                                        ' external result changes only the external data
                                                        ' row.
                                                        If Synchronizer.SyncType = "FTP" Then
                                                            If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                                intResultExternalData = 0

                                                                intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                                intResultExternalData += intResultExternalDataUSERS

                                                                intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                                intResultExternalData += intResultExternalDataUNITS

                                                                intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                                intResultExternalData += intResultExternalDataADDRESSES

                                                                If intResultExternalData = 3 Then
                                                                    lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                Else
                                                                    lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                                    picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                End If
                                                            Else
                                                                lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection falied"
                                                                picSyncStatusExternalData.Image = My.Resources.Info_24
                                                                lblSynchronizeExternalData.Refresh()
                                                                picSyncStatusExternalData.Refresh()
                                                            End If
                                                        Else
                                                            lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        End If

                                                        lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                                        picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                                        lblDescriptionFinalComunicate.Refresh()
                                                        picSyncStatusFinalComunicate.Refresh()

                                                        If flagAutosynchronization = False Then
                                                            Synchronizer.SyncProgress = 0
                                                        End If

                                                End Select

                                        End Select

                                End Select

                        End Select

                    ' An export was generated, so it is sent before imports are retrieved.
                    ' funSendExport is handled for -1 and 1 only; a 0 or any other result skips
                    ' every later step and goes straight to releasing the lock.
                    Case 1
                        ' The export is sent before imports are retrieved, so a send failure means
                        ' this pass neither sends nor fetches anything.
                        intResultSending = Me.funSendExport()

                        Select Case intResultSending
                            ' A send failure leaves the export unmarked, because FixExportAsSent
                            ' is called only in Case 1 below.
                            Case -1
                                If flagAutosynchronization = False Then
                                    XtraMessageBox.Show("Export information sending failed. Check internet connection.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Synchronizer.SyncProgress = 0
                                End If
                            ' The export is recorded as sent only after funSendExport returns 1,
                            ' and before imports are retrieved, so a failure in any later step
                            ' leaves it recorded as sent.
                            Case 1
                                ' File sent synchronization control update
                                Synchronizer.FixExportAsSent()

                                ' This retrieve mirrors the one in the no-export branch, but
                                ' progress on this branch never takes the value 3. The first value
                                ' set is 4, 5, 6 or 7, depending on which step first returns 0.
                                intResultRetriving = Me.funRetriveImports()

                                ' A negative value other than -1 matches no Case and ends the
                                ' chain silently.
                                Select Case intResultRetriving
                                    ' A retrieve failure here comes after the export was sent and
                                    ' recorded as sent.
                                    Case -1
                                        If flagAutosynchronization = False Then
                                            XtraMessageBox.Show("Import informations retriving failed. Check internet connection.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                            Synchronizer.SyncProgress = 0
                                        End If
                                    ' Nothing was retrieved, so the loading row is marked done and
                                    ' progress moves from 4 to 5 without calling funLoadImport.
                                    ' Unlike the branch with no export, this branch follows a sent
                                    ' export and still goes on to generate the export log.
                                    Case 0
                                        lblDescriptionExportRetriving.Text = "No import information to retrive"
                                        picSyncStatusExportRetriving.Image = My.Resources.Ok_24
                                        lblDescriptionExportRetriving.Refresh()
                                        picSyncStatusExportRetriving.Refresh()

                                        ' Progress is set to 4 and then 5 with nothing between
                                        ' them, because loading is skipped rather than run.
                                        Synchronizer.SyncProgress = 4

                                        ' The loading row is filled even though funLoadImport is
                                        ' not called, so it is not left blank on a pass with
                                        ' nothing retrieved.
                                        lblDescriptionImportLoading.Text = "No import information to load"
                                        picSyncStatusImportLoading.Image = My.Resources.Ok_24
                                        lblDescriptionImportLoading.Refresh()
                                        picSyncStatusImportLoading.Refresh()

                                        Synchronizer.SyncProgress = 5

                                        ' The log generation result is handled in the same three
                                        ' ways as elsewhere: -1 fails, 0 fills both log rows, and
                                        ' 1 leads to sending.
                                        intResultGeneration = Me.funGenerateExportLog()

                                        Select Case intResultGeneration
                                            Case -1
                                                If flagAutosynchronization = False Then
                                                    XtraMessageBox.Show("Export log generation failed", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                    Synchronizer.SyncProgress = 0
                                                End If
                                            ' This is the only place where a log generation result
                                            ' of 0 also fills the log sending row.
                                            Case 0
                                                lblDescriptionExportLogGeneration.Text = "No export log to generate"
                                                picSyncStatusExportLogGeneration.Image = My.Resources.Ok_24
                                                lblDescriptionExportLogGeneration.Refresh()
                                                picSyncStatusExportLogGeneration.Refresh()

                                                ' With no export log generated, the sending row is
                                                ' marked done without calling funSendImportLog, and
                                                ' progress goes to 6 and then 7.
                                                Synchronizer.SyncProgress = 6

                                                lblDescriptionExportLogSending.Text = "No export log to send"
                                                picSyncStatusExportLogSending.Image = My.Resources.Ok_24
                                                lblDescriptionExportLogSending.Refresh()
                                                picSyncStatusExportLogSending.Refresh()

                                                ' Trace: the export is sent, nothing is retrieved
                                                ' and no log is generated. Within this branch
                                                ' progress goes 4, 5, 6, 7 in that order.
                                                Synchronizer.SyncProgress = 7

                                                ' In this copy progress is already 7 when external
                                                ' data runs.
                                                If Synchronizer.SyncType = "FTP" Then
                                                    If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                        intResultExternalData = 0

                                                        intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                        intResultExternalData += intResultExternalDataUSERS

                                                        intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                        intResultExternalData += intResultExternalDataUNITS

                                                        intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                        intResultExternalData += intResultExternalDataADDRESSES

                                                        If intResultExternalData = 3 Then
                                                            lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        Else
                                                            lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                            picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        End If
                                                    Else
                                                        lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection falied"
                                                        picSyncStatusExternalData.Image = My.Resources.Info_24
                                                        lblSynchronizeExternalData.Refresh()
                                                        picSyncStatusExternalData.Refresh()
                                                    End If
                                                Else
                                                    lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                    lblSynchronizeExternalData.Refresh()
                                                    picSyncStatusExternalData.Refresh()
                                                End If

                                                lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                                picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                                lblDescriptionFinalComunicate.Refresh()
                                                picSyncStatusFinalComunicate.Refresh()

                                                If flagAutosynchronization = False Then
                                                    Synchronizer.SyncProgress = 0
                                                End If

                                            ' A log generated after nothing was retrieved is sent
                                            ' the same way as one generated after a load.
                                            Case 1
                                                intResultSending = Me.funSendImportLog

                                                ' This match has the same three outcomes as the
                                                ' other log sends. A result of -1 stops before the
                                                ' external data block.
                                                Select Case intResultSending
                                                    Case -1
                                                        If flagAutosynchronization = False Then
                                                            XtraMessageBox.Show("Export log sending failed. Check internet connection.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                            Synchronizer.SyncProgress = 0
                                                        End If
                                                    Case 0
                                                        lblDescriptionExportLogSending.Text = "No export log to send"
                                                        picSyncStatusExportLogSending.Image = My.Resources.Ok_24
                                                        lblDescriptionExportLogSending.Refresh()
                                                        picSyncStatusExportLogSending.Refresh()

                                                        ' Trace: the export is sent, nothing is retrieved, a
                                                        ' log is generated and there is nothing to send.
                                                        ' Progress goes 4, 5 and then 7, because 6 is set
                                                        ' only when generation returns 0.
                                                        Synchronizer.SyncProgress = 7

                                                        If Synchronizer.SyncType = "FTP" Then
                                                            If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                                intResultExternalData = 0

                                                                intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                                intResultExternalData += intResultExternalDataUSERS

                                                                intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                                intResultExternalData += intResultExternalDataUNITS

                                                                intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                                intResultExternalData += intResultExternalDataADDRESSES

                                                                If intResultExternalData = 3 Then
                                                                    lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                Else
                                                                    lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                                    picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                End If
                                                            Else
                                                                lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection failed"
                                                                picSyncStatusExternalData.Image = My.Resources.Info_24
                                                                lblSynchronizeExternalData.Refresh()
                                                                picSyncStatusExternalData.Refresh()
                                                            End If
                                                        Else
                                                            lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        End If

                                                        lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                                        picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                                        lblDescriptionFinalComunicate.Refresh()
                                                        picSyncStatusFinalComunicate.Refresh()

                                                        If flagAutosynchronization = False Then
                                                            Synchronizer.SyncProgress = 0
                                                        End If

                                                    Case 1
                                                        lblDescriptionExportLogSending.Text = "Export log sent"
                                                        picSyncStatusExportLogSending.Image = My.Resources.Ok_24
                                                        lblDescriptionExportLogSending.Refresh()
                                                        picSyncStatusExportLogSending.Refresh()

                                                        ' A successful pass with nothing retrieved ends at
                                                        ' 7. The retrieving, loading and log sending rows
                                                        ' are filled, and both export rows stay as they were
                                                        ' cleared.
                                                        Synchronizer.SyncProgress = 7

                                                        ' This copy matches the others. Only the external
                                                        ' data row and the final row depend on it.
                                                        If Synchronizer.SyncType = "FTP" Then
                                                            If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                                intResultExternalData = 0

                                                                intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                                intResultExternalData += intResultExternalDataUSERS

                                                                intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                                intResultExternalData += intResultExternalDataUNITS

                                                                intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                                intResultExternalData += intResultExternalDataADDRESSES

                                                                If intResultExternalData = 3 Then
                                                                    lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                Else
                                                                    lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                                    picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                End If
                                                            Else
                                                                lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection failed"
                                                                picSyncStatusExternalData.Image = My.Resources.Info_24
                                                                lblSynchronizeExternalData.Refresh()
                                                                picSyncStatusExternalData.Refresh()
                                                            End If
                                                        Else
                                                            lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        End If

                                                        lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                                        picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                                        lblDescriptionFinalComunicate.Refresh()
                                                        picSyncStatusFinalComunicate.Refresh()

                                                        If flagAutosynchronization = False Then
                                                            Synchronizer.SyncProgress = 0
                                                        End If

                                                End Select

                                        End Select

                                    ' Imports were retrieved after the export was sent. From here
                                    ' the flow matches the branch with no export: load, then
                                    ' export log generation and sending.
                                    Case Is >= 1
                                        ' Loading runs only for a positive retrieve count, and its
                                        ' result is matched exactly as in the no-export branch.
                                        intResultLoading = Me.funLoadImport()

                                        Select Case intResultLoading
                                            ' A failed load after a sent export leaves the export
                                            ' recorded as sent and ends the run before any log
                                            ' step.
                                            Case -1
                                                If flagAutosynchronization = False Then
                                                    XtraMessageBox.Show("Loading import information failed", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                    Synchronizer.SyncProgress = 0
                                                End If
                                            ' Here the loading row is filled while the retrieving
                                            ' row stays blank, because the retrieve result was
                                            ' positive.
                                            Case 0
                                                lblDescriptionImportLoading.Text = "No import information to load"
                                                picSyncStatusImportLoading.Image = My.Resources.Ok_24
                                                lblDescriptionImportLoading.Refresh()
                                                picSyncStatusImportLoading.Refresh()

                                                ' As in the no-export branch, a load result of 0
                                                ' ends with progress at 5 and skips the export log
                                                ' steps.
                                                Synchronizer.SyncProgress = 5

                                                ' Completion on this path never raises progress
                                                ' above 5.
                                                If Synchronizer.SyncType = "FTP" Then
                                                    If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                        intResultExternalData = 0

                                                        intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                        intResultExternalData += intResultExternalDataUSERS

                                                        intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                        intResultExternalData += intResultExternalDataUNITS

                                                        intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                        intResultExternalData += intResultExternalDataADDRESSES

                                                        If intResultExternalData = 3 Then
                                                            lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        Else
                                                            lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                            picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        End If
                                                    Else
                                                        lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection failed"
                                                        picSyncStatusExternalData.Image = My.Resources.Info_24
                                                        lblSynchronizeExternalData.Refresh()
                                                        picSyncStatusExternalData.Refresh()
                                                    End If
                                                Else
                                                    lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                    lblSynchronizeExternalData.Refresh()
                                                    picSyncStatusExternalData.Refresh()
                                                End If

                                                lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                                picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                                lblDescriptionFinalComunicate.Refresh()
                                                picSyncStatusFinalComunicate.Refresh()

                                                If flagAutosynchronization = False Then
                                                    Synchronizer.SyncProgress = 0
                                                End If

                                            ' A positive load leads on to the log steps. Progress
                                            ' is not set until a later step returns 0 or the log
                                            ' is sent.
                                            Case Is >= 1
                                                intResultGeneration = Me.funGenerateExportLog()

                                                ' Generation results other than -1, 0 and 1 match
                                                ' nothing here and leave the final row blank.
                                                Select Case intResultGeneration
                                                    Case -1
                                                        If flagAutosynchronization = False Then
                                                            XtraMessageBox.Show("Export log generation failed", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                            Synchronizer.SyncProgress = 0
                                                        End If
                                                    ' Unlike the nothing-retrieved branch, a log result
                                                    ' of 0 here leaves the log sending row blank.
                                                    Case 0
                                                        lblDescriptionExportLogGeneration.Text = "No export log to generate"
                                                        picSyncStatusExportLogGeneration.Image = My.Resources.Ok_24
                                                        lblDescriptionExportLogGeneration.Refresh()
                                                        picSyncStatusExportLogGeneration.Refresh()

                                                        ' An automatic run ends at 6 on this path.
                                                        Synchronizer.SyncProgress = 6

                                                        ' This copy runs with progress at 6 and leaves it
                                                        ' there.
                                                        If Synchronizer.SyncType = "FTP" Then
                                                            If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                                intResultExternalData = 0

                                                                intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                                intResultExternalData += intResultExternalDataUSERS

                                                                intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                                intResultExternalData += intResultExternalDataUNITS

                                                                intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                                intResultExternalData += intResultExternalDataADDRESSES

                                                                If intResultExternalData = 3 Then
                                                                    lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                Else
                                                                    lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                                    picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                End If
                                                            Else
                                                                lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection failed"
                                                                picSyncStatusExternalData.Image = My.Resources.Info_24
                                                                lblSynchronizeExternalData.Refresh()
                                                                picSyncStatusExternalData.Refresh()
                                                            End If
                                                        Else
                                                            lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                            lblSynchronizeExternalData.Refresh()
                                                            picSyncStatusExternalData.Refresh()
                                                        End If

                                                        lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                                        picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                                        lblDescriptionFinalComunicate.Refresh()
                                                        picSyncStatusFinalComunicate.Refresh()

                                                        If flagAutosynchronization = False Then
                                                            Synchronizer.SyncProgress = 0
                                                        End If

                                                    ' This send follows a positive load and a generated
                                                    ' log, on the longest path through the tree.
                                                    Case 1
                                                        intResultSending = Me.funSendImportLog

                                                        ' Six step calls come before this match: the
                                                        ' connection check, export generation, export send,
                                                        ' retrieve, load and log generation.
                                                        Select Case intResultSending
                                                            Case -1
                                                                If flagAutosynchronization = False Then
                                                                    XtraMessageBox.Show("Export log sending failed. Check internet connection.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                                    Synchronizer.SyncProgress = 0
                                                                End If
                                                            Case 0
                                                                lblDescriptionExportLogSending.Text = "No export log to send"
                                                                picSyncStatusExportLogSending.Image = My.Resources.Ok_24
                                                                lblDescriptionExportLogSending.Refresh()
                                                                picSyncStatusExportLogSending.Refresh()

                                                                ' Trace: every step up to log generation is positive
                                                                ' and the send returns 0. Then 7 is the only
                                                                ' progress value set on the whole pass.
                                                                Synchronizer.SyncProgress = 7

                                                                ' In this copy, as in the others, the external
                                                                ' result has no effect on progress.
                                                                If Synchronizer.SyncType = "FTP" Then
                                                                    If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                                        intResultExternalData = 0

                                                                        intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                                        intResultExternalData += intResultExternalDataUSERS

                                                                        intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                                        intResultExternalData += intResultExternalDataUNITS

                                                                        intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                                        intResultExternalData += intResultExternalDataADDRESSES

                                                                        If intResultExternalData = 3 Then
                                                                            lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                                            lblSynchronizeExternalData.Refresh()
                                                                            picSyncStatusExternalData.Refresh()
                                                                        Else
                                                                            lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                                            picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                                            lblSynchronizeExternalData.Refresh()
                                                                            picSyncStatusExternalData.Refresh()
                                                                        End If
                                                                    Else
                                                                        lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection failed"
                                                                        picSyncStatusExternalData.Image = My.Resources.Info_24
                                                                        lblSynchronizeExternalData.Refresh()
                                                                        picSyncStatusExternalData.Refresh()
                                                                    End If
                                                                Else
                                                                    lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                End If

                                                                lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                                                picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                                                lblDescriptionFinalComunicate.Refresh()
                                                                picSyncStatusFinalComunicate.Refresh()

                                                                If flagAutosynchronization = False Then
                                                                    Synchronizer.SyncProgress = 0
                                                                End If

                                                            ' Full success: on this path this method fills only
                                                            ' the log sending row, the external data row and the
                                                            ' final row.
                                                            Case 1
                                                                lblDescriptionExportLogSending.Text = "Export log sent"
                                                                picSyncStatusExportLogSending.Image = My.Resources.Ok_24
                                                                lblDescriptionExportLogSending.Refresh()
                                                                picSyncStatusExportLogSending.Refresh()

                                                                ' 7 is the first and only progress value set on a
                                                                ' fully successful pass with an export.
                                                                Synchronizer.SyncProgress = 7

                                                                ' This is the last of the copies and behaves like
                                                                ' the others.
                                                                If Synchronizer.SyncType = "FTP" Then
                                                                    If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
                                                                        intResultExternalData = 0

                                                                        intResultExternalDataUSERS = Me.funSynchronizeExternalDataUSERS()
                                                                        intResultExternalData += intResultExternalDataUSERS

                                                                        intResultExternalDataUNITS = Me.funSynchronizeExternalDataUNITS()
                                                                        intResultExternalData += intResultExternalDataUNITS

                                                                        intResultExternalDataADDRESSES = Me.funSynchronizeExternalDataADDRESSES()
                                                                        intResultExternalData += intResultExternalDataADDRESSES

                                                                        If intResultExternalData = 3 Then
                                                                            lblSynchronizeExternalData.Text = "Synchronize external data completed"
                                                                            picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                                            lblSynchronizeExternalData.Refresh()
                                                                            picSyncStatusExternalData.Refresh()
                                                                        Else
                                                                            lblSynchronizeExternalData.Text = "Synchronize external data failed: " & intResultExternalData.ToString
                                                                            picSyncStatusExternalData.Image = My.Resources.Cross_32
                                                                            lblSynchronizeExternalData.Refresh()
                                                                            picSyncStatusExternalData.Refresh()
                                                                        End If
                                                                    Else
                                                                        lblSynchronizeExternalData.Text = "Synchronize external data not completed. Database connection failed"
                                                                        picSyncStatusExternalData.Image = My.Resources.Info_24
                                                                        lblSynchronizeExternalData.Refresh()
                                                                        picSyncStatusExternalData.Refresh()
                                                                    End If
                                                                Else
                                                                    lblSynchronizeExternalData.Text = "No external data synchronized. Other synchronization type required"
                                                                    picSyncStatusExternalData.Image = My.Resources.Ok_24
                                                                    lblSynchronizeExternalData.Refresh()
                                                                    picSyncStatusExternalData.Refresh()
                                                                End If

                                                                lblDescriptionFinalComunicate.Text = "Synchronization completed"
                                                                picSyncStatusFinalComunicate.Image = My.Resources.Ok_24
                                                                lblDescriptionFinalComunicate.Refresh()
                                                                picSyncStatusFinalComunicate.Refresh()

                                                                ' As on every completed path, an interactive run
                                                                ' sets SyncProgress back to 0 right after it reaches
                                                                ' its final value.
                                                                If flagAutosynchronization = False Then
                                                                    Synchronizer.SyncProgress = 0
                                                                End If

                                                        End Select

                                                End Select

                                        End Select

                                End Select

                        End Select

                End Select

        End Select

        ' Every path that got past the lock check reaches this point, whether a step failed, found
        ' nothing or completed, so the claim taken above is released here. Only the early exit for
        ' a lock already held skips it. The record is refreshed first so the flag is written over
        ' the current database row.
        Vessel.VesselStatus.Refresh()
        ' Setting SyncState to False is what lets the next run, in this instance or another, past
        ' the lock check at the top.
        Vessel.VesselStatus.SyncState = False
        ' The holder name is cleared to match the released state. The lock message naming a user
        ' appears only while SyncState is True.
        Vessel.VesselStatus.SyncUser = ""
        ' Without this write the claim would stay stored, and every later run would stop at the
        ' lock check and name this user.
        Vessel.VesselStatus.UpdateEdit()
        ' Reloads the status object so that the summary fields read below come from the row just
        ' written.
        Vessel.VesselStatus.Refresh()

        ' Summaries are handled only on the Office side, after the lock is released and whatever
        ' the outcome of the synchronization steps, so they also run after a failed or skipped
        ' synchronization.
        If Vessel.DBSystem = "Office" Then
            ' IsSummary gates the whole summary routine for this vessel. When it is False, nothing
            ' else in this block runs.
            If Vessel.VesselStatus.IsSummary = True Then
                ' Summary Routine 

                Vessel.VesselStatus.SetSummaryDueDate()

                ' A summary is due on its due date and on any day after it. With a due date of the
                ' 10th, a run on the 10th or the 11th sends it and a run on the 9th does not.
                If Date.Today >= Vessel.VesselStatus.SummaryDueDate = True Then
                    ' Send Summary 

                    intResultSumTech = 0
                    ' Both results start at 0, the value the check below treats as success.
                    intResultSumElec = 0

                    ' The wait form covers both mail sends and is closed before any message box is
                    ' shown.
                    SplashScreenManager.ShowForm(Me, GetType(WaitSummary))

                    ' Both summaries are always attempted; a failed technical summary does not
                    ' stop the electric one.
                    intResultSumTech = Vessel.VesselStatus.SendEmailSummary("Technical", Vessel)

                    ' The electric summary is called even when the technical summary returned an
                    ' error code.
                    intResultSumElec = Vessel.VesselStatus.SendEmailSummary("Electric", Vessel)

                    SplashScreenManager.CloseForm()

                    ' 0 is success and gets no message; 1 is an unexpected error, -1 no technical
                    ' manager address, -2 no vessel address and -3 an invalid sending address. Any
                    ' other value is ignored without a message. These messages show even in an
                    ' automatic run, unlike the synchronization messages above.
                    Select Case intResultSumTech
                        ' Here 1 is an error, unlike the step functions above, where 1 means
                        ' success.
                        Case 1
                            XtraMessageBox.Show("Summary technical - unexpected error", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ' Each negative code stands for a missing or invalid address. This method
                        ' makes no retry.
                        Case -1
                            XtraMessageBox.Show("Summary technical - no mail address technical manager", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Case -2
                            XtraMessageBox.Show("Summary technical - no mail address vessel", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Case -3
                            XtraMessageBox.Show("Summary technical - invalid mail address sending", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Select

                    ' The electric result uses the same codes and messages as the technical one,
                    ' with a different prefix. Both boxes can appear, technical first.
                    Select Case intResultSumElec
                        Case 1
                            XtraMessageBox.Show("Summary electric - unexpected error", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Case -1
                            XtraMessageBox.Show("Summary electric - no mail address technical manager", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Case -2
                            XtraMessageBox.Show("Summary electric - no mail address vessel", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Case -3
                            XtraMessageBox.Show("Summary electric - invalid mail address sending", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Select

                    ' Only with both results at 0 is the summary recorded as generated with
                    ' today's date and written back with UpdateEdit.
                    If intResultSumTech = 0 AndAlso intResultSumElec = 0 Then
                        ' IF OK => update summary status vessel status
                        Vessel.VesselStatus.IsSummaryGenerated = True
                        ' Date.Today has its time part at midnight, the same kind of value that
                        ' was compared with the due date above.
                        Vessel.VesselStatus.SummaryGeneratedDate = Date.Today
                        ' This write happens only when both sends return 0. After a partial
                        ' failure, IsSummaryGenerated and SummaryGeneratedDate keep their earlier
                        ' values.
                        Vessel.VesselStatus.UpdateEdit()
                        Vessel.VesselStatus.Refresh()
                    End If

                End If

            End If
        End If

        ' Mail synchronization leaves the button disabled and shows the last generated and loaded
        ' file names. Every other type re-enables the button and clears both labels.
        Select Case Vessel.SynchronizationType
            ' This Select reads Vessel.SynchronizationType, a different property from the
            ' Synchronizer.SyncType tested for external data.
            Case "Mail"
                ' The button is set to False again, although it was already disabled above, so for
                ' a Mail vessel it stays off after every run.
                cbtSynchronize.Enabled = False

                ' A DBSystem other than "Ship" or "Office" matches neither Case, and both file
                ' labels keep their previous text.
                Select Case Vessel.DBSystem
                    ' Example: with prefix ABC and LastUpdateGenerated 42, the label shows ABC, a
                    ' dash, NumExtender's output for "42" with width 5, then ".vuz" and the short
                    ' date in parentheses.
                    Case "Ship"
                        ' File names are VesselPrefix, a dash, the update counter passed through
                        ' NumExtender with width 5, and an extension set by side. The Ship
                        ' generates .vuz and loads .ouz, the Office generates .ouz and loads .vuz,
                        ' so each side's generated file is the other side's loaded one.
                        lblLastGenerated.Text = "Last synchronization file generated: " & Vessel.VesselPrefix & "-" & _
                                                NumExtender(Vessel.VesselStatus.LastUpdateGenerated.ToString, 5) & ".vuz (" & _
                                                Vessel.VesselStatus.LastUpdateGeneratedDate.ToShortDateString & ")"
                        ' Each label is refreshed at once, as elsewhere, because the UI thread is
                        ' still inside this method.
                        lblLastGenerated.Refresh()

                        lblLastLoaded.Text = "Last synchronization file loaded: " & Vessel.VesselPrefix & "-" & _
                                                NumExtender(Vessel.VesselStatus.LastUpdateLoaded.ToString, 5) & ".ouz (" & _
                                                Vessel.VesselStatus.LastUpdateLoadedDate.ToShortDateString & ")"
                        ' The loaded label shows LastUpdateLoaded and its date as they stand after
                        ' the most recent Refresh of the status record.
                        lblLastLoaded.Refresh()

                    ' The Office side swaps the two extensions: it generates .ouz and loads .vuz.
                    Case "Office"
                        lblLastGenerated.Text = "Last synchronization file generated: " & Vessel.VesselPrefix & "-" & _
                                                NumExtender(Vessel.VesselStatus.LastUpdateGenerated.ToString, 5) & ".ouz (" & _
                                                Vessel.VesselStatus.LastUpdateGeneratedDate.ToShortDateString & ")"
                        lblLastGenerated.Refresh()

                        lblLastLoaded.Text = "Last synchronization file loaded: " & Vessel.VesselPrefix & "-" & _
                                                NumExtender(Vessel.VesselStatus.LastUpdateLoaded.ToString, 5) & ".vuz (" & _
                                                Vessel.VesselStatus.LastUpdateLoadedDate.ToShortDateString & ")"
                        lblLastLoaded.Refresh()

                End Select

            ' Any type other than "Mail", including an empty or unknown value, re-enables the
            ' button.
            Case Else
                ' This is the only place the button is enabled again after being disabled above.
                cbtSynchronize.Enabled = True
                ' Both file labels are cleared for non-Mail types, even if an earlier Mail run
                ' filled them.
                lblLastGenerated.Text = ""
                lblLastGenerated.Refresh()
                lblLastLoaded.Text = ""
                lblLastLoaded.Refresh()
        End Select

    End Sub

#End Region

End Class
