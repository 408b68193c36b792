' Upgrades a vessel database in place and loads the user's settings from the registry. The
' 2.0-to-2.5 step walks every cargo-operation row and copies a port name from DRItems and voyage
' numbers from DRHeaders into it. The 1-to-2 step changes numeric columns to real NOT NULL in four
' stages: save each value in memory keyed by ItemStamp, zero the column, run ALTER TABLE, then
' write the saved values back. RegistryLoad runs RegistryCheck and then fills the class fields
' from a set of subkeys. Each database command gets its own connection, and most failures are
' caught and left behind without stopping the run.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports DevExpress.XtraGantt

Partial Public Class clsZALVINIA
    Implements System.IDisposable


    ''' <summary>
    ''' For each DRCargoOperation row, this finds the DRItems row whose ItemStamp equals
    ''' DRItemItemStamp and copies its PortName into OperationPlace. It then finds the DRHeaders row
    ''' whose Number equals DRNumber and copies both voyage numbers across. The two lookups are
    ''' separate, so one can fail while the other still succeeds. An empty connection string returns
    ''' False at once; otherwise the result is bConverted.
    ''' </summary>
    Private Function funConvertDatabaseFrom20To25(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean


        Dim sSQLHeaders As String = String.Empty
        Dim sSQLItems As String = String.Empty
        Dim sSQLUpdate As String = String.Empty
        Dim iCount As Integer = 0
        ' Starts as True and is never set back, so a single failed lookup or update anywhere makes
        ' the whole result False, even though later rows keep being converted.
        Dim bConverted As Boolean = True

        If nVesselConnectionString <> "" Then
            Dim sSQLVesselConnectionString As String = nVesselConnectionString
            ' The header reader keeps this connection busy until the loop ends. A second command
            ' cannot run on a connection with an open reader unless multiple active result sets
            ' are enabled, so every lookup and update below opens a new connection from the same
            ' string.
            Dim cnnVessel As New SqlConnection(sSQLVesselConnectionString)

            ' Because the voyage-number update matches on DRNumber, it runs once for each row
            ' rather than once for each report. For example, three rows with DRNumber 12 cause
            ' three identical updates of all three rows.
            sSQLHeaders = "SELECT ItemStamp, DRNumber, DRItemItemStamp FROM DRCargoOperation ORDER BY DRNumber"
            Dim cmdHeaders As New SqlCommand(sSQLHeaders, cnnVessel)

            Try
                cnnVessel.Open()
                Dim drHeaders As SqlDataReader = cmdHeaders.ExecuteReader()
                ' The form is shown modelessly, and the loop never yields to the message loop, so
                ' the explicit Refresh calls are the only way the window gets repainted during the
                ' run.
                Dim nfrmInfoConvertInfo As New frmInfoConvertInfo
                nfrmInfoConvertInfo.Text = nVesselName & " - database convertion"
                nfrmInfoConvertInfo.lblInformation.Text = "Database convertion from 2.0 to 2.5. It can take up to 60 min. Please wait."
                nfrmInfoConvertInfo.Show()
                nfrmInfoConvertInfo.Refresh()
                Do While drHeaders.Read()
                    ' Shows the count from before the current row. iCount grows only when the
                    ' OperationPlace update succeeds, so it can stay below the number of rows
                    ' read.
                    nfrmInfoConvertInfo.lblConverted.Text = iCount.ToString()
                    nfrmInfoConvertInfo.Refresh()
                    Dim cnnVesselItems As New SqlConnection(sSQLVesselConnectionString)
                    sSQLItems = "SELECT ItemStamp, PortName FROM DRItems WHERE ItemStamp=@ItemStamp"
                    Dim cmdItems As New SqlCommand(sSQLItems, cnnVesselItems)
                    cmdItems.Parameters.AddWithValue("@ItemStamp", drHeaders("DRItemItemStamp").ToString)
                    Try
                        cnnVesselItems.Open()
                        Dim drItems As SqlDataReader = cmdItems.ExecuteReader()
                        ' Only the first matching DRItems row is used. If nothing matches, the
                        ' update is skipped and iCount does not grow.
                        If drItems.Read Then
                            Dim cnnVesselUpdate As New SqlConnection(sSQLVesselConnectionString)
                            Try
                                ' The WHERE clause matches on DRItemItemStamp, not on the row
                                ' being read. Every cargo-operation row that shares this item
                                ' stamp gets the same OperationPlace each time one of them is
                                ' visited.
                                sSQLUpdate = "UPDATE DRCargoOperation SET OperationPlace=@OperationPlace WHERE DRItemItemStamp=@DRItemItemStamp"
                                cnnVesselUpdate.Open()
                                Dim cmdVesselUpdate As New SqlCommand(sSQLUpdate, cnnVesselUpdate)
                                cmdVesselUpdate.Parameters.AddWithValue("@OperationPlace", drItems("PortName").ToString)
                                cmdVesselUpdate.Parameters.AddWithValue("@DRItemItemStamp", drItems("ItemStamp").ToString)
                                cmdVesselUpdate.ExecuteNonQuery()
                                iCount += 1
                                cnnVesselUpdate.Close()
                            Catch ex As Exception
                                bConverted = False
                                cnnVesselUpdate.Close()
                            End Try
                        End If
                        cnnVesselItems.Close()
                    Catch ex As Exception
                        bConverted = False
                        cnnVesselItems.Close()
                    End Try
                    ' This second lookup runs whatever happened to the first one, so a row can get
                    ' its voyage numbers even when its port name failed.
                    Dim cnnVessel1 As New SqlConnection(sSQLVesselConnectionString)
                    ' sSQLHeaders is reused here. The outer reader's command already ran, so
                    ' changing the string has no effect on it.
                    sSQLHeaders = "SELECT Number, OwnerVoyageNumber, ChartererVoyageNumber FROM DRHeaders WHERE Number=@Number"
                    Dim cmdVessel1 As New SqlCommand(sSQLHeaders, cnnVessel1)
                    cmdVessel1.Parameters.AddWithValue("@Number", drHeaders("DRNumber").ToString)
                    Try
                        cnnVessel1.Open()
                        Dim drVessel1 As SqlDataReader = cmdVessel1.ExecuteReader()
                        If drVessel1.Read Then
                            Dim cnnVesselUpdate As New SqlConnection(sSQLVesselConnectionString)
                            Try
                                ' The values come from the DRHeaders row just read, including
                                ' Number, which equals the DRNumber that was searched for.
                                sSQLUpdate = "UPDATE DRCargoOperation SET OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber WHERE DRNumber=@DRNumber"
                                cnnVesselUpdate.Open()
                                Dim cmdVesselUpdate As New SqlCommand(sSQLUpdate, cnnVesselUpdate)
                                cmdVesselUpdate.Parameters.AddWithValue("@OwnerVoyageNumber", drVessel1("OwnerVoyageNumber").ToString)
                                cmdVesselUpdate.Parameters.AddWithValue("@ChartererVoyageNumber", drVessel1("ChartererVoyageNumber").ToString)
                                cmdVesselUpdate.Parameters.AddWithValue("@DRNumber", drVessel1("Number").ToString)
                                cmdVesselUpdate.ExecuteNonQuery()
                                cnnVesselUpdate.Close()
                            Catch ex As Exception
                                bConverted = False
                                cnnVesselUpdate.Close()
                            End Try
                        End If
                        cnnVessel1.Close()
                    Catch ex As Exception
                        bConverted = False
                        cnnVessel1.Close()
                    End Try
                Loop
                ' Runs only when the outer Try finishes normally. An exception from the header
                ' reader goes straight to the Catch below.
                nfrmInfoConvertInfo.Close()
                cnnVessel.Close()
            Catch ex As Exception
                bConverted = False
                cnnVessel.Close()
            End Try
            ' Returns False if any read or update failed, otherwise True.
            Return bConverted
        Else
            ' An empty connection string is reported as a failed conversion, and the database is
            ' not touched.
            Return False
        End If

    End Function


    ''' <summary>
    ''' Moves the Distance column of DRHeaders and ten numeric columns of DRItems to real NOT NULL.
    ''' Each value is parsed with StrToSng and kept in a SortedList keyed by ItemStamp. The column
    ''' is then set to zero, altered, and given back the parsed value. It returns False for an empty
    ''' connection string or when the DRItems read fails as a whole. Otherwise it returns True, even
    ''' if some row updates or ALTER statements failed.
    ''' </summary>
    Private Function funConvertDatabaseFrom1To2(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean

        Dim sSQLHeaders As String = ""
        Dim sSQLItems As String = ""
        Dim sSQLUpdate As String = ""
        ' Counts the successful row updates of three passes: header zeroing, header restore and
        ' item zeroing. The message box shows that total. For example, 5 headers and 20 items that
        ' all succeed display 5 + 5 + 20 = 30.
        Dim iCount As Integer = 0

        If nVesselConnectionString <> "" Then
            Dim sSQLVesselHeaders As String = nVesselConnectionString
            ' After the zeroing pass this list is the only copy of the original header distances.
            ' Nothing wraps the passes in a transaction, so those values live only in memory until
            ' the restore pass writes them back.
            Dim listHVesselDistance As New SortedList(Of String, Single)

            Dim cnnVesselH As New SqlConnection(sSQLVesselHeaders)
            sSQLHeaders = "SELECT ItemStamp, Distance FROM DRHeaders"
            Dim cmdVesselH As New SqlCommand(sSQLHeaders, cnnVesselH)
            Dim sngDistance As Single
            Try
                cnnVesselH.Open()
                Dim drVesselR As SqlDataReader = cmdVesselH.ExecuteReader()
                Do While drVesselR.Read()
                    Dim cnnVessel As New SqlConnection(sSQLVesselHeaders)
                    Try
                        ' Parsing, saving and zeroing run in that order inside one Try, so a row
                        ' is zeroed only after its parsed value is in the list. An exception from
                        ' any step leaves that row untouched.
                        sngDistance = StrToSng(drVesselR("Distance").ToString)
                        ' SortedList.Add throws on a duplicate ItemStamp. The Catch then
                        ' skips this row, so it is neither saved nor zeroed.
                        listHVesselDistance.Add(drVesselR("ItemStamp").ToString, sngDistance)
                        ' The literal '0' is sent as text and SQL Server converts it to the
                        ' column's current type.
                        sSQLUpdate = "UPDATE DRHeaders SET Distance='0' WHERE ItemStamp=@ItemStamp"
                        cnnVessel.Open()
                        Dim cmdVessel As New SqlCommand(sSQLUpdate, cnnVessel)
                        cmdVessel.Parameters.AddWithValue("@ItemStamp", drVesselR("ItemStamp").ToString)
                        cmdVessel.ExecuteNonQuery()
                        iCount += 1
                        cnnVessel.Close()
                    Catch ex As Exception
                        cnnVessel.Close()
                    End Try
                Loop
                cnnVesselH.Close()
            Catch ex As Exception
                cnnVesselH.Close()
            End Try

            Dim cnnVesselHAlter As New SqlConnection(sSQLVesselHeaders)
            ' An ALTER failure is caught and ignored. The restore pass below still runs and writes
            ' the saved Single values into the column, whatever its type is.
            sSQLHeaders = "ALTER TABLE DRHeaders ALTER COLUMN Distance real NOT NULL"
            Dim cmdVesselHAlter As New SqlCommand(sSQLHeaders, cnnVesselHAlter)
            Try
                cnnVesselHAlter.Open()
                cmdVesselHAlter.ExecuteNonQuery()
                cnnVesselHAlter.Close()
            Catch ex As Exception
                cnnVesselHAlter.Close()
            End Try

            Dim cnnVesselHSAV As New SqlConnection(sSQLVesselHeaders)
            sSQLHeaders = "SELECT ItemStamp, Distance FROM DRHeaders"
            Dim cmdVesselHSAV As New SqlCommand(sSQLHeaders, cnnVesselHSAV)
            ' One connection object for the row updates, reopened for each row and closed on both paths.
            Dim cnnVesselHUpdate As New SqlConnection(sSQLVesselHeaders)
            Try
                cnnVesselHSAV.Open()
                Dim drVesselR As SqlDataReader = cmdVesselHSAV.ExecuteReader()
                Do While drVesselR.Read()
                    ' A row not saved in the first pass was not zeroed either, so it keeps its value.
                    If Not listHVesselDistance.ContainsKey(drVesselR("ItemStamp").ToString) Then Continue Do
                    sSQLUpdate = "UPDATE DRHeaders SET Distance=@Distance WHERE ItemStamp=@ItemStamp"
                    ' The update connection is opened for a row and closed at the end of that row,
                    ' while cnnVesselHSAV stays open for the reader.
                    cnnVesselHUpdate.Open()
                    Dim cmdVessel As New SqlCommand(sSQLUpdate, cnnVesselHUpdate)
                    ' Rows whose ItemStamp was not saved in the first pass were skipped above.
                    cmdVessel.Parameters.AddWithValue("@Distance", listHVesselDistance.Item(drVesselR("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@ItemStamp", drVesselR("ItemStamp").ToString)
                    cmdVessel.ExecuteNonQuery()
                    iCount += 1
                    cnnVesselHUpdate.Close()
                Loop
                cnnVesselHSAV.Close()
            Catch ex As Exception
                ' An exception inside this loop ends the whole restore pass rather than one row.
                ' Rows after the failing one keep the zero written earlier.
                cnnVesselHUpdate.Close()
                cnnVesselHSAV.Close()
            End Try

            ' Ten parallel lists, all keyed by ItemStamp and filled in the same order for each
            ' row. A stamp is in a later list only if every earlier Add for that row succeeded.
            Dim listIVesselDistance As New SortedList(Of String, Single)
            Dim listIVesselGarbageDischarged As New SortedList(Of String, Single)
            Dim listIVesselFWSupplied As New SortedList(Of String, Single)
            Dim listIVesselFWOnBoard As New SortedList(Of String, Single)
            Dim listIVesselFreeDWT As New SortedList(Of String, Single)
            Dim listIVesselFreeVolume As New SortedList(Of String, Single)
            Dim listIVesselDraftAFT As New SortedList(Of String, Single)
            Dim listIVesselDraftFWD As New SortedList(Of String, Single)
            Dim listIVesselExtraDataCE1 As New SortedList(Of String, Single)
            Dim listIVesselExtraDataCE2 As New SortedList(Of String, Single)
            Dim cnnVesselI As New SqlConnection(sSQLVesselHeaders)
            sSQLItems = "SELECT ItemStamp, Distance, GarbageDischarged, FWSupplied, FWOnBoard, FreeDWT, FreeVolume, DraftAFT, DraftFWD, ExtraDataCE1, ExtraDataCE2 FROM DRItems"

            Dim cmdVesselI As New SqlCommand(sSQLItems, cnnVesselI)
            Dim sngsngDistance, sngGarbageDischarged, sngFWSupplied, sngFWOnBoard, sngFreeDWT, sngFreeVolume, sngDraftAFT, sngDraftFWD, sngExtraDataCE1, sngExtraDataCE2 As Single
            Try
                cnnVesselI.Open()
                Dim drVesselI As SqlDataReader = cmdVesselI.ExecuteReader()
                Do While drVesselI.Read()
                    ' Each DRItems row opens its own update connection, because cnnVesselI stays
                    ' tied up by the reader until the loop ends.
                    Dim cnnVessel As New SqlConnection(sSQLVesselHeaders)
                    Try
                        sSQLUpdate = "UPDATE DRItems SET Distance=@Distance, GarbageDischarged=@GarbageDischarged, FWSupplied=@FWSupplied, FWOnBoard=@FWOnBoard, FreeDWT=@FreeDWT, FreeVolume=@FreeVolume, DraftAFT=@DraftAFT, DraftFWD=@DraftFWD, ExtraDataCE1=@ExtraDataCE1, ExtraDataCE2=@ExtraDataCE2 WHERE ItemStamp=@ItemStamp"
                        cnnVessel.Open()
                        Dim cmdVessel As New SqlCommand(sSQLUpdate, cnnVessel)

                        sngsngDistance = StrToSng(drVesselI("Distance").ToString)
                        ' Every column is saved before the single UPDATE runs. If an Add throws
                        ' partway, the row keeps its values but the earlier lists already hold its
                        ' stamp. If ExecuteNonQuery throws, all lists hold the stamp and the
                        ' restore pass rewrites the row's unchanged values.
                        listIVesselDistance.Add(drVesselI("ItemStamp").ToString, sngsngDistance)
                        ' Each zero is passed as the string "0", so the parameter is sent as text
                        ' and SQL Server converts it to the column type.
                        cmdVessel.Parameters.AddWithValue("@Distance", "0")

                        sngGarbageDischarged = StrToSng(drVesselI("GarbageDischarged").ToString)
                        listIVesselGarbageDischarged.Add(drVesselI("ItemStamp").ToString, sngGarbageDischarged)
                        cmdVessel.Parameters.AddWithValue("@GarbageDischarged", "0")

                        sngFWSupplied = StrToSng(drVesselI("FWSupplied").ToString)
                        listIVesselFWSupplied.Add(drVesselI("ItemStamp").ToString, sngFWSupplied)
                        cmdVessel.Parameters.AddWithValue("@FWSupplied", "0")

                        sngFWOnBoard = StrToSng(drVesselI("FWOnBoard").ToString)
                        listIVesselFWOnBoard.Add(drVesselI("ItemStamp").ToString, sngFWOnBoard)
                        cmdVessel.Parameters.AddWithValue("@FWOnBoard", "0")

                        sngFreeDWT = StrToSng(drVesselI("FreeDWT").ToString)
                        listIVesselFreeDWT.Add(drVesselI("ItemStamp").ToString, sngFreeDWT)
                        cmdVessel.Parameters.AddWithValue("@FreeDWT", "0")

                        sngFreeVolume = StrToSng(drVesselI("FreeVolume").ToString)
                        listIVesselFreeVolume.Add(drVesselI("ItemStamp").ToString, sngFreeVolume)
                        cmdVessel.Parameters.AddWithValue("@FreeVolume", "0")

                        sngDraftAFT = StrToSng(drVesselI("DraftAFT").ToString)
                        listIVesselDraftAFT.Add(drVesselI("ItemStamp").ToString, sngDraftAFT)
                        cmdVessel.Parameters.AddWithValue("@DraftAFT", "0")

                        sngDraftFWD = StrToSng(drVesselI("DraftFWD").ToString)
                        listIVesselDraftFWD.Add(drVesselI("ItemStamp").ToString, sngDraftFWD)
                        cmdVessel.Parameters.AddWithValue("@DraftFWD", "0")

                        sngExtraDataCE1 = StrToSng(drVesselI("ExtraDataCE1").ToString)
                        listIVesselExtraDataCE1.Add(drVesselI("ItemStamp").ToString, sngExtraDataCE1)
                        cmdVessel.Parameters.AddWithValue("@ExtraDataCE1", "0")

                        sngExtraDataCE2 = StrToSng(drVesselI("ExtraDataCE2").ToString)
                        listIVesselExtraDataCE2.Add(drVesselI("ItemStamp").ToString, sngExtraDataCE2)
                        cmdVessel.Parameters.AddWithValue("@ExtraDataCE2", "0")

                        cmdVessel.Parameters.AddWithValue("@ItemStamp", drVesselI("ItemStamp").ToString)
                        ' One UPDATE zeroes all ten columns together, so within a row they are
                        ' either all zeroed or all left as they were.
                        cmdVessel.ExecuteNonQuery()
                        iCount += 1
                        cnnVessel.Close()
                    Catch ex As Exception
                        cnnVessel.Close()
                    End Try
                Loop
                ' Shown only when the item loop finishes. The number includes the header passes as
                ' well, so it is not a count of DRItems rows.
                DevExpress.XtraEditors.XtraMessageBox.Show(nVesselName & " - " & iCount.ToString & " - converted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cnnVesselI.Close()
            Catch ex As Exception
                cnnVesselI.Close()
                ' By this point the header passes are complete, so a False result still leaves
                ' DRHeaders converted. The ten item ALTERs and the item restore are skipped.
                Return False
            End Try

            Dim cnnVesselAlter As New SqlConnection(sSQLVesselHeaders)
            Dim sSQLAlter As String = ""
            ' Runs the ten ALTER statements in a fixed order on one connection object, opened and
            ' closed for each one. Each has its own Try, so a failed column does not stop the
            ' rest.
            For i As Integer = 1 To 10
                Select Case i
                    Case 1 : sSQLAlter = "ALTER TABLE DRItems ALTER COLUMN Distance real NOT NULL"
                    Case 2 : sSQLAlter = "ALTER TABLE DRItems ALTER COLUMN GarbageDischarged real NOT NULL"
                    Case 3 : sSQLAlter = "ALTER TABLE DRItems ALTER COLUMN FWSupplied real NOT NULL"
                    Case 4 : sSQLAlter = "ALTER TABLE DRItems ALTER COLUMN FWOnBoard real NOT NULL"
                    Case 5 : sSQLAlter = "ALTER TABLE DRItems ALTER COLUMN FreeDWT real NOT NULL"
                    Case 6 : sSQLAlter = "ALTER TABLE DRItems ALTER COLUMN FreeVolume real NOT NULL"
                    Case 7 : sSQLAlter = "ALTER TABLE DRItems ALTER COLUMN DraftAFT real NOT NULL"
                    Case 8 : sSQLAlter = "ALTER TABLE DRItems ALTER COLUMN DraftFWD real NOT NULL"
                    Case 9 : sSQLAlter = "ALTER TABLE DRItems ALTER COLUMN ExtraDataCE1 real NOT NULL"
                    Case 10 : sSQLAlter = "ALTER TABLE DRItems ALTER COLUMN ExtraDataCE2 real NOT NULL"
                End Select
                Dim cmdVesselAlter As New SqlCommand(sSQLAlter, cnnVesselAlter)
                Try
                    cnnVesselAlter.Open()
                    cmdVesselAlter.ExecuteNonQuery()
                    cnnVesselAlter.Close()
                Catch ex As Exception
                    cnnVesselAlter.Close()
                End Try
            Next


            ' Restores the item values in the same way as the header restore. An exception ends
            ' the pass, and any rows after it keep their zeroes.
            Dim cnnVesselSAV As New SqlConnection(sSQLVesselHeaders)
            Dim sSQLSAV As String = "SELECT ItemStamp, Distance, GarbageDischarged, FWSupplied, FWOnBoard, FreeDWT, FreeVolume, DraftAFT, DraftFWD, ExtraDataCE1, ExtraDataCE2 FROM DRItems"
            Dim cmdVesselSAV As New SqlCommand(sSQLSAV, cnnVesselSAV)
            Dim cnnVesselIUpdate As New SqlConnection(sSQLVesselHeaders)
            Try
                cnnVesselSAV.Open()
                Dim drVesselI As SqlDataReader = cmdVesselSAV.ExecuteReader()
                Do While drVesselI.Read()
                    ' A stamp in the last list was added to every list; a row missing from it was not zeroed.
                    If Not listIVesselExtraDataCE2.ContainsKey(drVesselI("ItemStamp").ToString) Then Continue Do
                    sSQLUpdate = "UPDATE DRItems SET Distance=@Distance, GarbageDischarged=@GarbageDischarged, FWSupplied=@FWSupplied, FWOnBoard=@FWOnBoard, FreeDWT=@FreeDWT, FreeVolume=@FreeVolume, DraftAFT=@DraftAFT, DraftFWD=@DraftFWD, ExtraDataCE1=@ExtraDataCE1, ExtraDataCE2=@ExtraDataCE2 WHERE ItemStamp=@ItemStamp"
                    ' The update connection is opened for each row and closed at the end of it, as
                    ' in the header restore.
                    cnnVesselIUpdate.Open()
                    Dim cmdVessel As New SqlCommand(sSQLUpdate, cnnVesselIUpdate)
                    ' Same rule as the header restore: rows missing from the lists were skipped above.
                    cmdVessel.Parameters.AddWithValue("@Distance", listIVesselDistance.Item(drVesselI("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@GarbageDischarged", listIVesselGarbageDischarged.Item(drVesselI("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@FWSupplied", listIVesselFWSupplied.Item(drVesselI("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@FWOnBoard", listIVesselFWOnBoard.Item(drVesselI("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@FreeDWT", listIVesselFreeDWT.Item(drVesselI("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@FreeVolume", listIVesselFreeVolume.Item(drVesselI("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@DraftAFT", listIVesselDraftAFT.Item(drVesselI("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@DraftFWD", listIVesselDraftFWD.Item(drVesselI("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@ExtraDataCE1", listIVesselExtraDataCE1.Item(drVesselI("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@ExtraDataCE2", listIVesselExtraDataCE2.Item(drVesselI("ItemStamp").ToString))
                    cmdVessel.Parameters.AddWithValue("@ItemStamp", drVesselI("ItemStamp").ToString)
                    cmdVessel.ExecuteNonQuery()
                    iCount += 1
                    cnnVesselIUpdate.Close()
                Loop
                cnnVesselSAV.Close()
            Catch ex As Exception
                cnnVesselIUpdate.Close()
                cnnVesselSAV.Close()
            End Try

            ' Reached whenever the item read succeeded, so failed ALTERs and failed restores are
            ' not reflected in the result.
            Return True
        End If
    End Function

    ''' <summary>
    ''' Loads user settings from HKEY_CURRENT_USER\Software\ZALVINIA into the fields after RegistryCheck
    ''' has run. Each GetValue default applies when that value is absent.
    ''' </summary>
    Private Sub RegistryLoad()
        Dim nRegistryKey As RegistryKey

        ' RegistryCheck runs first. The ServerSQL, Directories, ConnectionStrings, ServerFTP and
        ' ServerMySQL sections are read with OpenSubKey, which returns Nothing for a missing key,
        ' and GetValue is then called on that result. Those keys therefore have to exist by the
        ' time this method runs.
        RegistryCheck()

        ' CreateSubKey opens the key if it exists and creates it if not, so these sections are
        ' never Nothing. A newly created key has no values, and every default below then applies.
        nRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\System")
        _DBSystem = CStr(nRegistryKey.GetValue("SystemVersion", "Ship"))
        _SystemLanguage = CStr(nRegistryKey.GetValue("SystemLanguage", "Polish"))
        ' CBool and CInt convert whatever is stored. A value that cannot be converted, such as a
        ' word in place of a number, throws out of this method and the fields after it are not
        ' loaded.
        _IsTestMode = CBool(nRegistryKey.GetValue("IsTestMode", False))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\View")
        _SaveWindowsPositions = CBool(nRegistryKey.GetValue("GeneralSaveFramesPositions", True))
        _ViewLastReportColumn = CBool(nRegistryKey.GetValue("ViewLastReportColumnInComponentManager", False))
        _ViewPeriodColumn = CBool(nRegistryKey.GetValue("ViewPeriodColumnInComponentManager", False))
        _DisplayInactiveJobs = CBool(nRegistryKey.GetValue("MADisplayInactiveJobs", False))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Updates")
        _CheckForUpdates = CBool(nRegistryKey.GetValue("CheckUpdatesOnStartup", True))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ServerSQL")
        _MsSQLServer = CStr(nRegistryKey.GetValue("ServerName", ""))
        _MsSQLLogin = CStr(nRegistryKey.GetValue("Login", ""))
        ' The stored password goes through funUnCode before it is kept. The server name and login
        ' are kept exactly as stored.
        _MsSQLPassword = funUnCode(CStr(nRegistryKey.GetValue("Password", "")))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ExpiryRange")
        _ExpiryRangeFrom = CInt(nRegistryKey.GetValue("ExpiryRangeFrom", 0))
        _ExpiryRangeTo = CInt(nRegistryKey.GetValue("ExpiryRangeTo", 0))
        nRegistryKey.Close()


        nRegistryKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\Directories")
        _ZALVINIADirectory = CStr(nRegistryKey.GetValue("AppDirectory", ""))
        _HelpDirectoryLocal = CStr(nRegistryKey.GetValue("HelpDirectory", ""))
        _HelpDirectoryOnLine = CStr(nRegistryKey.GetValue("HelpDirectoryOnLine", "help.example"))
        _HelpFilesLocation = CStr(nRegistryKey.GetValue("HelpFilesLocation", "Local server"))
        _HelpFilesViewer = CStr(nRegistryKey.GetValue("HelpFilesViewer", "Help viewer"))
        _HelpLanguage = CStr(nRegistryKey.GetValue("HelpLanguage", "English"))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        ' The vessels connection string is kept only in the form funUnCode returns. The conversion
        ' functions above receive a connection string as a parameter rather than reading a field.
        _VesselsConnectionString = funUnCode(CStr(nRegistryKey.GetValue("CS_VESSELSDB", "")))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Synchronization")
        _Autosynchronization = CBool(nRegistryKey.GetValue("Autosynchronization", False))
        _AutosynchronizationMode = CStr(nRegistryKey.GetValue("AutosynchronizationMode", "Daily autosynchronization"))
        _AutosynchronizationTime = CStr(nRegistryKey.GetValue("AutosynchronizationTime", "08:00"))
        _AutosynchronizationStartTime = CStr(nRegistryKey.GetValue("AutosynchronizationStartTime", "08:00"))
        _AutosynchronizationPeriod = CInt(nRegistryKey.GetValue("AutosynchronizationPeriod", 1))
        ' Both size limits default to 150 when the value is absent.
        _DocumentEnclosureMaxSize = CInt(nRegistryKey.GetValue("DocumentEnclosureMaxSize", 150))
        _DrawingMaxSize = CInt(nRegistryKey.GetValue("DrawingMaxSize", 150))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\EventsNotification")
        _NotificationDocument = CBool(nRegistryKey.GetValue("Document", False))
        _NotificationTask = CBool(nRegistryKey.GetValue("Task", True))
        _NotificationReportToConfirm = CBool(nRegistryKey.GetValue("ReportToConfirm", True))
        _NotificationRequisitionOrder = CBool(nRegistryKey.GetValue("RequisitionOrder", True))
        _NotificationWorkOrder = CBool(nRegistryKey.GetValue("WorkOrder", True))
        _NotificationJobToReport = CBool(nRegistryKey.GetValue("JobToReport", True))
        _NotificationTransferToReport = CBool(nRegistryKey.GetValue("TransferToReport", True))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Edition")
        ' The value goes through funUnCode like the other protected entries, and the field keeps
        ' what it returns.
        _ValidityEdit = funUnCode(CStr(nRegistryKey.GetValue("ValidityEdit", "")))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\MachineName")
        _DongleNumber = funUnCode(CStr(nRegistryKey.GetValue("DongleNumber", "")))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Orders")
        ' The default currency is used as stored; it is not passed through funUnCode.
        _DefaultCurrency = CStr(nRegistryKey.GetValue("DefaultCurrency", "USD"))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\CII")
        _ExcludeOffHire = CBool(nRegistryKey.GetValue("ExcludeOffHire", False))
        _ApplyIceClassCFactor = CBool(nRegistryKey.GetValue("ApplyIceClassCFactor", False))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ServerFTP")
        ' Every FTP value passes through funUnCode, including the plain defaults used when a value
        ' is absent, such as the two root paths.
        _FTPServer = funUnCode(CStr(nRegistryKey.GetValue("ServerName", "")))
        _FTPLogin = funUnCode(CStr(nRegistryKey.GetValue("Login", "")))
        _FTPPassword = funUnCode(CStr(nRegistryKey.GetValue("Password", "")))
        _UsersRoot = funUnCode(CStr(nRegistryKey.GetValue("UsersRoot", "/USERS/")))
        _UpgradeRoot = funUnCode(CStr(nRegistryKey.GetValue("UpgradeRoot", "/UPGRADE/")))
        nRegistryKey.Close()

        nRegistryKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ServerMySQL")
        _MySQLServer = funUnCode(CStr(nRegistryKey.GetValue("ServerName", "")))
        _MySQLLogin = funUnCode(CStr(nRegistryKey.GetValue("Login", "")))
        _MySQLPassword = funUnCode(CStr(nRegistryKey.GetValue("Password", "")))
        ' The port and timeout defaults are also passed through funUnCode, so the fields hold
        ' whatever funUnCode returns for them, not the literal defaults.
        _MySQLPort = funUnCode(CStr(nRegistryKey.GetValue("Port", "3306")))
        _MySQLTimeOut = funUnCode(CStr(nRegistryKey.GetValue("TimeOut", "30")))
        _MySQLUsersDatabase = funUnCode(CStr(nRegistryKey.GetValue("Users", "vousers")))
        nRegistryKey.Close()

        ' The MySQL string is built only when a server is set. For example, decoded values server
        ' S, login L, password P, timeout T, port N and database D give
        ' Server=S;uid=L;pwd=P;charset=utf8;connectiontimeout=T;port=N;database=D. An empty
        ' timeout, port or database only drops that part.
        If _MySQLServer <> "" Then
            _VoyagerdataConnectionString = "Server=" & _MySQLServer & ";uid=" & _MySQLLogin & ";pwd=" & _MySQLPassword & ";charset=utf8"
            If _MySQLTimeOut <> "" Then _VoyagerdataConnectionString = _VoyagerdataConnectionString & ";connectiontimeout=" & _MySQLTimeOut
            If _MySQLPort <> "" Then _VoyagerdataConnectionString = _VoyagerdataConnectionString & ";port=" & _MySQLPort
            If _MySQLUsersDatabase <> "" Then _VoyagerdataConnectionString = _VoyagerdataConnectionString & ";database=" & _MySQLUsersDatabase
        Else
            ' An empty server clears the string, replacing any value the field held before.
            _VoyagerdataConnectionString = ""
        End If

    End Sub

End Class
