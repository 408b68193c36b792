' Keeps a bindable list of info-panel notifications for vessels. Entries come from two places:
' rows of the Events table read over SQL, and events built in memory from task, document, job,
' transfer and order lists. Database rows are read for the whole table, for one EventItemStamp, or
' through a WHERE clause assembled from name and user filters. The two constructors that take
' Notifications first delete rows older than thirty days, then keep only rows whose EventName
' appears in Notifications. The loading and removing members finish by rebuilding HashCode from
' the items in list order. DeleteEvent reads the Vessel field, which only LoadVirtualEvents
' assigns.
Imports System.ComponentModel
Imports System.Data.SqlClient

''' <summary>
''' Inheriting BindingList means every Add and RemoveAt below raises a list-change notification to
''' any bound control. IDisposable is implemented, but the class holds no resource of its own to
''' release.
''' </summary>
Public Class clsInfoPanelEventList

    Inherits BindingList(Of clsInfoPanelEvent)
    Implements IDisposable
    ''' <summary>
    ''' Assigned only in LoadVirtualEvents and read only in DeleteEvent. DeleteEvent therefore needs
    ''' LoadVirtualEvents to have run on the same instance; while Vessel is Nothing, reading its
    ''' connection string throws NullReferenceException.
    ''' </summary>
    Private Vessel As clsVessel

    ''' <summary>
    ''' Holds the concatenation of funRight(EventItemStamp, 4) over the items in list order, so it
    ''' depends on both which items are present and their order. An empty list gives an empty
    ''' string, and the parameterless constructor leaves the initial value untouched.
    ''' </summary>
    Public HashCode As String = ""

    ' konstruktor standardowy - backstage
    Public Sub New()
        ' Creates an empty list without touching the database; items arrive later through the Load
        ' members or Add.
        MyBase.New()
    End Sub

    ' konstruktor listy pozycji dla panelu Info - backstage
    Public Sub New(VesselsConnectionString As String)
        MyBase.New()
        ' An empty connection string skips the query, so the list stays empty and HashCode ends as
        ' an empty string.
        If VesselsConnectionString <> "" Then
            Dim relVesselsConnectionString = VesselsConnectionString
            Dim relVesselSQLConnection As New SqlConnection(relVesselsConnectionString)
            Dim relVesselSQLQuery As String
            ' Newest rows come first, and rows with equal TimeStamp are ordered by EventName
            ' descending; items are added, and hashed, in this order.
            relVesselSQLQuery = "SELECT * FROM Events ORDER BY TimeStamp DESC, EventName DESC"
            Dim relVesselSQLCommand As New SqlCommand(relVesselSQLQuery, relVesselSQLConnection)
            Try
                relVesselSQLConnection.Open()
                Dim relVesselSQLReader As SqlDataReader
                relVesselSQLReader = relVesselSQLCommand.ExecuteReader
                Do While relVesselSQLReader.Read
                    ' Only the ItemStamp column is taken from the reader. Each item is constructed
                    ' from that stamp and the connection string, so its other fields are filled by
                    ' the clsInfoPanelEvent constructor rather than by this row.
                    Dim newPosition As New clsInfoPanelEvent(True, relVesselSQLReader("ItemStamp").ToString, VesselsConnectionString)
                    Me.Add(newPosition)
                Loop
                relVesselSQLReader.Close()
                relVesselSQLConnection.Close()
            Catch ex As Exception
                ' Any failure while opening or reading is swallowed. Items added before the
                ' failure stay in the list, and HashCode below is still built from that partial
                ' list.
                relVesselSQLConnection.Close()
            End Try
        End If

        HashCode = ""
        For intI As Integer = 0 To Me.Count - 1
            HashCode &= funRight(Me(intI).EventItemStamp, 4)
        Next
    End Sub

    ' konstruktor listy pozycji dla panelu Info - backstage
    Public Sub New(VesselsConnectionString As String, EventItemStamp As String)
        MyBase.New()
        If VesselsConnectionString <> "" Then
            Dim relVesselSQLConnection As New SqlConnection(VesselsConnectionString)
            ' Works like the full load but keeps only rows whose EventItemStamp equals the
            ' argument. DeleteEvent builds a list this way to collect every row tied to one source
            ' item.
            Dim relVesselSQLQuery As String = "SELECT * FROM Events WHERE EventItemStamp=@EventItemStamp ORDER BY TimeStamp DESC, EventName DESC"
            Dim relVesselSQLCommand As New SqlCommand(relVesselSQLQuery, relVesselSQLConnection)
            ' The stamp is sent as a parameter, so it is compared exactly, with no LIKE wildcards,
            ' and its text never becomes part of the SQL.
            relVesselSQLCommand.Parameters.AddWithValue("@EventItemStamp", EventItemStamp)
            Try
                relVesselSQLConnection.Open()
                Dim relVesselSQLReader As SqlDataReader
                relVesselSQLReader = relVesselSQLCommand.ExecuteReader
                Do While relVesselSQLReader.Read
                    Dim newPosition As New clsInfoPanelEvent(True, relVesselSQLReader("ItemStamp").ToString, VesselsConnectionString)
                    Me.Add(newPosition)
                Loop
                relVesselSQLReader.Close()
                relVesselSQLConnection.Close()
            Catch ex As Exception
                relVesselSQLConnection.Close()
            End Try
        End If

        HashCode = ""
        For intI As Integer = 0 To Me.Count - 1
            HashCode &= funRight(Me(intI).EventItemStamp, 4)
        Next
    End Sub

    ' konstruktor listy zdarzen w aplikacji
    Public Sub New(ByVal VesselsConnectionString As String, ByRef Notifications As ArrayList)
        ' Makes two passes over Events: a purge of expired rows, then a load filtered by the names
        ' in Notifications. The load runs even when the purge fails.
        MyBase.New()
        If VesselsConnectionString <> "" Then
            Dim relVesselsConnectionString = VesselsConnectionString
            Dim relVesselSQLConnection As New SqlConnection(relVesselsConnectionString)
            Dim relVesselSQLQuery = "SELECT * FROM Events ORDER BY TimeStamp DESC, EventName DESC"
            Dim relVesselSQLCommand As New SqlCommand(relVesselSQLQuery, relVesselSQLConnection)

            ' Collects the ItemStamp of each expired row. Deletion waits until the reader and
            ' connection are closed, so no delete runs while the read is still open.
            Dim relArrayList As New ArrayList
            Try
                relVesselSQLConnection.Open()
                Dim relVesselSQLReader As SqlDataReader
                relVesselSQLReader = relVesselSQLCommand.ExecuteReader
                Do While relVesselSQLReader.Read
                    Dim newInfoPanelEvent As New clsInfoPanelEvent(relVesselSQLReader("ItemStamp").ToString, VesselsConnectionString, False)
                    ' A row expires when TimeStamp plus 30 days falls before midnight today. A row
                    ' 31 days old lands one day before today and is purged; one exactly 30 days
                    ' old lands on or after today and stays.
                    If newInfoPanelEvent.TimeStamp.AddDays(30) < Date.Today Then
                        relArrayList.Add(newInfoPanelEvent.ItemStamp)
                    End If
                Loop
                relVesselSQLReader.Close()
                relVesselSQLConnection.Close()

                For intII As Integer = 0 To relArrayList.Count - 1
                    ' Each expired row is rebuilt from its stamp and removed through UpdateDelete.
                    ' If an exception occurs, control jumps to the Catch and the remaining
                    ' deletions are skipped.
                    Dim relDeletedInfoPanelEvent As New clsInfoPanelEvent(relArrayList(intII).ToString, VesselsConnectionString, False)
                    relDeletedInfoPanelEvent.UpdateDelete()
                Next

            Catch ex As Exception
                relVesselSQLConnection.Close()
            End Try

            Try
                ' Me.Count is the number of items already in the list. The Else branch checks each
                ' row's ItemStamp against those items so that the same row is not added twice.
                If Me.Count = 0 Then
                    relVesselSQLConnection.Open()
                    Dim relVesselSQLReader As SqlDataReader
                    relVesselSQLReader = relVesselSQLCommand.ExecuteReader
                    Do While relVesselSQLReader.Read
                        Dim newInfoPanelEvent As New clsInfoPanelEvent(relVesselSQLReader("ItemStamp").ToString, VesselsConnectionString, False)
                        ' A row is kept only when its EventName equals the ToString of some entry
                        ' in Notifications. Exit For stops at the first match, so duplicate
                        ' entries in Notifications cannot add the row twice. If Notifications is
                        ' empty, nothing is added.
                        For intI1 As Integer = 0 To Notifications.Count - 1
                            If Notifications(intI1).ToString = newInfoPanelEvent.EventName Then
                                Me.Add(newInfoPanelEvent)
                                Exit For
                            End If
                        Next
                    Loop
                    relVesselSQLReader.Close()
                    relVesselSQLConnection.Close()
                Else
                    relVesselSQLConnection.Open()
                    Dim relVesselSQLReader As SqlDataReader
                    relVesselSQLReader = relVesselSQLCommand.ExecuteReader
                    Do While relVesselSQLReader.Read
                        Dim newInfoPanelEvent As New clsInfoPanelEvent(relVesselSQLReader("ItemStamp").ToString, VesselsConnectionString, False)
                        Dim relExists As Boolean = False
                        ' The scan does not stop at the first hit; relExists ends True if any item
                        ' shares the row's ItemStamp.
                        For intI As Integer = 0 To Me.Count - 1
                            If Me(intI).ItemStamp = relVesselSQLReader("ItemStamp").ToString Then
                                relExists = True
                            End If
                        Next
                        If relExists = False Then
                            For intI1 As Integer = 0 To Notifications.Count - 1
                                If Notifications(intI1).ToString = newInfoPanelEvent.EventName Then
                                    Me.Add(newInfoPanelEvent)
                                    Exit For
                                End If
                            Next
                        End If
                    Loop
                    relVesselSQLReader.Close()
                    relVesselSQLConnection.Close()
                End If
            Catch ex As Exception
                ' A failure here keeps whatever was already added, and the purge above is not
                ' undone.
                relVesselSQLConnection.Close()
            End Try
        End If

        HashCode = ""
        For intI As Integer = 0 To Me.Count - 1
            HashCode &= funRight(Me(intI).EventItemStamp, 4)
        Next
    End Sub

    ' konstruktor listy zdarzen w aplikacji
    Public Sub New(ByVal VesselsConnectionString As String, ByVal EventName As String, ByVal NotReadedByName As String,
                   ByVal NotReadedByPositionPrefix As String, ByVal VesselName As String, ByVal NotReadedOnly As Boolean,
                   ByRef Notifications As ArrayList)
        ' Runs the same purge as the constructor that takes only Notifications, then a load whose
        ' WHERE clause is assembled from the filter arguments.
        MyBase.New()
        ' The final SQL is Part1, Part2, Part3 and Part4 joined in that order. Because Part1 ends
        ' in WHERE, Part2 must always supply a condition.
        Dim relSQLQueryPart1 As String = "SELECT * FROM Events WHERE"
        Dim relSQLQueryPart2 As String = ""
        Dim relSQLQueryPart3 As String = ""
        Dim relSQLQueryPart4 As String = " ORDER BY TimeStamp DESC, EventName DESC"

        If VesselsConnectionString <> "" Then
            Dim relVesselsConnectionString = VesselsConnectionString
            Dim relVesselSQLConnection As New SqlConnection(relVesselsConnectionString)
            ' This unfiltered text is used only for the purge; a new command with the assembled
            ' text replaces it before the load.
            Dim relVesselSQLQuery = "SELECT * FROM Events ORDER BY TimeStamp DESC, EventName DESC"
            Dim relVesselSQLCommand As New SqlCommand(relVesselSQLQuery, relVesselSQLConnection)

            Dim relArrayList As New ArrayList
            Try
                relVesselSQLConnection.Open()
                Dim relVesselSQLReader As SqlDataReader
                relVesselSQLReader = relVesselSQLCommand.ExecuteReader
                Do While relVesselSQLReader.Read
                    Dim newInfoPanelEvent As New clsInfoPanelEvent(relVesselSQLReader("ItemStamp").ToString, VesselsConnectionString, False)
                    If newInfoPanelEvent.TimeStamp.AddDays(30) < Date.Today Then
                        relArrayList.Add(newInfoPanelEvent.ItemStamp)
                    End If
                Loop
                relVesselSQLReader.Close()
                relVesselSQLConnection.Close()

                For intII As Integer = 0 To relArrayList.Count - 1
                    Dim relDeletedInfoPanelEvent As New clsInfoPanelEvent(relArrayList(intII).ToString, VesselsConnectionString, False)
                    relDeletedInfoPanelEvent.UpdateDelete()
                Next

            Catch ex As Exception
                relVesselSQLConnection.Close()
            End Try

            Try
                ' If EventName is Nothing, reading its Length throws and control lands in the
                ' Catch below. In that case only the purge takes effect and the list stays empty.
                relVesselSQLQuery = relSQLQueryPart1
                ' sprawdzamy zawartosc ciagu relEventName
                Select Case EventName.Length
                    Case 0
                        ' When no name is given, EventName >= '' fills the condition slot after
                        ' WHERE and lets through every row whose EventName is not NULL.
                        relSQLQueryPart2 = " EventName >= ''"
                    Case Else
                        relSQLQueryPart2 = " EventName LIKE @EventName"
                End Select
                ' sprawdzamy zawartosc ciagu oraz tylko przeczytane
                If NotReadedOnly = True Then
                    ' The concatenated length is zero only when both strings are empty, so one
                    ' non-empty value is enough to add the clause. The empty value then becomes
                    ' '%%' or '%+%'. With an empty name, ReadedBy NOT LIKE '%%' is false for every
                    ' non-NULL ReadedBy.
                    Select Case (NotReadedByName & NotReadedByPositionPrefix).Length
                        Case 0
                            relSQLQueryPart3 = ""
                        Case Else
                            ' In unread mode, ReadedBy must not contain the name, and
                            ' UsersInterested must contain the name, contain '+' followed by the
                            ' prefix, or equal '+ALL'. Example: name JK with prefix CH gives
                            ' '%JK%' and '%+CH%'. A row with UsersInterested '+CH' whose ReadedBy
                            ' lacks JK is therefore returned.
                            relSQLQueryPart3 = " AND ReadedBy NOT LIKE @NotReadedByName AND ((UsersInterested LIKE @NotReadedByName OR UsersInterested='+ALL') OR (UsersInterested LIKE @NotReadedByPositionPrefix OR UsersInterested='+ALL'))"
                    End Select
                Else
                    Select Case (NotReadedByName & NotReadedByPositionPrefix).Length
                        Case 0
                            relSQLQueryPart3 = relSQLQueryPart3
                        Case Else
                            ' Without unread mode, the ReadedBy test is dropped and only the
                            ' interest test stays. It uses the UserInterested parameters, which
                            ' carry the same patterns as the NotReaded ones.
                            relSQLQueryPart3 &= " AND (UsersInterested LIKE @UserInterestedByName OR UsersInterested LIKE @UserInterestedByPositionPrefix OR UsersInterested='+ALL')"
                    End Select
                End If

                relVesselSQLQuery = relSQLQueryPart1 & relSQLQueryPart2 & relSQLQueryPart3 & relSQLQueryPart4
                relVesselSQLCommand = New SqlCommand(relVesselSQLQuery, relVesselSQLConnection)
                ' All five parameters are added whatever text was built, so the command can carry
                ' parameters its SQL never references. Values are wrapped in % for LIKE. Both
                ' prefix patterns put '+' before the prefix, matching the '+' form that
                ' LoadVirtualEvents writes into UsersInterested.
                relVesselSQLCommand.Parameters.AddWithValue("@EventName", "%" & EventName & "%")
                relVesselSQLCommand.Parameters.AddWithValue("@NotReadedByName", "%" & NotReadedByName & "%")
                relVesselSQLCommand.Parameters.AddWithValue("@NotReadedByPositionPrefix", "%+" & NotReadedByPositionPrefix & "%")
                relVesselSQLCommand.Parameters.AddWithValue("@UserInterestedByName", "%" & NotReadedByName & "%")
                relVesselSQLCommand.Parameters.AddWithValue("@UserInterestedByPositionPrefix", "%+" & NotReadedByPositionPrefix & "%")

                ' The branches follow the constructor above: the first adds Notifications matches
                ' directly, and the second also skips rows whose ItemStamp is already listed.
                If Me.Count = 0 Then
                    relVesselSQLConnection.Open()
                    Dim relVesselSQLReader As SqlDataReader
                    relVesselSQLReader = relVesselSQLCommand.ExecuteReader
                    Do While relVesselSQLReader.Read
                        Dim newInfoPanelEvent As New clsInfoPanelEvent(relVesselSQLReader("ItemStamp").ToString, VesselsConnectionString, False)
                        For intI1 As Integer = 0 To Notifications.Count - 1
                            If Notifications(intI1).ToString = newInfoPanelEvent.EventName Then
                                Me.Add(newInfoPanelEvent)
                                Exit For
                            End If
                        Next
                    Loop
                    relVesselSQLReader.Close()
                    relVesselSQLConnection.Close()
                Else
                    relVesselSQLConnection.Open()
                    Dim relVesselSQLReader As SqlDataReader
                    relVesselSQLReader = relVesselSQLCommand.ExecuteReader
                    Do While relVesselSQLReader.Read
                        Dim newInfoPanelEvent As New clsInfoPanelEvent(relVesselSQLReader("ItemStamp").ToString, VesselsConnectionString, False)
                        Dim relExists As Boolean = False
                        For intI As Integer = 0 To Me.Count - 1
                            If Me(intI).ItemStamp = relVesselSQLReader("ItemStamp").ToString Then
                                relExists = True
                            End If
                        Next
                        If relExists = False Then
                            For intI1 As Integer = 0 To Notifications.Count - 1
                                If Notifications(intI1).ToString = newInfoPanelEvent.EventName Then
                                    Me.Add(newInfoPanelEvent)
                                    Exit For
                                End If
                            Next
                        End If
                    Loop
                    relVesselSQLReader.Close()
                    relVesselSQLConnection.Close()
                End If

            Catch ex As Exception
                relVesselSQLConnection.Close()
            End Try
        End If

        HashCode = ""
        For intI As Integer = 0 To Me.Count - 1
            HashCode &= funRight(Me(intI).EventItemStamp, 4)
        Next
    End Sub

    ' funkcja dodajaca do listy nowe zdarzenia z bazy danych
    Public Function LoadNewDatabaseEvents(ByVal VesselsConnectionString As String, ByVal EventName As String, ByVal NotReadedByName As String,
                                          ByVal NotReadedByPositionPrefix As String, ByVal VesselName As String, ByVal NotReadedOnly As Boolean,
                                          ByRef Notifications As ArrayList) As Integer
        ' Builds the same filtered query as the seven-argument constructor, but without the purge,
        ' and appends only rows not yet in the list. The count of added items is returned.
        Dim relSQLQueryPart1 As String = "SELECT * FROM Events WHERE"
        Dim relSQLQueryPart2 As String = ""
        Dim relSQLQueryPart3 As String = ""
        Dim relSQLQueryPart4 As String = " ORDER BY TimeStamp DESC, EventName DESC"
        ' Counts only rows that pass both the duplicate check and the Notifications match; this is
        ' the value returned.
        Dim relInt1 As Integer = 0

        If VesselsConnectionString <> "" Then
            Dim relVesselsConnectionString = VesselsConnectionString
            Dim relVesselSQLConnection As New SqlConnection(relVesselsConnectionString)
            Dim relVesselSQLQuery = ""
            ' Starts as a placeholder command with empty text; it is replaced once the SQL has
            ' been assembled.
            Dim relVesselSQLCommand As New SqlCommand(relVesselSQLQuery, relVesselSQLConnection)

            Try
                relVesselSQLQuery = relSQLQueryPart1
                ' sprawdzamy zawartosc ciagu relEventName
                Select Case EventName.Length
                    Case 0
                        relSQLQueryPart2 = " EventName >= ''"
                    Case Else
                        relSQLQueryPart2 = " EventName LIKE @EventName"
                End Select
                ' sprawdzamy zawartosc ciagu oraz tylko przeczytane
                If NotReadedOnly = True Then
                    Select Case (NotReadedByName & NotReadedByPositionPrefix).Length
                        Case 0
                            relSQLQueryPart3 = ""
                        Case Else
                            relSQLQueryPart3 = " AND ReadedBy NOT LIKE @NotReadedByName AND ((UsersInterested LIKE @NotReadedByName OR UsersInterested='+ALL') OR (UsersInterested LIKE @NotReadedByPositionPrefix OR UsersInterested='+ALL'))"
                    End Select
                Else
                    Select Case (NotReadedByName & NotReadedByPositionPrefix).Length
                        Case 0
                            relSQLQueryPart3 = relSQLQueryPart3
                        Case Else
                            relSQLQueryPart3 &= " AND (UsersInterested LIKE @UserInterestedByName OR UsersInterested LIKE @UserInterestedByPositionPrefix OR UsersInterested='+ALL')"
                    End Select
                End If

                relVesselSQLQuery = relSQLQueryPart1 & relSQLQueryPart2 & relSQLQueryPart3 & relSQLQueryPart4
                relVesselSQLCommand = New SqlCommand(relVesselSQLQuery, relVesselSQLConnection)
                relVesselSQLCommand.Parameters.AddWithValue("@EventName", "%" & EventName & "%")
                relVesselSQLCommand.Parameters.AddWithValue("@NotReadedByName", "%" & NotReadedByName & "%")
                relVesselSQLCommand.Parameters.AddWithValue("@NotReadedByPositionPrefix", "%+" & NotReadedByPositionPrefix & "%")
                relVesselSQLCommand.Parameters.AddWithValue("@UserInterestedByName", "%" & NotReadedByName & "%")
                relVesselSQLCommand.Parameters.AddWithValue("@UserInterestedByPositionPrefix", "%+" & NotReadedByPositionPrefix & "%")

                relVesselSQLConnection.Open()
                Dim relVesselSQLReader As SqlDataReader
                relVesselSQLReader = relVesselSQLCommand.ExecuteReader

                Dim intI As Integer = 0
                Dim blnExists As Boolean = False
                ' The first row is handled apart from the loop below, using the same logic. An
                ' empty result skips both and adds nothing.
                If relVesselSQLReader.Read = True Then
                    ' The scan stops at the first item with the same ItemStamp. A
                    ' clsInfoPanelEvent is constructed only for rows not yet listed, which avoids
                    ' the constructor's work for duplicates.
                    For intI = 0 To Me.Count - 1
                        If relVesselSQLReader("ItemStamp").ToString = Me(intI).ItemStamp Then
                            blnExists = True
                            Exit For
                        End If
                    Next
                    If blnExists = False Then
                        Dim relInfoPanelEvent As New clsInfoPanelEvent(relVesselSQLReader("ItemStamp").ToString, VesselsConnectionString, False)
                        For intI1 As Integer = 0 To Notifications.Count - 1
                            If Notifications(intI1).ToString = relInfoPanelEvent.EventName Then
                                Me.Add(relInfoPanelEvent)
                                relInt1 += 1
                                Exit For
                            End If
                        Next
                    End If
                    ' The flag must be reset before the next row; otherwise one duplicate would
                    ' make every later row look like a duplicate and be skipped.
                    blnExists = False
                    Do While relVesselSQLReader.Read
                        For intI = 0 To Me.Count - 1
                            If relVesselSQLReader("ItemStamp").ToString = Me(intI).ItemStamp Then
                                blnExists = True
                                Exit For
                            End If
                        Next
                        If blnExists = False Then
                            Dim relInfoPanelEvent As New clsInfoPanelEvent(relVesselSQLReader("ItemStamp").ToString, VesselsConnectionString, False)
                            For intI1 As Integer = 0 To Notifications.Count - 1
                                If Notifications(intI1).ToString = relInfoPanelEvent.EventName Then
                                    Me.Add(relInfoPanelEvent)
                                    relInt1 += 1
                                    Exit For
                                End If
                            Next
                        End If
                        ' Same reset for the next iteration of the loop.
                        blnExists = False
                    Loop
                End If

                relVesselSQLReader.Close()
                relVesselSQLConnection.Close()

            Catch ex As Exception
                ' After a failure, the counter still holds the rows added before the exception,
                ' and HashCode below includes them.
                relVesselSQLConnection.Close()
            End Try
        End If

        HashCode = ""
        For intI As Integer = 0 To Me.Count - 1
            HashCode &= funRight(Me(intI).EventItemStamp, 4)
        Next

        ' Example: ten matching rows, seven already listed, of which two of the three new ones
        ' have an EventName in Notifications. The result is 2, and the list grows by 2.
        Return relInt1
    End Function

    ' funkcja ladujaca liste zdarzen virtualnych
    Public Function LoadVirtualEvents(ByVal relVessel As clsVessel, ByRef Notifications As ArrayList, ByVal AllUsers As Boolean, ByRef LoggedUser As clsUser) As Integer
        ' Builds in-memory events from four source lists, each gated by an entry in Notifications;
        ' nothing is written to the Events table here. The return value is the number of events
        ' added.
        Dim relInt1 As Integer = 0
        ' Stored on the instance so that DeleteEvent can later reach the vessel's connection
        ' string.
        Vessel = relVessel
        Dim relPositionList As New clsPositionList(Vessel.VesselsConnectionString)
        Dim relPositions As New ArrayList
        Dim relPositionNames As New ArrayList
        Dim relArrayList As New ArrayList
        Dim relArrayList1 As New ArrayList

        ' relPositions receives one position name, translated for DBLanguage, when AllUsers is
        ' False and the language is Polish or English; otherwise it stays empty. The document and
        ' job lists below receive it.
        If AllUsers = False Then
            Select Case Vessel.VesselStatus.DBLanguage
                Case "Polish"
                    relPositions.Add(relPositionList.GetPositionPOL(LoggedUser.Position))
                Case "English"
                    relPositions.Add(relPositionList.GetPositionENG(LoggedUser.Position))
            End Select
        End If

        ' dodajemy powiadomienia typu zadania operacyjne
        Dim relTAHeaderList As clsTAHeaderList
        ' ArrayList.Contains compares with Equals, so each gate string must match a Notifications
        ' entry exactly, including case.
        If Notifications.Contains("Task to report") Then
            relTAHeaderList = New clsTAHeaderList(True, True, True, "Day", 1, Date.Today, LoggedUser, Vessel)
            For intI As Integer = 0 To relTAHeaderList.Count - 1
                Dim relArea As Boolean = False
                For intII As Integer = 0 To Me.Count - 1
                    ' A header already listed as a Task to report with the same EventItemStamp is
                    ' not added again, so repeated calls do not duplicate it. This scan also runs
                    ' to the end without stopping early.
                    If relTAHeaderList(intI).ItemStamp = Me(intII).EventItemStamp And Me(intII).EventName = "Task to report" Then
                        relArea = True
                    End If
                Next
                If relArea = False Then
                    Dim relReal As Boolean = False
                    ' Only SequenceActual 2 and 3 produce an event; any other value adds nothing
                    ' for this header.
                    Select Case relTAHeaderList(intI).SequenceActual
                        Case 2 ' realizacja
                            For intII As Integer = 0 To relTAHeaderList(intI).TAItems.TAItemsCollection.Count - 1
                                ' Requires an item of Type TOO that is owned by the position equal
                                ' to the first two characters of the login and is not Completed.
                                ' Substring(0, 2) throws ArgumentOutOfRangeException for a login
                                ' shorter than two characters, and nothing here catches it.
                                If relTAHeaderList(intI).TAItems.TAItemsCollection(intII).Type = "TOO" AndAlso
                                    (relTAHeaderList(intI).TAItems.TAItemsCollection(intII).OwnerPosition = LoggedUser.Login.Substring(0, 2) And
                                    relTAHeaderList(intI).TAItems.TAItemsCollection(intII).Status <> "Completed") Then
                                    relReal = True
                                End If
                            Next
                            If relReal = True Then
                                Dim newEvent As New clsInfoPanelEvent
                                ' TimeStamp is the build time, not a stored value, so each new
                                ' virtual event carries the moment it was created.
                                newEvent.TimeStamp = Date.Now
                                newEvent.VesselName = Vessel.VesselName
                                newEvent.VesselIMONo = Vessel.VesselIMONo
                                newEvent.EventName = "Task to report"
                                newEvent.EventTitle = relTAHeaderList(intI).TANumber & " - " & relTAHeaderList(intI).Title
                                newEvent.EventDescription = relTAHeaderList(intI).TANumber & " - received to realization"
                                newEvent.EventItemStamp = relTAHeaderList(intI).ItemStamp
                                ' Example: a login starting with CH gives '+CH', the same form
                                ' that the '%+prefix%' patterns in the database queries look for.
                                newEvent.UsersInterested = "+" & LoggedUser.Login.Substring(0, 2)
                                Me.Add(newEvent)
                                relInt1 += 1
                            End If
                        Case 3 ' potwierdzenie
                            For intII As Integer = 0 To relTAHeaderList(intI).TAItems.TAItemsCollection.Count - 1
                                ' Confirmation stage: a matching item may be of Type CON or NOT,
                                ' with the same owner and status tests as stage 2.
                                If (relTAHeaderList(intI).TAItems.TAItemsCollection(intII).Type = "CON" Or
                                    relTAHeaderList(intI).TAItems.TAItemsCollection(intII).Type = "NOT") AndAlso
                                    (relTAHeaderList(intI).TAItems.TAItemsCollection(intII).OwnerPosition = LoggedUser.Login.Substring(0, 2) And
                                    relTAHeaderList(intI).TAItems.TAItemsCollection(intII).Status <> "Completed") Then
                                    relReal = True
                                End If
                            Next
                            If relReal = True Then
                                Dim newEvent As New clsInfoPanelEvent
                                newEvent.TimeStamp = Date.Now
                                newEvent.VesselName = Vessel.VesselName
                                newEvent.VesselIMONo = Vessel.VesselIMONo
                                newEvent.EventName = "Task to report"
                                newEvent.EventTitle = relTAHeaderList(intI).TANumber & " - " & relTAHeaderList(intI).Title
                                newEvent.EventDescription = relTAHeaderList(intI).TANumber & " - received to confirmation"
                                newEvent.EventItemStamp = relTAHeaderList(intI).ItemStamp
                                newEvent.UsersInterested = "+" & LoggedUser.Login.Substring(0, 2)
                                Me.Add(newEvent)
                                relInt1 += 1
                            End If
                    End Select
                End If
            Next
        End If

        ' dodajemy powiadomienia typu dokumenty do odnowienia
        Dim relDocumentList As clsDocumentList
        ' The gate checks for New document, while both the built events and the duplicate check
        ' use Document to renew. Notifications must therefore contain New document for these
        ' events to appear.
        If Notifications.Contains("New document") Then
            relDocumentList = New clsDocumentList(True, True, False, "D", 1, Date.Today, relPositions, Vessel)
            For intI As Integer = 0 To relDocumentList.Count - 1
                Dim relArea As Boolean = False
                For intII As Integer = 0 To Me.Count - 1
                    If relDocumentList(intI).ItemStamp = Me(intII).EventItemStamp And Me(intII).EventName = "Document to renew" Then
                        relArea = True
                    End If
                Next
                If relArea = False Then
                    Dim newEvent As New clsInfoPanelEvent
                    newEvent.TimeStamp = Date.Now
                    newEvent.VesselName = Vessel.VesselName
                    newEvent.VesselIMONo = Vessel.VesselIMONo
                    newEvent.EventName = "Document to renew"
                    ' The document group becomes the title and the document name the description;
                    ' EventItemStamp links the event back to its document.
                    newEvent.EventTitle = relDocumentList(intI).DocumentGroup
                    newEvent.EventDescription = relDocumentList(intI).DocumentName
                    newEvent.EventItemStamp = relDocumentList(intI).ItemStamp
                    newEvent.UsersInterested = "+" & LoggedUser.Login.Substring(0, 2)
                    Me.Add(newEvent)
                    relInt1 += 1
                End If
            Next
        End If

        ' dodajemy powiadomienia typu prace do zaraportowania
        Dim relMAJobList As clsMAJobList
        If Notifications.Contains("Job to report") Then
            ' relPositionNames, relArrayList and relArrayList1 are passed empty. Vessel supplies
            ' the language and both connection strings.
            relMAJobList = New clsMAJobList(True, True, False, False, "", 0, Date.Today, relPositions, relPositionNames, relArrayList, relArrayList1, "", "", Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            For intI As Integer = 0 To relMAJobList.Count - 1
                Dim relArea As Boolean = False
                For intII As Integer = 0 To Me.Count - 1
                    If relMAJobList(intI).ItemStamp = Me(intII).EventItemStamp And Me(intII).EventName = "Job to report" Then
                        relArea = True
                    End If
                Next
                If relArea = False Then
                    Dim newEvent As New clsInfoPanelEvent
                    With newEvent
                        .TimeStamp = Date.Now
                        .VesselName = Vessel.VesselName
                        .VesselIMONo = Vessel.VesselIMONo
                        .EventName = "Job to report"
                        .EventTitle = relMAJobList(intI).JobNumber
                        ' The description joins job number, job title and the Incharged value
                        ' after 'by:'.
                        .EventDescription = relMAJobList(intI).JobNumber & " " & relMAJobList(intI).JobTitle & " by: " & relMAJobList(intI).Incharged
                        .EventItemStamp = relMAJobList(intI).ItemStamp
                        .UsersInterested = "+" & LoggedUser.Login.Substring(0, 2)
                    End With
                    Me.Add(newEvent)
                    relInt1 += 1
                End If
            Next
        End If

        ' dodajemy powiadomienia typu przesunecia magazynowe oczekiwane
        Dim relMATransferList As clsMATransferList
        If Notifications.Contains("Transfer to complete") Then
            ' This list is chosen by the logged user's Department rather than by relPositions.
            relMATransferList = New clsMATransferList(Vessel.VesselsConnectionString, Vessel.DatabaseConnectionString, Vessel.VesselName, LoggedUser.Department, True)
            For intI As Integer = 0 To relMATransferList.Count - 1
                Dim relArea As Boolean = False
                For intII As Integer = 0 To Me.Count - 1
                    If relMATransferList(intI).ItemStamp = Me(intII).EventItemStamp And Me(intII).EventName = "Transfer to complete" Then
                        relArea = True
                    End If
                Next
                If relArea = False Then
                    Dim newEvent As New clsInfoPanelEvent
                    With newEvent
                        .TimeStamp = Date.Now
                        .VesselName = Vessel.VesselName
                        .VesselIMONo = Vessel.VesselIMONo
                        .EventName = "Transfer to complete"
                        .EventTitle = relMATransferList(intI).TransferItemNumber
                        ' The description ends with the source location after 'by:', mirroring the
                        ' job events above.
                        .EventDescription = relMATransferList(intI).TransferItemNumber & " " & relMATransferList(intI).TransferItemName & " by: " & relMATransferList(intI).LocationVesselDepartmentFrom
                        .EventItemStamp = relMATransferList(intI).ItemStamp
                        .UsersInterested = "+" & LoggedUser.Login.Substring(0, 2)
                    End With
                    Me.Add(newEvent)
                    relInt1 += 1
                End If
            Next
        End If

        ' tworzymy HashCode
        HashCode = ""
        For intI As Integer = 0 To Me.Count - 1
            HashCode &= funRight(Me(intI).EventItemStamp, 4)
        Next

        ' Only events added by this call are counted; sources skipped as duplicates add nothing.
        Return relInt1
    End Function

    Public Function LoadNotApprovedOrders() As Integer

        ' Runs only when the application-wide DBSystem is Ship, and then only for vessels whose
        ' own VesselStatus.DBSystem is also Ship.
        If frmZALVINIA.ZALVINIA.DBSystem = "Ship" Then
            For intI As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(intI).Value.VesselStatus.DBSystem = "Ship" Then
                    ' pobranie niezaakceptowanych zadań ogarnianych RO
                    Dim relROList As New clsRORequisitionOrderHeaderList(False, frmZALVINIA.ZALVINIA.Vessels.ElementAt(intI).Value, False)

                    ' Both order lists are built for the vessel before either one is walked.
                    Dim relWOList As New clsWOWorkOrderHeaderList(False, frmZALVINIA.ZALVINIA.Vessels.ElementAt(intI).Value, False)

                    'obsluga RO
                    For intII As Integer = 0 To relROList.Count - 1
                        ' UsersInterested is not set on these events, unlike the ones built by
                        ' LoadVirtualEvents.
                        Dim relEvent As New clsInfoPanelEvent
                        With relEvent
                            .EventName = "Requisition order to approve"
                            .EventTitle = relROList(intII).RequisitionOrderNumber
                            .EventDescription = relROList(intII).RequisitionOrderTitle
                            .EventItemStamp = relROList(intII).ItemStamp
                            .TimeStamp = Date.Now
                            .VesselIMONo = frmZALVINIA.ZALVINIA.Vessels.ElementAt(intI).Value.VesselIMONo
                            .VesselName = frmZALVINIA.ZALVINIA.Vessels.ElementAt(intI).Value.VesselName
                        End With
                        ' IsEvent matches on EventName and EventItemStamp, so an order already
                        ' listed by this call or an earlier one is skipped.
                        If IsEvent(relEvent) = False Then
                            Me.Add(relEvent)
                        End If
                    Next

                    'obsluga WO 
                    For intII As Integer = 0 To relWOList.Count - 1
                        Dim relEvent As New clsInfoPanelEvent
                        With relEvent
                            .EventName = "Work order to approve"
                            .EventTitle = relWOList(intII).WorkOrderNumber
                            .EventDescription = relWOList(intII).WorkOrderTitle
                            .EventItemStamp = relWOList(intII).ItemStamp
                            .TimeStamp = Date.Now
                            .VesselIMONo = frmZALVINIA.ZALVINIA.Vessels.ElementAt(intI).Value.VesselIMONo
                            .VesselName = frmZALVINIA.ZALVINIA.Vessels.ElementAt(intI).Value.VesselName
                        End With
                        If IsEvent(relEvent) = False Then
                            Me.Add(relEvent)
                        End If
                    Next

                End If
            Next
        End If

        ' tworzymy HashCode
        HashCode = ""
        ' No Return statement is reached, so callers receive Integer's default of 0 whatever was
        ' added.
        For intI As Integer = 0 To Me.Count - 1
            HashCode &= funRight(Me(intI).EventItemStamp, 4)
        Next

    End Function

    ' funkcja sprawdzajaca czy w danej liscie jest dane powiadomienie
    Public Function IsEvent(ByVal InfoPanelEvent As clsInfoPanelEvent) As Boolean
        ' Linear scan that is true at the first item equal in both EventName and EventItemStamp.
        ' The same stamp under a different EventName counts as absent, so one source item can
        ' appear once per event type.
        Dim relBln As Boolean = False
        For i As Integer = 0 To Me.Count - 1
            If InfoPanelEvent.EventName = Me(i).EventName And InfoPanelEvent.EventItemStamp = Me(i).EventItemStamp Then
                relBln = True
                Exit For
            End If
        Next
        Return relBln
    End Function

    ' funkcja usuwajaca z listy wybrane powiadomienie
    Public Function RemoveEvent(ByVal InfoPanelEvent As clsInfoPanelEvent) As Integer
        ' Matches on ItemStamp, not EventItemStamp, and removes only the first match. The result
        ' is 1 when an item was removed and 0 otherwise.
        Dim relInt As Integer = 0
        For i As Integer = 0 To Me.Count - 1
            If InfoPanelEvent.ItemStamp = Me(i).ItemStamp Then
                ' RemoveAt raises the BindingList change notification. Exiting right afterwards
                ' means no index is read after the remaining items shift down.
                Me.RemoveAt(i)
                relInt = 1
                Exit For
            End If
        Next
        ' tworzymy HashCode
        HashCode = ""
        For intI As Integer = 0 To Me.Count - 1
            HashCode &= funRight(Me(intI).EventItemStamp, 4)
        Next
        Return relInt
    End Function

    ' skasowanie zdarzenia ze wszystkich miejsc
    Public Function DeleteEvent(ByVal EventItemStamp As String) As Integer

        ' Loads from the database every row whose EventItemStamp equals the argument, using the
        ' two-argument constructor, and deletes each one through UpdateDelete.
        Dim relRO_Items_Collection As New clsInfoPanelEventList(Vessel.VesselsConnectionString, EventItemStamp)
        Dim relInt As Integer = 0
        For intI As Integer = 0 To relRO_Items_Collection.Count - 1
            ' The integer results of UpdateDelete are summed to compare against the number of rows
            ' loaded.
            relInt += relRO_Items_Collection(intI).UpdateDelete
        Next
        ' tworzymy HashCode
        HashCode = ""
        ' This list's own items stay in place; RemoveEvent is the member that drops an item from
        ' it.
        For intI As Integer = 0 To Me.Count - 1
            HashCode &= funRight(Me(intI).EventItemStamp, 4)
        Next

        ' Example: three loaded rows whose UpdateDelete results sum to 3 return 1, while a sum of
        ' 2 returns 0. With no matching rows both sides are 0, so 1 is returned.
        If relInt = relRO_Items_Collection.Count Then
            Return 1
        Else
            Return 0
        End If
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No resources are released here; the method only records that disposal has happened.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' SuppressFinalize tells the runtime not to run a finalizer for this instance.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
