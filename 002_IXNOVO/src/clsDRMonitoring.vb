' Holds one monitoring record, keyed by a GUID text stamp, and reads and writes it as a row of the
' DRMonitoring SQL Server table. An object is built in one of three ways: from a type name, from a
' numeric monitoring code, or by loading an existing row by its stamp. When built from a code, the
' first digit of the code sets the type and solved state, and GetMonitoringDescription supplies
' the text. UpdateNew, UpdateEdit, UpdateDelete and UpdateUnDelete each open their own connection
' and first check whether a row with ItemStamp exists. They then insert or update that row and
' pass the stamp with an action letter to clsExportLogger. Deletion only sets a flag on the row,
' and database errors appear in a DevExpress message box instead of being thrown.
Imports DevExpress
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' No connection or reader outlives a single method call, because every database method opens and
''' closes its own SqlConnection. Dispose therefore has nothing to release beyond setting its flag.
''' </summary>
Public Class clsDRMonitoring : Implements IDisposable

    ''' <summary>
    ''' Primary lookup key for the row (DRM_ItemStamp). It is a new GUID string unless the third
    ''' constructor finds an existing row with the stamp it was given.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' True until a row with this stamp has been read from the database or written to it with
    ''' exactly one row affected.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' Soft-delete flag stored in DRM_IsDeleted. It is changed only by UpdateDelete and
    ''' UpdateUnDelete, because UpdateEdit leaves that column out of its SET list.
    ''' </summary>
    Public Property IsDeleted As Boolean
    Public Property DRNumber As String
    Public Property DRElementNumber As Integer
    ''' <summary>
    ''' Numeric monitoring code. Its first digit decides MonitoringType in the second constructor,
    ''' and GetMonitoringDescription maps it to text.
    ''' </summary>
    Public Property MonitoringNumber As Integer
    ''' <summary>
    ''' One-letter type code: "E", "M" or "I". Every constructor path that has no better information
    ''' falls back to "I".
    ''' </summary>
    Public Property MonitoringType As String
    Public Property MonitoringDetails As String
    Public Property MonitoringIncharged As String
    ''' <summary>
    ''' Error and message entries start unsolved (False), while information entries and unknown
    ''' types start solved (True).
    ''' </summary>
    Public Property MonitoringSolved As Boolean
    ''' <summary>
    ''' Every database method returns -4 without touching the database when this is empty. In Visual
    ''' Basic a Nothing string also compares equal to "", so an unset value takes the same path.
    ''' </summary>
    Public Property ConnectionString As String

