' Synchronizes address and unit reference data between the vessel's local database and a MySQL
' shore database, and also runs the dialog's synchronize, cancel and permission setup. Each sync
' function loads both sides and copies across any record whose ItemStamp the other side lacks. For
' records with matching stamps, it copies field values from whichever side has the later
' DateModified and saves only the records that changed. The four stages run in a fixed order, each
' in its own Try block, so a failure in one stage still lets the next one run. The synchronize
' button first gathers the script files of pending archive-export commands into ArchiveFilesList,
' marks those commands executed, and then calls SynchronizeVessel.
Partial Public Class dlgSynchronizer
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Buttons Clik SUB"
    ''' <summary>
    ''' Collects the script file names of every pending archive-export remote command and marks each
    ''' command executed, so the vessel synchronization that follows can see the gathered file list.
    ''' </summary>
    Private Sub cbtSynchronize_Click(sender As Object, e As EventArgs) Handles cbtSynchronize.Click

        Dim scriptList As New ArrayList
        ' Loads the remote commands of this named type from the vessel database; how the True
        ' argument filters them is decided inside clsRCRemoteCommandList.
        Dim archiveList As New clsRCRemoteCommandList("Synchronize archive export data", True, Vessel.DatabaseConnectionString)
        If archiveList.Count <> 0 Then
            For i = 0 To archiveList.Count - 1
                Dim archiveFiles As New ArrayList
                ' CommandScriptFile can hold several file names joined by "#"; for example
                ' "a.sql#b.sql" splits into two entries, which are added one by one below.
                archiveFiles = ParseStringToArray(archiveList(i).CommandScriptFile, "#")
                For i1 = 0 To archiveFiles.Count - 1
                    ' The Contains check keeps scriptList free of duplicates, so a file named by
                    ' two commands is listed once, in the order it was first seen.
                    If Not scriptList.Contains(archiveFiles(i1).ToString) Then scriptList.Add(archiveFiles(i1).ToString)
                Next
                ' The command is stamped "Executed" and saved inside this loop, before
                ' SynchronizeVessel runs, so it stays marked even if the later synchronization
                ' throws.
                archiveList(i).CommandStation = "Executed"
                archiveList(i).UpdateEdit(False, "")
            Next
            ' ArchiveFilesList is replaced only when at least one command exists; with no commands
            ' it keeps whatever value it already held.
            ArchiveFilesList = scriptList
        End If

        ' SynchronizeVessel runs whether or not any archive commands were found.
        SynchronizeVessel()

    End Sub

