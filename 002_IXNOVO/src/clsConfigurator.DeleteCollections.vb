' Loads the stamp of each row from a series of vessel-database tables into matching keyed list
' fields of clsConfigurator, building one item object per row. Every fill has the same shape: skip
' unless _VesselsConnectionString is set, open a SqlConnection, run a fixed SELECT of one stamp
' column, add stamp-keyed items in reader order, then close, with Finally closing the connection
' again. The fills share only the connection string and each writes to its own list, so the string
' must be set before any of them runs. A failure shows an error box instead of reaching the
' caller.
Option Explicit On
Option Infer Off

Imports IXNOVO.clsZALVINIA

Partial Public Class clsConfigurator
    Implements System.IDisposable

    ''' <summary>
    ''' Appends one item per AccessDetails row and never clears the list first. A second call on a
    ''' filled list throws on the first stamp already present. The catch shows the error, and the
    ''' rows added before it stay in the list.
    ''' </summary>
    Private Sub procFillAccessDetailsToDeleteCollection()
        ' Nothing and "" both compare equal to "" in Visual Basic. An unset connection string
        ' therefore skips the whole body, shows no message and leaves the list untouched.
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            ' Each call builds its own connection from the shared string. Nothing else holds this
            ' object, so the Finally block is what ends it on every path.
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' The reader is indexed by this same column name in both Add lines. SqlDataReader
            ' looks names up exactly first and then ignoring case, so only a real spelling change
            ' breaks the lookup.
            Dim SQLstr As String = "SELECT ItemStamp FROM AccessDetails"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                ' A bad or unreachable server fails here, before any row is read, so the catch
                ' shows the error and the list is exactly as it was before the call.
                myConnection.Open()
                ' The reader is declared inside Try, so Finally cannot reach it. Only the normal
                ' path closes it explicitly.
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                ' The If reads the first row and the While reads the rest. Together they add every
                ' row once. A table with no rows adds nothing and still reaches the close calls.
                If myReader1.Read Then
                    ' Add throws ArgumentException on a stamp already in the list. Any exception
                    ' from the item constructor also ends the loop at that row. Either way, every
                    ' later row is skipped.
                    AccessDetailsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsLevelAccessDetails(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    ' For three rows Read is called four times. The If takes row 1, the While
                    ' takes rows 2 and 3, and the fourth Read returns False and ends the loop.
                    While myReader1.Read
                        AccessDetailsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsLevelAccessDetails(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                ' Two Reverse calls in a row. If Reverse reorders in place, the second undoes the
                ' first. If it returns a new sequence, that result is discarded. Either way the
                ' items keep the order the reader returned them.
                AccessDetailsToDeleteCollection.Reverse()
                AccessDetailsToDeleteCollection.Reverse()
                ' The reader is closed while its connection is still open, before the connection
                ' Close on the next line.
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                ' The exception stops here. The caller gets no signal that the fill ended early,
                ' and this box pairs the caption "Info" with an error icon.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' This also runs after the normal path, where the connection is already closed.
                ' Calling Close again on a closed SqlConnection is allowed and does nothing.
                myConnection.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the access-details fill, for DocumentsGroups. It appends without clearing,
    ''' and a repeated stamp ends the fill with a message.
    ''' </summary>
    Private Sub procFillDocumentsGroupsToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' There is no WHERE clause, so every DocumentsGroups row becomes an item whatever its
            ' other columns hold.
            Dim SQLstr As String = "SELECT ItemStamp FROM DocumentsGroups"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' The stamp is read twice per row, once for the key and once for the
                    ' clsDocumentGroup constructor, so key and item always carry the same text.
                    DocumentsGroupsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsDocumentGroup(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    While myReader1.Read
                        DocumentsGroupsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsDocumentGroup(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                DocumentsGroupsToDeleteCollection.Reverse()
                DocumentsGroupsToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                ' An error here can come from Open, from the query, from Add or from the
                ' clsDocumentGroup constructor. All of them end in this one box.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, for DocumentsLocations. Its message box caption is the method name, not
    ''' "Info".
    ''' </summary>
    Private Sub procFillDocumentsLocationsToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' Like the groups query, this one takes every DocumentsLocations row, with no filter.
            Dim SQLstr As String = "SELECT ItemStamp FROM DocumentsLocations"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' Each clsDocumentLocation is built while myReader1 still holds this
                    ' connection. The item is given the connection string, not the open
                    ' connection.
                    DocumentsLocationsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsDocumentLocation(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    While myReader1.Read
                        DocumentsLocationsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsDocumentLocation(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                ' The pair of Reverse calls leaves the locations in reader order, as in the other
                ' fills.
                DocumentsLocationsToDeleteCollection.Reverse()
                DocumentsLocationsToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "procFillDocumentsLocationsToDeleteCollection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reads TRL_ItemStamp, not ItemStamp, so the column name in the query and in both Add lines
    ''' must stay in step. The item constructor here takes only the stamp and the connection string.
    ''' </summary>
    Private Sub procFillTransfersLocationsToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' The table is MATransferLocations, while the list is named TransfersLocations. A
            ' change to the query must also update the TRL_ItemStamp lookups below.
            Dim SQLstr As String = "SELECT TRL_ItemStamp FROM MATransferLocations"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    TransfersLocationsToDeleteCollection.Add(myReader1("TRL_ItemStamp").ToString, New clsMATransferLocation(myReader1("TRL_ItemStamp").ToString, _VesselsConnectionString))
                    While myReader1.Read
                        ' Every row after the first goes through this loop. A repeated
                        ' TRL_ItemStamp stops it at that row, and the items already added stay.
                        TransfersLocationsToDeleteCollection.Add(myReader1("TRL_ItemStamp").ToString, New clsMATransferLocation(myReader1("TRL_ItemStamp").ToString, _VesselsConnectionString))
                    End While
                End If
                TransfersLocationsToDeleteCollection.Reverse()
                TransfersLocationsToDeleteCollection.Reverse()
                myReader1.Close()
                ' On the normal path the connection closes here, and Finally closes it a second
                ' time with no effect.
                myConnection.Close()
            Catch ex As Exception
                ' The caption is the method name, which tells this failure apart from the fills
                ' that show "Info".
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "procFillTransfersLocationsToDeleteCollection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, for Ports. It appends without clearing, and a repeated stamp ends the fill
    ''' with a message.
    ''' </summary>
    Private Sub procFillPortsToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' Every Ports row is taken. The stamp read back below must stay named ItemStamp to
            ' match this query.
            Dim SQLstr As String = "SELECT ItemStamp FROM Ports"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' The key is the stamp text, so two ports can be told apart only by their
                    ' stamps, not by any other column.
                    PortsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsPort(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    While myReader1.Read
                        PortsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsPort(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                PortsToDeleteCollection.Reverse()
                PortsToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                ' Port failures share the caption "Info" with most fills, so the message text is
                ' the only way to tell which table failed.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, for Positions.
    ''' </summary>
    Private Sub procFillPositionsToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' The Positions query has no filter, so every row, in whatever order the server
            ' returns it, becomes an item.
            Dim SQLstr As String = "SELECT ItemStamp FROM Positions"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' clsPosition takes the same stamp, connection string and False arguments as
                    ' the other three-argument item types here.
                    PositionsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsPosition(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    While myReader1.Read
                        PositionsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsPosition(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                PositionsToDeleteCollection.Reverse()
                PositionsToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                ' After this message the method returns normally, and the list keeps every
                ' position added before the failing row.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, for TasksGroups.
    ''' </summary>
    Private Sub procFillTasksGroupsToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' This reads every TasksGroups row, by the same ItemStamp column the Add lines use.
            Dim SQLstr As String = "SELECT ItemStamp FROM TasksGroups"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' The If branch handles only the first row. Changing the constructor call
                    ' means changing it in both Add lines.
                    TasksGroupsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsTaskGroup(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    While myReader1.Read
                        TasksGroupsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsTaskGroup(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                TasksGroupsToDeleteCollection.Reverse()
                TasksGroupsToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, for TasksLayouts.
    ''' </summary>
    Private Sub procFillTasksLayoutsToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' TasksLayouts is read with no WHERE clause, like the other task tables.
            Dim SQLstr As String = "SELECT ItemStamp FROM TasksLayouts"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' One clsTaskLayout is built per row as it is read, so a constructor failure
                    ' on row n leaves rows 1 to n-1 in the list.
                    TasksLayoutsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsTaskLayout(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    While myReader1.Read
                        TasksLayoutsToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsTaskLayout(myReader1("ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                TasksLayoutsToDeleteCollection.Reverse()
                TasksLayoutsToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                ' This box also reports a repeated stamp, since Add runs inside the same Try.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, for TasksScenarios. The item constructor here takes only the stamp and the
    ''' connection string.
    ''' </summary>
    Private Sub procFillTasksScenariosToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' Every TasksScenarios row is taken, keyed by ItemStamp.
            Dim SQLstr As String = "SELECT ItemStamp FROM TasksScenarios"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    TasksScenariosToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsTaskScenario(myReader1("ItemStamp").ToString, _VesselsConnectionString))
                    While myReader1.Read
                        ' The loop uses the same two-argument clsTaskScenario call as the first
                        ' row. The two lines must match if the constructor changes.
                        TasksScenariosToDeleteCollection.Add(myReader1("ItemStamp").ToString, New clsTaskScenario(myReader1("ItemStamp").ToString, _VesselsConnectionString))
                    End While
                End If
                ' The Reverse pair keeps the scenarios in reader order.
                TasksScenariosToDeleteCollection.Reverse()
                TasksScenariosToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Reads MAG_ItemStamp from MAGeneralDepartments. Every row is taken, with no deleted-flag
    ''' filter.
    ''' </summary>
    Private Sub procFillGeneralDepartmentsToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' The prefix MAG_ on the column must match the lookups in both Add lines below, or the
            ' first row fails and the box shows the error.
            Dim SQLstr As String = "SELECT MAG_ItemStamp FROM MAGeneralDepartments"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' The key and the constructor both take MAG_ItemStamp, so each department is
                    ' filed under its own stamp.
                    GeneralDepartmentsToDeleteCollection.Add(myReader1("MAG_ItemStamp").ToString, New clsMAGeneralDepartment(myReader1("MAG_ItemStamp").ToString, _VesselsConnectionString, False))
                    While myReader1.Read
                        GeneralDepartmentsToDeleteCollection.Add(myReader1("MAG_ItemStamp").ToString, New clsMAGeneralDepartment(myReader1("MAG_ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                GeneralDepartmentsToDeleteCollection.Reverse()
                GeneralDepartmentsToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                ' A failure in any department row ends the fill. Later rows are not read, and
                ' earlier ones stay.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads MAY_ItemStamp from MAComponentTypes. Every row is taken, with no deleted-flag filter.
    ''' </summary>
    Private Sub procFillComponentTypesToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' MAY_ItemStamp is the only column read. Every MAComponentTypes row becomes one item.
            Dim SQLstr As String = "SELECT MAY_ItemStamp FROM MAComponentTypes"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' clsMAComponentType gets the stamp, the shared connection string and False,
                    ' like most item types here.
                    ComponentTypesToDeleteCollection.Add(myReader1("MAY_ItemStamp").ToString, New clsMAComponentType(myReader1("MAY_ItemStamp").ToString, _VesselsConnectionString, False))
                    While myReader1.Read
                        ComponentTypesToDeleteCollection.Add(myReader1("MAY_ItemStamp").ToString, New clsMAComponentType(myReader1("MAY_ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                ComponentTypesToDeleteCollection.Reverse()
                ComponentTypesToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike the fills above, this one skips rows whose MAV_IsDeleted flag is already set. SQL
    ''' Server converts the string 'False' to 0 when it compares it with a bit column. Rows where
    ''' the flag is NULL fail the test and are left out too.
    ''' </summary>
    Private Sub procFillDevicesToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' The column name in this query must match the name read in both Add lines below. A
            ' mismatch throws on the first row, and the message box shows the error.
            Dim SQLstr As String = "SELECT MAV_ItemStamp FROM MADevices WHERE MAV_IsDeleted='False'"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                ' Opening happens inside Try, so an unreachable server is reported by the box
                ' below rather than thrown to the caller.
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' Only devices that passed the MAV_IsDeleted filter reach this line, so the
                    ' list holds no flagged rows.
                    DevicesToDeleteCollection.Add(myReader1("MAV_ItemStamp").ToString, New clsMADevice(myReader1("MAV_ItemStamp").ToString, _VesselsConnectionString, False))
                    While myReader1.Read
                        DevicesToDeleteCollection.Add(myReader1("MAV_ItemStamp").ToString, New clsMADevice(myReader1("MAV_ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                ' The Reverse pair keeps the devices in reader order.
                DevicesToDeleteCollection.Reverse()
                DevicesToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Takes only rows with MAN_IsDeleted = 'False', the same filter the device fill uses. Rows
    ''' flagged as deleted or holding NULL are not loaded.
    ''' </summary>
    Private Sub procFillAutomationCodesToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' The filter keeps only rows whose MAN_IsDeleted compares equal to 'False', so the
            ' list can be shorter than the table.
            Dim SQLstr As String = "SELECT MAN_ItemStamp FROM MAAutomationCodes WHERE MAN_IsDeleted='False'"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' Each clsMAAutomationCode is keyed by its MAN_ItemStamp. A repeated stamp
                    ' among the filtered rows stops the fill at that row.
                    AutomationCodesToDeleteCollection.Add(myReader1("MAN_ItemStamp").ToString, New clsMAAutomationCode(myReader1("MAN_ItemStamp").ToString, _VesselsConnectionString, False))
                    While myReader1.Read
                        AutomationCodesToDeleteCollection.Add(myReader1("MAN_ItemStamp").ToString, New clsMAAutomationCode(myReader1("MAN_ItemStamp").ToString, _VesselsConnectionString, False))
                    End While
                End If
                AutomationCodesToDeleteCollection.Reverse()
                AutomationCodesToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                ' The caption "Info" with an error icon is shared with the device and unit fills,
                ' so only the message text names the cause.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                myConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Takes only rows with MAU_IsDeleted = 'False', the same filter the device fill uses. Rows
    ''' flagged as deleted or holding NULL are not loaded.
    ''' </summary>
    Private Sub procFillUnitsToDeleteCollection()
        If _VesselsConnectionString <> "" Then
            Dim connectionStr As String = _VesselsConnectionString
            Dim myConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionStr)
            ' The MAU_IsDeleted filter drops flagged rows before they reach the unit list.
            Dim SQLstr As String = "SELECT MAU_ItemStamp FROM MAUnits WHERE MAU_IsDeleted='False'"
            Dim mySqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLstr, myConnection)
            Try
                myConnection.Open()
                Dim myReader1 As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader
                If myReader1.Read Then
                    ' This constructor takes one more argument than the others, an empty string
                    ' passed between the stamp and the connection string. Keep both Add lines in
                    ' step if that argument changes.
                    UnitsToDeleteCollection.Add(myReader1("MAU_ItemStamp").ToString, New clsMAUnit(myReader1("MAU_ItemStamp").ToString, "", _VesselsConnectionString, False))
                    While myReader1.Read
                        ' This loop passes the same four arguments as the first-row call, in the
                        ' same order.
                        UnitsToDeleteCollection.Add(myReader1("MAU_ItemStamp").ToString, New clsMAUnit(myReader1("MAU_ItemStamp").ToString, "", _VesselsConnectionString, False))
                    End While
                End If
                ' The Reverse pair leaves the units in reader order.
                UnitsToDeleteCollection.Reverse()
                UnitsToDeleteCollection.Reverse()
                myReader1.Close()
                myConnection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' As in every fill here, Finally closes the connection whether the read succeeded,
                ' failed or hit a repeated stamp.
                myConnection.Close()
            End Try
        End If
    End Sub


End Class