#Disable Warning CA1816 ' Dispose methods should call SuppressFinalize
    ''' <summary>
    ''' Set by the first Dispose call so that repeated calls are harmless.
    ''' </summary>
    Private disposedValue As Boolean

    ''' <summary>
    ''' The disposing argument is not examined, because the class owns no resources that must be
    ''' released.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If
        disposedValue = True
    End Sub

    ''' <summary>
    ''' Suppresses finalization since the class has nothing left to clean up after Dispose.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Builds an unsaved entry from a type name. DRNumber, element number and monitoring code stay
    ''' empty or zero, and the details stay blank for the caller to fill.
    ''' </summary>
    Public Sub New(MonitoringType As String, MonitoringIncharged As String,
                   VesselConnectionString As String)

        ' A fresh GUID makes the stamp unique before the entry is ever stored, so UpdateNew can
        ' use it directly as the key.
        Me.ItemStamp = System.Guid.NewGuid.ToString
        Me.IsNew = True
        Me.IsDeleted = False
        Me.DRNumber = ""
        Me.DRElementNumber = 0
        Me.MonitoringNumber = 0
        ' Maps the readable names to their one-letter codes. For example, "Error" gives "E" with
        ' MonitoringSolved False, and "Information" gives "I" with True.
        Select Case MonitoringType
            Case "Error"
                Me.MonitoringType = "E"
                Me.MonitoringSolved = False
            Case "Message"
                Me.MonitoringType = "M"
                Me.MonitoringSolved = False
            Case "Information"
                Me.MonitoringType = "I"
                Me.MonitoringSolved = True
            ' Any name other than the three listed, including a misspelled or empty one, is
            ' treated as "Information" and marked solved.
            Case Else
                Me.MonitoringType = "I"
                Me.MonitoringSolved = True
        End Select
        Me.MonitoringDetails = ""
        Me.MonitoringIncharged = MonitoringIncharged
        Me.ConnectionString = VesselConnectionString

    End Sub

    ''' <summary>
    ''' Builds an unsaved entry for a specific monitoring code on a given report and element. Both
    ''' the type and the description are derived from the code.
    ''' </summary>
    Public Sub New(MonitoringNumber As Integer, DRNumber As String, DRElementNumber As Integer, MonitoringIncharged As String,
                   VesselConnectionString As String)

        Me.ItemStamp = System.Guid.NewGuid.ToString
        Me.IsNew = True
        Me.IsDeleted = False
        Me.DRNumber = DRNumber
        Me.DRElementNumber = DRElementNumber
        Me.MonitoringNumber = MonitoringNumber
        ' Uses the first character of the code's decimal text. 1203 gives "1", so type "E",
        ' unsolved; 2201 gives "2", so type "M"; 3101 gives "3", so type "I", solved. A code of 0
        ' gives "0" and a negative code gives "-", and both fall to the information default.
        Select Case Me.MonitoringNumber.ToString.Substring(0, 1)
            Case "1"
                Me.MonitoringType = "E"
                Me.MonitoringSolved = False
            Case "2"
                Me.MonitoringType = "M"
                Me.MonitoringSolved = False
            Case "3"
                Me.MonitoringType = "I"
                Me.MonitoringSolved = True
            Case Else
                Me.MonitoringType = "I"
                Me.MonitoringSolved = True
        End Select
        ' MonitoringNumber must already be assigned here, because GetMonitoringDescription, called
        ' without an argument, reads Me.MonitoringNumber. An unlisted code yields an empty
        ' description.
        Me.MonitoringDetails = GetMonitoringDescription()
        Me.MonitoringIncharged = MonitoringIncharged
        Me.ConnectionString = VesselConnectionString

    End Sub

    ''' <summary>
    ''' Loads an existing row by stamp, or prepares a fresh entry when the stamp is empty or no
    ''' matching row exists. IsFromExport is accepted here but not read.
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)

        ' An empty stamp skips the database completely and sets the same defaults as a new
        ' information entry.
        If ItemStamp = "" Then
            Me.ItemStamp = System.Guid.NewGuid.ToString
            Me.IsNew = True
            Me.IsDeleted = False
            Me.DRNumber = ""
            Me.DRElementNumber = 0
            Me.MonitoringNumber = 0
            Me.MonitoringType = "I"
            Me.MonitoringDetails = ""
            Me.MonitoringIncharged = ""
            Me.MonitoringSolved = True
        Else
            ' The stamp and connection are kept first so the lookup below can use them. The stamp
            ' is replaced later only if no row matches.
            Me.ItemStamp = ItemStamp
            Me.ConnectionString = VesselConnectionString

            ' With an empty connection string, nothing is read and only ItemStamp and
            ' ConnectionString are assigned.
            If Me.ConnectionString <> "" Then
                Dim One As String = Me.ConnectionString
                Dim clsConnection As New SqlConnection(One)
                Dim Q As String = "SELECT * FROM DRMonitoring WHERE DRM_ItemStamp=@DRM_ItemStamp"
                Dim clsCommand As New SqlCommand(Q, clsConnection)
                ' The stamp is sent as a parameter rather than pasted into the SQL text, so its
                ' content cannot change the query.
                clsCommand.Parameters.AddWithValue("@DRM_ItemStamp", Me.ItemStamp)

                Try
                    clsConnection.Open()
                    Dim myReader As SqlDataReader
                    myReader = clsCommand.ExecuteReader
                    ' DRM_ItemStamp is treated as unique, so only the first returned row is read.
                    If myReader.Read = True Then
                        Me.IsNew = False
                        ' Each column is checked for DBNull before it is assigned. A NULL gets the
                        ' same default that a new entry would have: False, an empty string, 0, "I"
                        ' or True.
                        If myReader("DRM_IsDeleted") Is DBNull.Value Then
                            Me.IsDeleted = False
                        Else
                            Me.IsDeleted = myReader("DRM_IsDeleted")
                        End If
                        If myReader("DRM_DRNumber") Is DBNull.Value Then
                            Me.DRNumber = ""
                        Else
                            Me.DRNumber = myReader("DRM_DRNumber").ToString
                        End If
                        If myReader("DRM_DRElementNumber") Is DBNull.Value Then
                            Me.DRElementNumber = 0
                        Else
                            Me.DRElementNumber = myReader("DRM_DRElementNumber")
                        End If
                        If myReader("DRM_MonitoringNumber") Is DBNull.Value Then
                            Me.MonitoringNumber = 0
                        Else
                            ' Numeric and Boolean columns are assigned through Visual Basic's
                            ' implicit conversion of the reader's object value.
                            Me.MonitoringNumber = myReader("DRM_MonitoringNumber")
                        End If
                        ' A NULL type becomes "I", and the NULL-solved default below is True, so
                        ' such a row behaves like a solved information entry.
                        If myReader("DRM_MonitoringType") Is DBNull.Value Then
                            Me.MonitoringType = "I"
                        Else
                            Me.MonitoringType = myReader("DRM_MonitoringType").ToString
                        End If
                        If myReader("DRM_MonitoringDetails") Is DBNull.Value Then
                            Me.MonitoringDetails = ""
                        Else
                            Me.MonitoringDetails = myReader("DRM_MonitoringDetails").ToString
                        End If
                        If myReader("DRM_MonitoringIncharged") Is DBNull.Value Then
                            Me.MonitoringIncharged = ""
                        Else
                            Me.MonitoringIncharged = myReader("DRM_MonitoringIncharged").ToString
                        End If
                        If myReader("DRM_MonitoringSolved") Is DBNull.Value Then
                            Me.MonitoringSolved = True
                        Else
                            Me.MonitoringSolved = myReader("DRM_MonitoringSolved")
                        End If

                    Else
                        ' No row matches the given stamp, so a new GUID replaces it. A later
                        ' UpdateNew will insert under this new stamp, not the one passed in.
                        ' ConnectionString is kept.
                        Me.ItemStamp = System.Guid.NewGuid.ToString
                        Me.IsNew = True
                        Me.IsDeleted = False
                        Me.DRNumber = ""
                        Me.DRElementNumber = 0
                        Me.MonitoringNumber = 0
                        Me.MonitoringType = "I"
                        Me.MonitoringDetails = ""
                        Me.MonitoringIncharged = ""
                        Me.MonitoringSolved = True
                    End If
                    ' Both the reader and the connection are closed on the success path. The catch
                    ' block below closes only the connection.
                    myReader.Close()
                    clsConnection.Close()

                Catch ex As Exception
                    ' Any failure while opening or reading is shown to the user and not rethrown.
                    ' Properties assigned before the failure keep their values.
                    clsConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Class Monitoring New",
                                             MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Inserts the entry if no row with ItemStamp exists. It returns the number of rows inserted,
    ''' -1 if the row already exists, or -4 for an empty connection string. After an exception it
    ''' shows a message box, reaches no Return, and so gives the caller 0.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If Me.ConnectionString <> "" Then
            Dim One As String = Me.ConnectionString
            Dim clsConnection As New SqlConnection(One)
            Dim Q As String = "SELECT * FROM DRMonitoring WHERE DRM_ItemStamp=@DRM_ItemStamp"
            Dim clsCommand As New SqlCommand(Q, clsConnection)
            clsCommand.Parameters.AddWithValue("@DRM_ItemStamp", Me.ItemStamp)

            Try
                clsConnection.Open()
                Dim myReader As SqlDataReader
                myReader = clsCommand.ExecuteReader
                ' Checks for an existing row first so that calling UpdateNew twice does not add a
                ' duplicate. A row that exists returns -1 without changing it.
                If myReader.Read = False Then
                    ' The reader must be closed before another command runs on the same
                    ' connection, because an open SqlDataReader blocks further commands unless
                    ' multiple active result sets are enabled.
                    myReader.Close()
                    ' The INSERT names no columns, so the nine parameters below must follow the
                    ' table's column order exactly. Adding, removing or reordering a DRMonitoring
                    ' column changes what this statement does.
                    Q = "INSERT INTO DRMonitoring VALUES " &
                        "(@DRM_ItemStamp, " &
                        "@DRM_IsDeleted, " &
                        "@DRM_DRNumber, " &
                        "@DRM_DRElementNumber, " &
                        "@DRM_MonitoringNumber, " &
                        "@DRM_MonitoringType, " &
                        "@DRM_MonitoringDetails, " &
                        "@DRM_MonitoringIncharged, " &
                        "@DRM_MonitoringSolved)"
                    Dim clsCommandInsert As New SqlCommand(Q, clsConnection)
                    clsCommandInsert.Parameters.AddWithValue("@DRM_ItemStamp", Me.ItemStamp)
                    clsCommandInsert.Parameters.AddWithValue("@DRM_IsDeleted", Me.IsDeleted)
                    clsCommandInsert.Parameters.AddWithValue("@DRM_DRNumber", Me.DRNumber)
                    clsCommandInsert.Parameters.AddWithValue("@DRM_DRElementNumber", Me.DRElementNumber)
                    clsCommandInsert.Parameters.AddWithValue("@DRM_MonitoringNumber", Me.MonitoringNumber)
                    clsCommandInsert.Parameters.AddWithValue("@DRM_MonitoringType", Me.MonitoringType)
                    clsCommandInsert.Parameters.AddWithValue("@DRM_MonitoringDetails", Me.MonitoringDetails)
                    clsCommandInsert.Parameters.AddWithValue("@DRM_MonitoringIncharged", Me.MonitoringIncharged)
                    clsCommandInsert.Parameters.AddWithValue("@DRM_MonitoringSolved", Me.MonitoringSolved)

                    ' Exactly one inserted row marks the object as stored. Any other count leaves
                    ' IsNew unchanged, but the count is still returned.
                    Dim nInserted As Integer = clsCommandInsert.ExecuteNonQuery()
                    If nInserted = 1 Then
                        Me.IsNew = False
                    End If
                    clsConnection.Close()

                    ' The logger receives this stamp with action "N". The connection is closed
                    ' before this point, so the logger does not share it.
                    Dim clsExport As New clsExportLogger("_clsExDRMonitoring", Me.ItemStamp, "N",
                                                     frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "", SyncFileName, "")
                    clsExport.UpdateNewEntry(IsFromExport)

                    ' The export entry is written whatever row count the insert reported, as long
                    ' as no exception occurred.
                    Return nInserted
                Else
                    myReader.Close()
                    clsConnection.Close()
                    ' An existing row means nothing is inserted or logged, and the caller gets -1.
                    Return -1
                End If

            Catch ex As Exception
                ' Closing in the catch block keeps a failed insert from leaving the connection
                ' open. The function then ends with no explicit return value.
                clsConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Class Monitoring update New",
                                         MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' No connection string means no database work at all, so the object state is
            ' untouched.
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Rewrites every stored field except DRM_IsDeleted for the row with ItemStamp. It returns rows
    ''' updated, -2 if the row is missing, -4 for an empty connection string, or 0 after an
    ''' exception.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If Me.ConnectionString <> "" Then
            Dim One As String = Me.ConnectionString
            Dim clsConnection As New SqlConnection(One)
            Dim Q As String = "SELECT * FROM DRMonitoring WHERE DRM_ItemStamp=@DRM_ItemStamp"
            Dim clsCommand As New SqlCommand(Q, clsConnection)
            clsCommand.Parameters.AddWithValue("@DRM_ItemStamp", Me.ItemStamp)

            Try
                clsConnection.Open()
                Dim myReader As SqlDataReader
                myReader = clsCommand.ExecuteReader
                ' Unlike UpdateNew, this path needs the row to exist. A missing row returns -2
                ' rather than inserting one.
                If myReader.Read = True Then
                    myReader.Close()
                    ' DRM_ItemStamp is set to its own value and is also the WHERE key, so the
                    ' stamp never changes. DRM_IsDeleted is left out, so editing keeps the delete
                    ' flag as stored.
                    Q = "UPDATE DRMonitoring SET " &
                        "DRM_ItemStamp=@DRM_ItemStamp, " &
                        "DRM_DRNumber=@DRM_DRNumber, " &
                        "DRM_DRElementNumber=@DRM_DRElementNumber, " &
                        "DRM_MonitoringNumber=@DRM_MonitoringNumber, " &
                        "DRM_MonitoringType=@DRM_MonitoringType, " &
                        "DRM_MonitoringDetails=@DRM_MonitoringDetails, " &
                        "DRM_MonitoringIncharged=@DRM_MonitoringIncharged, " &
                        "DRM_MonitoringSolved=@DRM_MonitoringSolved " &
                        "WHERE DRM_ItemStamp=@DRM_ItemStamp"
                    Dim clsCommandUpdate As New SqlCommand(Q, clsConnection)
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_ItemStamp", Me.ItemStamp)
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_DRNumber", Me.DRNumber)
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_DRElementNumber", Me.DRElementNumber)
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_MonitoringNumber", Me.MonitoringNumber)
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_MonitoringType", Me.MonitoringType)
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_MonitoringDetails", Me.MonitoringDetails)
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_MonitoringIncharged", Me.MonitoringIncharged)
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_MonitoringSolved", Me.MonitoringSolved)

                    ' One updated row also sets IsNew to False, so an edit of an object that was
                    ' loaded or built elsewhere marks it as stored.
                    Dim nUpdated As Integer = clsCommandUpdate.ExecuteNonQuery()
                    If nUpdated = 1 Then
                        Me.IsNew = False
                    End If
                    clsConnection.Close()

                    Dim clsExport As New clsExportLogger("_clsExDRMonitoring", Me.ItemStamp, "E",
                                                         frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "", SyncFileName, "")
                    ' The logger receives action "E" after the connection is closed. As with
                    ' inserts, this happens even if the update count is not 1.
                    clsExport.UpdateNewEntry(IsFromExport)

                    Return nUpdated
                Else
                    myReader.Close()
                    clsConnection.Close()
                    ' The stamp is not in the table, so nothing is written or logged.
                    Return -2
                End If

            Catch ex As Exception
                clsConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Class Monitoring update Edit",
                                         MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Soft-deletes the row by setting DRM_IsDeleted to True. It returns rows updated, -3 if the
    ''' row is missing, -4 for an empty connection string, or 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If Me.ConnectionString <> "" Then
            Dim One As String = Me.ConnectionString
            Dim clsConnection As New SqlConnection(One)
            Dim Q As String = "SELECT * FROM DRMonitoring WHERE DRM_ItemStamp=@DRM_ItemStamp"
            Dim clsCommand As New SqlCommand(Q, clsConnection)
            clsCommand.Parameters.AddWithValue("@DRM_ItemStamp", Me.ItemStamp)

            Try
                clsConnection.Open()
                Dim myReader As SqlDataReader
                myReader = clsCommand.ExecuteReader
                ' The row must exist before it can be flagged. Other columns are not touched, so
                ' an undelete brings the row back exactly as it was.
                If myReader.Read = True Then
                    myReader.Close()
                    Q = "UPDATE DRMonitoring SET " &
                        "DRM_IsDeleted=@DRM_IsDeleted " &
                        "WHERE DRM_ItemStamp=@DRM_ItemStamp"
                    Dim clsCommandUpdate As New SqlCommand(Q, clsConnection)
                    ' The in-memory flag is set before the command runs and is the value sent as
                    ' the parameter. It therefore stays True even if the update affects no row or
                    ' throws.
                    Me.IsDeleted = True
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_ItemStamp", Me.ItemStamp)
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_IsDeleted", Me.IsDeleted)

                    ' A count of 1 confirms the flag was written and marks the object as stored.
                    Dim nUpdated As Integer = clsCommandUpdate.ExecuteNonQuery()
                    If nUpdated = 1 Then
                        Me.IsNew = False
                    End If
                    clsConnection.Close()

                    ' The logger receives action "D" for this stamp.
                    Dim clsExport As New clsExportLogger("_clsExDRMonitoring", Me.ItemStamp, "D",
                                                         frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "", SyncFileName, "")
                    clsExport.UpdateNewEntry(IsFromExport)

                    Return nUpdated
                Else
                    myReader.Close()
                    clsConnection.Close()
                    ' The same -3 code is used by UpdateUnDelete, so callers cannot tell from the
                    ' number alone which operation found no row.
                    Return -3
                End If

            Catch ex As Exception
                clsConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Class Monitoring update Delete",
                                         MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Clears the soft-delete flag for the row with ItemStamp. Its return codes match
    ''' UpdateDelete's: rows updated, -3, -4, or 0 after an exception.
    ''' </summary>
    Public Function UpdateUnDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If Me.ConnectionString <> "" Then
            Dim One As String = Me.ConnectionString
            Dim clsConnection As New SqlConnection(One)
            Dim Q As String = "SELECT * FROM DRMonitoring WHERE DRM_ItemStamp=@DRM_ItemStamp"
            Dim clsCommand As New SqlCommand(Q, clsConnection)
            clsCommand.Parameters.AddWithValue("@DRM_ItemStamp", Me.ItemStamp)

            Try
                clsConnection.Open()
                Dim myReader As SqlDataReader
                myReader = clsCommand.ExecuteReader
                If myReader.Read = True Then
                    myReader.Close()
                    Q = "UPDATE DRMonitoring SET " &
                        "DRM_IsDeleted=@DRM_IsDeleted " &
                        "WHERE DRM_ItemStamp=@DRM_ItemStamp"
                    Dim clsCommandUpdate As New SqlCommand(Q, clsConnection)
                    ' Setting the flag on the object first both supplies the parameter value and
                    ' keeps the object in step with the row.
                    Me.IsDeleted = False
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_ItemStamp", Me.ItemStamp)
                    clsCommandUpdate.Parameters.AddWithValue("@DRM_IsDeleted", Me.IsDeleted)

                    Dim nUpdated As Integer = clsCommandUpdate.ExecuteNonQuery()
                    If nUpdated = 1 Then
                        Me.IsNew = False
                    End If
                    clsConnection.Close()

                    ' The logger receives action "U" for this stamp.
                    Dim clsExport As New clsExportLogger("_clsExDRMonitoring", Me.ItemStamp, "U",
                                                         frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "", SyncFileName, "")
                    clsExport.UpdateNewEntry(IsFromExport)

                    Return nUpdated
                Else
                    myReader.Close()
                    clsConnection.Close()
                    ' A missing row returns -3, matching UpdateDelete.
                    Return -3
                End If

            Catch ex As Exception
                clsConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Class Monitoring update Undelete",
                                         MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Writes an "N" logger entry for the current stamp without touching DRMonitoring. No sync file
    ''' name is given, and UpdateNewEntry is called with False.
    ''' </summary>
    Public Sub ExportAsNew()

        Dim clsExport As New clsExportLogger("_clsExDRMonitoring", Me.ItemStamp, "N",
                                                         frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "", "", "")
        clsExport.UpdateNewEntry(False)

    End Sub

    ''' <summary>
    ''' Maps a monitoring code to its fixed English text. Passing 0 or omitting the argument uses
    ''' Me.MonitoringNumber instead, so GetMonitoringDescription(0) and GetMonitoringDescription()
    ''' both read the object's own code.
    ''' </summary>
    Public Function GetMonitoringDescription(Optional nMonitoringNumber As Integer = 0) As String
        Dim MonNumber As Integer = 0
        Dim MonitoringDetails As String = ""
        ' Because 0 means "use the object's code", an explicit code of 0 can never be looked up
        ' directly. The object's own 0 still maps to "" below.
        If nMonitoringNumber <> 0 Then
            MonNumber = nMonitoringNumber
        Else
            MonNumber = Me.MonitoringNumber
        End If
        ' Codes not listed, including values whose first digit would still pick a type in the
        ' constructor, fall through and return "". Some texts repeat under different codes, such
        ' as 1104 and 1204, or 1230 and 1425, so the text alone does not identify the code.
        Select Case MonNumber
            ' Zero is the default code of a fresh entry, so a new entry gets empty details.
            Case 0
                MonitoringDetails = ""
            ' Codes 1101 to 1153 describe checks on the report as a whole: status, voyage numbers,
            ' officer names, positions and total distance.
            Case 1101
                MonitoringDetails = "Vessel status - missing"
            Case 1102
                MonitoringDetails = "Owner voyage number - missing"
            Case 1103
                MonitoringDetails = "Charterer voyage number - missing"
            Case 1104
                MonitoringDetails = "Date begin different than date end"
            Case 1105
                MonitoringDetails = "Daily report hour begin - missing"
            Case 1106
                MonitoringDetails = "Daily report hour end - missing"
            Case 1107
                MonitoringDetails = "Master name - missing"
            Case 1108
                MonitoringDetails = "Chief Engineer name - missing"
            Case 1109
                MonitoringDetails = "Chief Officer name - missing"
            Case 1110
                MonitoringDetails = "Initial latitude – missing"
            Case 1111
                MonitoringDetails = "Initial longitude – missing"
            Case 1112
                MonitoringDetails = "Final latitude – missing"
            Case 1113
                MonitoringDetails = "Final longitude – missing"
            Case 1114
                MonitoringDetails = "Total distance - missing"
            Case 1115
                MonitoringDetails = "Total distance – exceeds maximum daily distance"
            Case 1153
                MonitoringDetails = "Total distance different than sum of distances in Daily Report elements"
            ' Codes beginning with 2 give type "M" in the constructor. These 21xx texts report
            ' values that changed from earlier ones.
            Case 2101
                MonitoringDetails = "Status different than typical previous"
            Case 2102
                MonitoringDetails = "Master name - changed"
            Case 2103
                MonitoringDetails = "Chief Engineer name - changed"
            Case 2104
                MonitoringDetails = "Chief Officer name - changed"
            Case 2105
                MonitoringDetails = "Owner voyage number - changed"
            Case 2106
                MonitoringDetails = "Charterer voyage number - changed"
            Case 2107
                MonitoringDetails = "Owner voyage number - changed improper way"
            Case 2108
                MonitoringDetails = "Charterer voyage number - changed improper way"
            ' Codes beginning with 3 give type "I" and start already solved.
            Case 3101
                MonitoringDetails = "Owner voyage number - changed in unexpected way"
            Case 3102
                MonitoringDetails = "Charterer voyage number - changed in unexpected way"

            ' The 12xx texts check per-element fields such as hours, time zone, weather, port
            ' events, distance and drafts.
            Case 1202
                MonitoringDetails = "Date begin different than daily report date begin"
            Case 1203
                MonitoringDetails = "Date end different than daily report date end"
            Case 1204
                MonitoringDetails = "Date begin different than date end"
            Case 1205
                MonitoringDetails = "Daily report element hour begin - improper or missing"
            Case 1206
                MonitoringDetails = "Daily report element hour end - improper or missing"
            Case 1207
                MonitoringDetails = "Time zone - improper or missing"
            Case 1208
                MonitoringDetails = "Owner voyage day number – improper or missing"
            Case 1209
                MonitoringDetails = "Charterer voyage day number – improper or missing"
            Case 1210
                MonitoringDetails = "Weather general – improper or missing"
            Case 1211
                MonitoringDetails = "Weather general – required"
            Case 1212
                MonitoringDetails = "Wind direction – improper or missing"
            Case 1213
                MonitoringDetails = "Wind direction – required"
            Case 1214
                MonitoringDetails = "Wind force – improper or missing"
            Case 1215
                MonitoringDetails = "Wind force – required"
            Case 1216
                MonitoringDetails = "Hull relative direction - improper or missing"
            Case 1217
                MonitoringDetails = "Hull relative direction – required"
            Case 1218
                MonitoringDetails = "Sea state - improper or missing"
            Case 1219
                MonitoringDetails = "Sea state - required"
            Case 1220
                MonitoringDetails = "EOSP (LT) - improper or missing"
            Case 1222
                MonitoringDetails = "COSP (LT) - improper or missing"
            Case 1224
                MonitoringDetails = "Berthed time (LT) - improper or missing"
            Case 1226
                MonitoringDetails = "Unberthed time (LT) - improper or missing"
            Case 1227
                MonitoringDetails = "Distance gone - improper or missing"
            Case 1228
                MonitoringDetails = "Port name – improper or missing"
            Case 1229
                MonitoringDetails = "Port name - required"
            Case 1230
                MonitoringDetails = "AFT draft [m] – improper or missing"
            Case 1231
                MonitoringDetails = "AFT draft [m] – required"
            Case 1232
                MonitoringDetails = "FWD draft [m] – improper or missing"
            Case 1233
                MonitoringDetails = "FWD draft [m] – required"
            Case 1234
                MonitoringDetails = "Distance gone - exceeds maximum allowed distance"

            ' The 13xx texts check machinery figures: main engines 1 to 4, auxiliary engines 1 to
            ' 4, boiler, incinerator, shaft generator and other consumers.
            Case 1301
                MonitoringDetails = "ME 1 run hours – improper or missing"
            Case 1302
                MonitoringDetails = "ME 2 run hours – improper or missing"
            Case 1303
                MonitoringDetails = "ME 3 run hours – improper or missing"
            Case 1304
                MonitoringDetails = "ME 4 run hours – improper or missing"
            Case 1305
                MonitoringDetails = "ME 1 fuel index – improper or missing"
            Case 1306
                MonitoringDetails = "ME 2 fuel index – improper or missing"
            Case 1307
                MonitoringDetails = "ME 3 fuel index – improper or missing"
            Case 1308
                MonitoringDetails = "ME 4 fuel index – improper or missing"
            Case 1309
                MonitoringDetails = "ME 1 revolutions – improper or missing"
            Case 1310
                MonitoringDetails = "ME 2 revolutions – improper or missing"
            Case 1311
                MonitoringDetails = "ME 3 revolutions – improper or missing"
            Case 1312
                MonitoringDetails = "ME 4 revolutions – improper or missing"
            Case 1313
                MonitoringDetails = "ME 1 slip – improper or missing"
            Case 1314
                MonitoringDetails = "ME 2 slip – improper or missing"
            Case 1315
                MonitoringDetails = "ME 3 slip – improper or missing"
            Case 1316
                MonitoringDetails = "ME 4 slip – improper or missing"
            Case 1317
                MonitoringDetails = "ME 1 fuel consumption – improper or missing"
            Case 1318
                MonitoringDetails = "ME 2 fuel consumption – improper or missing"
            Case 1319
                MonitoringDetails = "ME 3 fuel consumption – improper or missing"
            Case 1320
                MonitoringDetails = "ME 4 fuel consumption – improper or missing"

            Case 1321
                MonitoringDetails = "AE 1 run hours – improper or missing"
            Case 1322
                MonitoringDetails = "AE 2 run hours – improper or missing"
            Case 1323
                MonitoringDetails = "AE 3 run hours – improper or missing"
            Case 1324
                MonitoringDetails = "AE 4 run hours – improper or missing"
            Case 1325
                MonitoringDetails = "AE 1 power consumed – improper or missing"
            Case 1326
                MonitoringDetails = "AE 2 power consumed – improper or missing"
            Case 1327
                MonitoringDetails = "AE 3 power consumed – improper or missing"
            Case 1328
                MonitoringDetails = "AE 4 power consumed – improper or missing"
            Case 1329
                MonitoringDetails = "AE 1 fuel consumption – improper or missing"
            Case 1330
                MonitoringDetails = "AE 2 fuel consumption – improper or missing"
            Case 1331
                MonitoringDetails = "AE 3 fuel consumption – improper or missing"
            Case 1332
                MonitoringDetails = "AE 4 fuel consumption – improper or missing"

            Case 1333
                MonitoringDetails = "Boiler run hours – improper or missing"
            Case 1334
                MonitoringDetails = "Boiler fuel consumption – improper or missing"
            Case 1335
                MonitoringDetails = "Incinerator run hours – improper or missing"
            Case 1336
                MonitoringDetails = "Incinerator fuel consumption – improper or missing"
            Case 1337
                MonitoringDetails = "Other run hours – improper or missing"
            Case 1338
                MonitoringDetails = "Other fuel consumption – improper or missing"
            Case 1339
                MonitoringDetails = "Shaft generator run hours – improper or missing"
            Case 1340
                MonitoringDetails = "Shaft generator power consumed – improper or missing"
            Case 1341
                MonitoringDetails = "Power consumption data - required"
            Case 1342
                MonitoringDetails = "Main Engine(s) data - required"

            ' The 14xx texts check loading and discharging times against the element's hours, plus
            ' cargo, deadweight, volume, draft and density values.
            Case 1401
                MonitoringDetails = "Discharging commenced date – improper or missing"
            Case 1402
                MonitoringDetails = "Discharging completed date – improper or missing"
            Case 1403
                MonitoringDetails = "Loading commenced date – improper or missing"
            Case 1404
                MonitoringDetails = "Loading completed date – improper or missing"
            Case 1405
                MonitoringDetails = "Discharging commenced hour – improper or missing"
            Case 1406
                MonitoringDetails = "Discharging completed hour – improper or missing"
            Case 1407
                MonitoringDetails = "Loading commenced hour – improper or missing"
            Case 1408
                MonitoringDetails = "Loading completed hour – improper or missing"
            Case 1409
                MonitoringDetails = "Discharging commenced hour – earlier than element begin hour"
            Case 1410
                MonitoringDetails = "Discharging commenced hour – later than element end hour"
            Case 1411
                MonitoringDetails = "Discharging completed hour – earlier than element begin hour"
            Case 1412
                MonitoringDetails = "Discharging completed hour – later than element end hour"
            Case 1413
                MonitoringDetails = "Discharging completed hour – earlier than discharging commenced hour"
            Case 1414
                MonitoringDetails = "Loading commenced hour – earlier than element begin hour"
            Case 1415
                MonitoringDetails = "Loading commenced hour – later than element end hour"
            Case 1416
                MonitoringDetails = "Loading completed hour – earlier than element begin hour"
            Case 1417
                MonitoringDetails = "Loading completed hour – later than element end hour"
            Case 1418
                MonitoringDetails = "Loading completed hour – earlier than loading commenced hour"
            Case 1419
                MonitoringDetails = "Cargo on board [t] – improper or missing"
            Case 1421
                MonitoringDetails = "Free DWT [t] – improper or missing"
            Case 1423
                MonitoringDetails = "Free volume [cbft] – improper or missing"
            Case 1425
                MonitoringDetails = "AFT draft [m] – improper or missing"
            Case 1426
                MonitoringDetails = "AFT draft [m] – required"
            Case 1427
                MonitoringDetails = "FWD draft [m] – improper or missing"
            Case 1428
                MonitoringDetails = "FWD draft [m] – required"
            Case 1431
                MonitoringDetails = "DWT carried [t] – improper or missing"
            Case 1432
                MonitoringDetails = "DWT carried [t] – required greater than cargo on board"
            Case 1433
                MonitoringDetails = "Water density [g/cm3] - required"

            ' The 22xx message codes flag element values that changed or that differ from the
            ' element's begin or end time.
            Case 2201
                MonitoringDetails = "Time zone - changed"
            Case 2207
                MonitoringDetails = "Owner voyage day number – changed improper way"
            Case 2208
                MonitoringDetails = "Charterer voyage day number – changed improper way"
            Case 2209
                MonitoringDetails = "Distance gone – required or 0"
            Case 2210
                MonitoringDetails = "Berthed time (LT) - different than element begin time"
            Case 2211
                MonitoringDetails = "Unberthed time (LT) - different than element end time"
            Case 2212
                MonitoringDetails = "EOSP (LT) – different than element end time"
            Case 2213
                MonitoringDetails = "COSP (LT) - different than element begin time"
            Case 2214
                MonitoringDetails = "Next port name – required or -none- if unknown"
            Case 2215
                MonitoringDetails = "Distance gone – expected 0"

            ' The 24xx message codes flag cargo and draft values that are zero, missing or
            ' inconsistent.
            Case 2401
                MonitoringDetails = "Draft FWD greater than draft AFT"
            Case 2402
                MonitoringDetails = "Cargo on board [t] - required or 0"
            Case 2403
                MonitoringDetails = "Free DWT [t] – required or 0"
            Case 2404
                MonitoringDetails = "Free volume [cbft] – required or 0"

            ' The only 32xx code in the list, which starts solved as an information entry.
            Case 3201
                MonitoringDetails = "Oil consumption comments without oil consumption"

        End Select

        ' The return value is the text chosen above, or "" when no case matched.
        Return MonitoringDetails

    End Function

End Class