#End Region

    ''' <summary>
    ''' Each button is checked only while it is still enabled, so an access rule can switch a button
    ''' off but never switch on one that other code has disabled.
    ''' </summary>
    Private Sub procSetUpButtons()
        If cbtClearExportData.Enabled = True Then
            ' The permission key is the form name plus a control name, checked against the current
            ' user's access level in the vessels database.
            cbtClearExportData.Enabled = GetAccessGranted("dlgSynchronizer", "cbtClearExportData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtSyncExternal.Enabled = True Then
            ' This lookup uses the key "cbtSychronizeExternalData" rather than the button's own
            ' name, so the access-rights entry must be stored under exactly that spelling.
            cbtSyncExternal.Enabled = GetAccessGranted("dlgSynchronizer", "cbtSychronizeExternalData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtNonSyncData.Enabled = True Then
            cbtNonSyncData.Enabled = GetAccessGranted("dlgSynchronizer", "cbtNonSyncData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtSyncArchive.Enabled = True Then
            cbtSyncArchive.Enabled = GetAccessGranted("dlgSynchronizer", "cbtSyncArchive", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

#Region "RecipientsEdit DATA GRID"
    ''' <summary>
    ''' Closes the dialog with no synchronization and no confirmation.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "External data sync VESSEL - shore server MySQL (web server)"
    ''' <summary>
    ''' Returns 1 when all four stages finish without an exception. Otherwise it returns -30, -40,
    ''' -50 or -60 for the last stage that threw, because a later failing stage overwrites an
    ''' earlier code.
    ''' </summary>
    Private Function funSynchronizeExternalDataADDRESSES() As Integer
        Dim serverList As clsMAAddressList = New clsMAAddressList()
        Dim voyagerDataList As clsMAAddressMySQLList = New clsMAAddressMySQLList
        Dim result As Integer = 1
        Dim eventSource As String = ""
        ' The start time is stored as the long time plus milliseconds with a trailing separator;
        ' the end time is appended just before the function returns.
        eventSource = eventSource + Now.ToLongTimeString + ":" + Now.Millisecond.ToString + " - "

        lblSynchronizeExternalData.Text = "Synchronize external data addresses...please wait"
        picSyncStatusExternalData.Image = My.Resources.WaitAnim_32_1

        ' Refresh repaints the label and the wait animation at once, because the synchronization
        ' below runs inside this same call and would otherwise block painting until the call
        ' returns.
        lblSynchronizeExternalData.Refresh()
        picSyncStatusExternalData.Refresh()

        ' If the MySQL connection test fails, voyagerDataList stays the empty list created at its
        ' declaration. Stage one then copies nothing, and stage two treats every ship address as
        ' missing on the MySQL side.
        If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
            voyagerDataList = New clsMAAddressMySQLList(frmZALVINIA.ZALVINIA.VoyagerdataConnectionString)
        End If

        ' The test is on frmZALVINIA.ZALVINIA.VesselsConnectionString, but the list is loaded from
        ' Vessel.DatabaseConnectionString. With an empty test string the ship list stays empty.
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            serverList = New clsMAAddressList(True, True, Vessel.DatabaseConnectionString)
        End If

        ' Stage one inserts into the ship database every MySQL address whose ItemStamp the ship
        ' side does not have yet.
        Try

            'Muss delete Kontrolliruetsia dva pat, 1 vo Brod 2 vo Web
            For i = 0 To voyagerDataList.Count - 1
                ' ItemStamp is the only key that links a ship record to a MySQL record, and this
                ' existence check uses nothing else.
                If serverList.IsItemStamp(voyagerDataList(i).ItemStamp, Vessel.DatabaseConnectionString) = False Then
                    ' The new address is bound to the vessel database, so UpdateNew below writes
                    ' it there.
                    Dim itm As New clsMAAddress(Vessel.DatabaseConnectionString, True)
                    Dim localUpdateResult As Integer = 0

                    With itm
                        .ItemStamp = voyagerDataList(i).ItemStamp
                        .IsDeleted = voyagerDataList(i).IsDeleted
                        .VOYAddressNumber = voyagerDataList(i).VOYAddressNumber
                        .CRMAddressNumber = voyagerDataList(i).CRMAddressNumber
                        .VATNumber = voyagerDataList(i).VATNumber
                        .AddressTitle = voyagerDataList(i).AddressTitle
                        .IsAgent = voyagerDataList(i).IsAgent
                        .IsDeliveryAddress = voyagerDataList(i).IsDeliveryAddress
                        .IsInvoicingAddress = voyagerDataList(i).IsInvoicingAddress
                        .IsManufacturer = voyagerDataList(i).IsManufacturer
                        .IsTechnicalManager = voyagerDataList(i).IsTechnicalManager
                        .IsVendor = voyagerDataList(i).IsVendor
                        .AddressCountry = voyagerDataList(i).AddressCountry
                        .AddressLine = voyagerDataList(i).AddressLine
                        .ContactPerson = voyagerDataList(i).ContactPerson
                        .ContactPhone = voyagerDataList(i).ContactPhone
                        .ContactMobile = voyagerDataList(i).ContactMobile
                        .ContactFax = voyagerDataList(i).ContactFax
                        .ContactEmail = voyagerDataList(i).ContactEmail
                        .DateModified = voyagerDataList(i).DateModified

                        ' Only "Mail" and "FTP" save the record; here Mail passes True and FTP
                        ' passes False as the first argument. Any other SynchronizationType leaves
                        ' localUpdateResult at 0, so the address is neither stored nor added.
                        Select Case Vessel.SynchronizationType
                            Case "Mail"
                                localUpdateResult = .UpdateNew(True, False, "")
                            Case "FTP"
                                localUpdateResult = .UpdateNew(False, False, "")
                        End Select

                        ' Adding only successful inserts keeps serverList matching what was
                        ' written. Because the same record already sits in voyagerDataList, stage
                        ' two will not push it back to MySQL.
                        If localUpdateResult = 1 Then
                            serverList.Add(itm)
                        End If
                    End With
                End If
            Next
        Catch ex As Exception
            ' An exception stops the rest of stage one, but stage two still runs using whatever
            ' records were added before the failure.
            result = -30
        End Try

        Try

            ' Stage two mirrors stage one: every ship address whose stamp is missing from MySQL,
            ' including ones inserted in stage one, is checked and written to MySQL.
            For i = 0 To serverList.Count - 1
                If voyagerDataList.IsItemStamp(serverList(i).ItemStamp) = False Then
                    Dim itm As New clsMAAddressMySQL(frmZALVINIA.ZALVINIA.VoyagerdataConnectionString)

                    With itm
                        .ItemStamp = serverList(i).ItemStamp
                        .IsDeleted = serverList(i).IsDeleted
                        .VOYAddressNumber = serverList(i).VOYAddressNumber
                        .CRMAddressNumber = serverList(i).CRMAddressNumber
                        .VATNumber = serverList(i).VATNumber
                        .AddressTitle = serverList(i).AddressTitle
                        .IsAgent = serverList(i).IsAgent
                        .IsDeliveryAddress = serverList(i).IsDeliveryAddress
                        .IsInvoicingAddress = serverList(i).IsInvoicingAddress
                        .IsManufacturer = serverList(i).IsManufacturer
                        .IsTechnicalManager = serverList(i).IsTechnicalManager
                        .IsVendor = serverList(i).IsVendor
                        .AddressCountry = serverList(i).AddressCountry
                        .AddressLine = serverList(i).AddressLine
                        .ContactPerson = serverList(i).ContactPerson
                        .ContactPhone = serverList(i).ContactPhone
                        .ContactMobile = serverList(i).ContactMobile
                        .ContactFax = serverList(i).ContactFax
                        .ContactEmail = serverList(i).ContactEmail
                        .DateModified = serverList(i).DateModified

                        ' UpdateNew returns 1 on success; only then is the record added to
                        ' voyagerDataList, so stages three and four compare it against the ship
                        ' copy.
                        If .UpdateNew(False, "") = 1 Then
                            voyagerDataList.Add(itm)
                        End If
                    End With
                End If
            Next
        Catch ex As Exception
            ' Any exception ends stage two early; the comparison stages still run on both lists as
            ' they stand.
            result = -40
        End Try

        Try
            For i = 0 To serverList.Count - 1
                For k = 0 To voyagerDataList.Count - 1
                    ' Stage three: for each pair with the same stamp where the MySQL copy is
                    ' newer, the ship copy takes the MySQL values. For example, a ship copy from
                    ' 10:00 and a MySQL copy from 11:00 update the ship side, while equal dates
                    ' leave both sides alone in stages three and four.
                    If serverList(i).ItemStamp = voyagerDataList(k).ItemStamp AndAlso serverList(i).DateModified < voyagerDataList(k).DateModified Then
                        Dim initUpdate As Boolean = False
                        Dim initDelete As Boolean = False

                        ' A change of IsDeleted is tracked apart from the other fields, so it
                        ' triggers UpdateDelete instead of UpdateEdit.
                        If serverList(i).IsDeleted <> voyagerDataList(k).IsDeleted Then
                            serverList(i).IsDeleted = voyagerDataList(k).IsDeleted
                            initDelete = True
                        End If
                        If serverList(i).VOYAddressNumber <> voyagerDataList(k).VOYAddressNumber Then
                            serverList(i).VOYAddressNumber = voyagerDataList(k).VOYAddressNumber
                            initUpdate = True
                        End If
                        If serverList(i).CRMAddressNumber <> voyagerDataList(k).CRMAddressNumber Then
                            serverList(i).CRMAddressNumber = voyagerDataList(k).CRMAddressNumber
                            initUpdate = True
                        End If
                        If serverList(i).VATNumber <> voyagerDataList(k).VATNumber Then
                            serverList(i).VATNumber = voyagerDataList(k).VATNumber
                            initUpdate = True
                        End If
                        If serverList(i).AddressTitle <> voyagerDataList(k).AddressTitle Then
                            serverList(i).AddressTitle = voyagerDataList(k).AddressTitle
                            initUpdate = True
                        End If
                        If serverList(i).IsAgent <> voyagerDataList(k).IsAgent Then
                            serverList(i).IsAgent = voyagerDataList(k).IsAgent
                            initUpdate = True
                        End If
                        If serverList(i).IsDeliveryAddress <> voyagerDataList(k).IsDeliveryAddress Then
                            serverList(i).IsDeliveryAddress = voyagerDataList(k).IsDeliveryAddress
                            initUpdate = True
                        End If
                        If serverList(i).IsInvoicingAddress <> voyagerDataList(k).IsInvoicingAddress Then
                            serverList(i).IsInvoicingAddress = voyagerDataList(k).IsInvoicingAddress
                            initUpdate = True
                        End If
                        If serverList(i).IsManufacturer <> voyagerDataList(k).IsManufacturer Then
                            serverList(i).IsManufacturer = voyagerDataList(k).IsManufacturer
                            initUpdate = True
                        End If
                        If serverList(i).IsTechnicalManager <> voyagerDataList(k).IsTechnicalManager Then
                            serverList(i).IsTechnicalManager = voyagerDataList(k).IsTechnicalManager
                            initUpdate = True
                        End If
                        If serverList(i).IsVendor <> voyagerDataList(k).IsVendor Then
                            serverList(i).IsVendor = voyagerDataList(k).IsVendor
                            initUpdate = True
                        End If
                        If serverList(i).AddressCountry <> voyagerDataList(k).AddressCountry Then
                            serverList(i).AddressCountry = voyagerDataList(k).AddressCountry
                            initUpdate = True
                        End If
                        If serverList(i).AddressLine <> voyagerDataList(k).AddressLine Then
                            serverList(i).AddressLine = voyagerDataList(k).AddressLine
                            initUpdate = True
                        End If
                        If serverList(i).ContactPerson <> voyagerDataList(k).ContactPerson Then
                            serverList(i).ContactPerson = voyagerDataList(k).ContactPerson
                            initUpdate = True
                        End If
                        If serverList(i).ContactPhone <> voyagerDataList(k).ContactPhone Then
                            serverList(i).ContactPhone = voyagerDataList(k).ContactPhone
                            initUpdate = True
                        End If
                        If serverList(i).ContactMobile <> voyagerDataList(k).ContactMobile Then
                            serverList(i).ContactMobile = voyagerDataList(k).ContactMobile
                            initUpdate = True
                        End If
                        If serverList(i).ContactFax <> voyagerDataList(k).ContactFax Then
                            serverList(i).ContactFax = voyagerDataList(k).ContactFax
                            initUpdate = True
                        End If
                        If serverList(i).ContactEmail <> voyagerDataList(k).ContactEmail Then
                            serverList(i).ContactEmail = voyagerDataList(k).ContactEmail
                            initUpdate = True
                        End If

                        ' DateModified is copied even when no field differed, but it is saved only
                        ' if an edit or a delete is written below.
                        serverList(i).DateModified = voyagerDataList(k).DateModified

                        ' When both the fields and IsDeleted changed, the edit is written first
                        ' and the delete second; as in stage one, only Mail and FTP write
                        ' anything.
                        If initUpdate = True Then
                            Select Case Vessel.SynchronizationType
                                Case "Mail"
                                    serverList(i).UpdateEdit(True, False, "")
                                Case "FTP"
                                    serverList(i).UpdateEdit(False, False, "")
                            End Select
                        End If

                        If initDelete = True Then
                            Select Case Vessel.SynchronizationType
                                Case "Mail"
                                    serverList(i).UpdateDelete(True, False, "")
                                Case "FTP"
                                    serverList(i).UpdateDelete(False, False, "")
                            End Select
                        End If

                        ' Exit For stops at the first MySQL record with this stamp, so any later
                        ' record sharing the stamp is not compared.
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            ' Any exception ends stage three early, and stage four still runs.
            result = -50
        End Try

        Try
            ' Stage four mirrors stage three, pushing ship values to MySQL copies that are older.
            ' Ship copies updated in stage three now carry the MySQL DateModified, so those pairs
            ' compare as equal here and are not written back.
            For i = 0 To voyagerDataList.Count - 1
                For k = 0 To serverList.Count - 1
                    If voyagerDataList(i).ItemStamp = serverList(k).ItemStamp AndAlso voyagerDataList(i).DateModified < serverList(k).DateModified Then
                        Dim initUpdate As Boolean = False
                        Dim initDelete As Boolean = False

                        If voyagerDataList(i).IsDeleted <> serverList(k).IsDeleted Then
                            voyagerDataList(i).IsDeleted = serverList(k).IsDeleted
                            initDelete = True
                        End If
                        If voyagerDataList(i).VOYAddressNumber <> serverList(k).VOYAddressNumber Then
                            voyagerDataList(i).VOYAddressNumber = serverList(k).VOYAddressNumber
                            initUpdate = True
                        End If
                        If voyagerDataList(i).CRMAddressNumber <> serverList(k).CRMAddressNumber Then
                            voyagerDataList(i).CRMAddressNumber = serverList(k).CRMAddressNumber
                            initUpdate = True
                        End If
                        If voyagerDataList(i).VATNumber <> serverList(k).VATNumber Then
                            voyagerDataList(i).VATNumber = serverList(k).VATNumber
                            initUpdate = True
                        End If
                        If voyagerDataList(i).AddressTitle <> serverList(k).AddressTitle Then
                            voyagerDataList(i).AddressTitle = serverList(k).AddressTitle
                            initUpdate = True
                        End If
                        If voyagerDataList(i).IsAgent <> serverList(k).IsAgent Then
                            voyagerDataList(i).IsAgent = serverList(k).IsAgent
                            initUpdate = True
                        End If
                        If voyagerDataList(i).IsDeliveryAddress <> serverList(k).IsDeliveryAddress Then
                            voyagerDataList(i).IsDeliveryAddress = serverList(k).IsDeliveryAddress
                            initUpdate = True
                        End If
                        If voyagerDataList(i).IsInvoicingAddress <> serverList(k).IsInvoicingAddress Then
                            voyagerDataList(i).IsInvoicingAddress = serverList(k).IsInvoicingAddress
                            initUpdate = True
                        End If
                        If voyagerDataList(i).IsManufacturer <> serverList(k).IsManufacturer Then
                            voyagerDataList(i).IsManufacturer = serverList(k).IsManufacturer
                            initUpdate = True
                        End If
                        If voyagerDataList(i).IsTechnicalManager <> serverList(k).IsTechnicalManager Then
                            voyagerDataList(i).IsTechnicalManager = serverList(k).IsTechnicalManager
                            initUpdate = True
                        End If
                        If voyagerDataList(i).IsVendor <> serverList(k).IsVendor Then
                            voyagerDataList(i).IsVendor = serverList(k).IsVendor
                            initUpdate = True
                        End If
                        If voyagerDataList(i).AddressCountry <> serverList(k).AddressCountry Then
                            voyagerDataList(i).AddressCountry = serverList(k).AddressCountry
                            initUpdate = True
                        End If
                        If voyagerDataList(i).AddressLine <> serverList(k).AddressLine Then
                            voyagerDataList(i).AddressLine = serverList(k).AddressLine
                            initUpdate = True
                        End If
                        If voyagerDataList(i).ContactPerson <> serverList(k).ContactPerson Then
                            voyagerDataList(i).ContactPerson = serverList(k).ContactPerson
                            initUpdate = True
                        End If
                        If voyagerDataList(i).ContactPhone <> serverList(k).ContactPhone Then
                            voyagerDataList(i).ContactPhone = serverList(k).ContactPhone
                            initUpdate = True
                        End If
                        If voyagerDataList(i).ContactMobile <> serverList(k).ContactMobile Then
                            voyagerDataList(i).ContactMobile = serverList(k).ContactMobile
                            initUpdate = True
                        End If
                        If voyagerDataList(i).ContactFax <> serverList(k).ContactFax Then
                            voyagerDataList(i).ContactFax = serverList(k).ContactFax
                            initUpdate = True
                        End If
                        If voyagerDataList(i).ContactEmail <> serverList(k).ContactEmail Then
                            voyagerDataList(i).ContactEmail = serverList(k).ContactEmail
                            initUpdate = True
                        End If

                        voyagerDataList(i).DateModified = serverList(k).DateModified

                        If initUpdate = True Then
                            ' MySQL writes take no Mail or FTP choice; the same False argument is
                            ' passed whatever the SynchronizationType.
                            voyagerDataList(i).UpdateEdit(False, "")
                        End If

                        If initDelete = True Then
                            voyagerDataList(i).UpdateDelete(False, "")
                        End If

                        ' As in stage three, only the first ship record with a matching stamp is
                        ' used.
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            ' Because this is the last stage, -60 wins over any earlier code when stage four
            ' throws.
            result = -60
        End Try

        ' The end time is appended to eventSource after the start time and separator.
        eventSource = eventSource + Now.ToLongTimeString + ":" + Now.Millisecond.ToString


        Return result
    End Function
    ''' <summary>
    ''' Runs the same four-stage exchange for units, comparing title, English title, description and
    ''' the deleted flag, and uses the same return codes as the address sync.
    ''' </summary>
    Private Function funSynchronizeExternalDataUNITS() As Integer
        Dim serverList As clsMAUnitList = New clsMAUnitList()
        Dim voyagerDataList As clsMAUnitMySQLList = New clsMAUnitMySQLList
        Dim result As Integer = 1
        Dim eventSource As String = ""
        eventSource = eventSource + Now.ToLongTimeString + ":" + Now.Millisecond.ToString + " - "

        lblSynchronizeExternalData.Text = "Synchronize external data units...please wait"
        picSyncStatusExternalData.Image = My.Resources.WaitAnim_32_1

        lblSynchronizeExternalData.Refresh()
        picSyncStatusExternalData.Refresh()

        If frmZALVINIA.ZALVINIA.TestConnectionMySQL = True Then
            voyagerDataList = New clsMAUnitMySQLList(frmZALVINIA.ZALVINIA.VoyagerdataConnectionString)
        End If

        ' The condition checks frmZALVINIA.ZALVINIA.VesselsConnectionString, while the list itself is built
        ' from the Vessel's two connection strings.
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then serverList = New clsMAUnitList(True, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

        Try

            'Mora delete da se kontrolira 1 vo Brod 2 vo Web
            For i = 0 To voyagerDataList.Count - 1
                ' Unlike the address sync, the existence check passes
                ' Vessel.VesselsConnectionString, and the new unit is built with both the database
                ' and vessels connection strings.
                If serverList.IsItemStamp(voyagerDataList(i).ItemStamp, Vessel.VesselsConnectionString) = False Then
                    Dim itm As New clsMAUnit(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
                    Dim localUpdateResult As Integer = 0

                    With itm
                        .ItemStamp = voyagerDataList(i).ItemStamp
                        .IsDeleted = voyagerDataList(i).IsDeleted
                        .UnitTitle = voyagerDataList(i).UnitTitle
                        .UnitTitleEng = voyagerDataList(i).UnitTitleEng
                        .UnitDescription = voyagerDataList(i).UnitDescription
                        .DateModified = voyagerDataList(i).DateModified

                        ' For units, Mail passes False and FTP passes True as the first argument.
                        ' Any other SynchronizationType leaves localUpdateResult at 0, so nothing
                        ' is stored.
                        Select Case Vessel.SynchronizationType
                            Case "Mail"
                                localUpdateResult = .UpdateNew(False, False, "")
                            Case "FTP"
                                localUpdateResult = .UpdateNew(True, False, "")
                        End Select

                        ' Only units that were saved are added to serverList, which stops stage
                        ' two from sending them back to MySQL.
                        If localUpdateResult = 1 Then
                            serverList.Add(itm)
                        End If
                    End With
                End If
            Next
        Catch ex As Exception
            result = -30
        End Try

        Try

            For i = 0 To serverList.Count - 1
                ' Any ship unit whose stamp MySQL lacks is created on the MySQL side using the
                ' voyager connection string.
                If voyagerDataList.IsItemStamp(serverList(i).ItemStamp) = False Then
                    Dim itm As New clsMAUnitMySQL(frmZALVINIA.ZALVINIA.VoyagerdataConnectionString)

                    With itm
                        .ItemStamp = serverList(i).ItemStamp
                        .IsDeleted = serverList(i).IsDeleted
                        .UnitTitle = serverList(i).UnitTitle
                        .UnitTitleEng = serverList(i).UnitTitleEng
                        .UnitDescription = serverList(i).UnitDescription
                        .DateModified = serverList(i).DateModified

                        ' A result of 1 means the insert succeeded; the unit then joins
                        ' voyagerDataList so that the comparison stages include it.
                        If .UpdateNew(False, "") = 1 Then
                            voyagerDataList.Add(itm)
                        End If
                    End With
                End If
            Next
        Catch ex As Exception
            result = -40
        End Try

        Try
            For i = 0 To serverList.Count - 1
                For k = 0 To voyagerDataList.Count - 1
                    ' When the MySQL unit is newer, the ship unit takes its values; the first
                    ' matching stamp ends the inner search.
                    If serverList(i).ItemStamp = voyagerDataList(k).ItemStamp AndAlso serverList(i).DateModified < voyagerDataList(k).DateModified Then
                        Dim initUpdate As Boolean = False
                        Dim initDelete As Boolean = False

                        If serverList(i).IsDeleted <> voyagerDataList(k).IsDeleted Then
                            serverList(i).IsDeleted = voyagerDataList(k).IsDeleted
                            initDelete = True
                        End If
                        If serverList(i).UnitTitle <> voyagerDataList(k).UnitTitle Then
                            serverList(i).UnitTitle = voyagerDataList(k).UnitTitle
                            initUpdate = True
                        End If
                        If serverList(i).UnitTitleEng <> voyagerDataList(k).UnitTitleEng Then
                            serverList(i).UnitTitleEng = voyagerDataList(k).UnitTitleEng
                            initUpdate = True
                        End If
                        If serverList(i).UnitDescription <> voyagerDataList(k).UnitDescription Then
                            serverList(i).UnitDescription = voyagerDataList(k).UnitDescription
                            initUpdate = True
                        End If
                        ' The newer DateModified is copied over unconditionally, and it stays in
                        ' memory unless an edit or a delete is written.
                        serverList(i).DateModified = voyagerDataList(k).DateModified

                        If initUpdate = True Then
                            ' The edit and delete writes use the same Mail and FTP flag mapping as
                            ' the insert above; any other type writes nothing.
                            Select Case Vessel.SynchronizationType
                                Case "Mail"
                                    serverList(i).UpdateEdit(False, False, "")
                                Case "FTP"
                                    serverList(i).UpdateEdit(True, False, "")
                            End Select
                        End If

                        If initDelete = True Then
                            Select Case Vessel.SynchronizationType
                                Case "Mail"
                                    serverList(i).UpdateDelete(False, False, "")
                                Case "FTP"
                                    serverList(i).UpdateDelete(True, False, "")
                            End Select
                        End If

                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            result = -50
        End Try

        Try
            For i = 0 To voyagerDataList.Count - 1
                For k = 0 To serverList.Count - 1
                    ' When the ship unit is newer, the MySQL unit is overwritten. Units already
                    ' pulled in stage three now have equal dates and are skipped.
                    If voyagerDataList(i).ItemStamp = serverList(k).ItemStamp AndAlso voyagerDataList(i).DateModified < serverList(k).DateModified Then
                        Dim initUpdate As Boolean = False
                        Dim initDelete As Boolean = False

                        If voyagerDataList(i).IsDeleted <> serverList(k).IsDeleted Then
                            voyagerDataList(i).IsDeleted = serverList(k).IsDeleted
                            initDelete = True
                        End If
                        If voyagerDataList(i).UnitTitle <> serverList(k).UnitTitle Then
                            voyagerDataList(i).UnitTitle = serverList(k).UnitTitle
                            initUpdate = True
                        End If
                        If voyagerDataList(i).UnitTitleEng <> serverList(k).UnitTitleEng Then
                            voyagerDataList(i).UnitTitleEng = serverList(k).UnitTitleEng
                            initUpdate = True
                        End If
                        If voyagerDataList(i).UnitDescription <> serverList(k).UnitDescription Then
                            voyagerDataList(i).UnitDescription = serverList(k).UnitDescription
                            initUpdate = True
                        End If
                        voyagerDataList(i).DateModified = serverList(k).DateModified

                        If initUpdate = True Then
                            ' MySQL edits and deletes always pass False, whatever the
                            ' synchronization type.
                            voyagerDataList(i).UpdateEdit(False, "")
                        End If

                        If initDelete = True Then
                            voyagerDataList(i).UpdateDelete(False, "")
                        End If

                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            ' A failure here overwrites any earlier error code with -60.
            result = -60
        End Try

        eventSource = eventSource + Now.ToLongTimeString + ":" + Now.Millisecond.ToString

        ' Returns 1 only if none of the four stages raised an exception.
        Return result
    End Function
#End Region

End Class
