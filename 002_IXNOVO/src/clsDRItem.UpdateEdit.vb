' Writes one daily-report entry back to its DRItems row, then copies the entry's OwnerNumber,
' voyage numbers, end date, end hour and port into its fuel, oil, cargo and stoppage records and
' saves them, to a depth set by the branch taken. UpdateEdit first checks by ItemStamp that the
' row exists. It then picks one of four UPDATE statements from IsSplited, the opener's access
' level and the opener's prefix, and binds one shared parameter set from the entry's fields. Once
' the row is written and the connection closed, a second switch on the access level chooses which
' child collections are re-stamped and which save method each child gets.
Partial Public Class clsDRItem
    Implements IDisposable


    ''' <summary>
    ''' Saves this entry's DRItems row with the statement allowed for the opener, then re-stamps and
    ''' saves its child records. Returns -4 without a connection string, -2 when no row has this
    ''' ItemStamp, 0 after an error, and otherwise the ExecuteNonQuery result. IsFromExport = True
    ''' saves the DRItems row only. IsSplited = True forces the full statement and the split
    ''' re-stamping rules.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "", Optional IsSplited As Boolean = False) As Integer
        ' k keeps the count from the single ExecuteNonQuery. It can then be returned after the
        ' child saves have run. The split branch's early Return and the final Return both hand
        ' back this same value, so child saves never change what the caller receives.
        Dim k As Integer
        ' These four strings stay empty until the row has been found. At most one of them becomes
        ' the command text. If none is chosen, the command keeps the existence-check SELECT as its
        ' text.
        Dim SqlUpdateString As String = ""
        ' Holds the master statement, whose draft columns depend on whether _Type is "Port".
        Dim SqlUpdateStringMaster As String = ""
        ' Holds the statement that writes the key columns plus the CE flag, comments and extra
        ' data.
        Dim SqlUpdateStringSlave As String = ""
        ' Holds the statement that writes the key columns plus the CO cargo, tonnage and draft
        ' columns.
        Dim SqlUpdateStringCO As String = ""

        ' -4 is returned before any connection or command is created.
        If ConnectionString = "" Then
            ' Nothing is opened and no message box appears on this path, so a caller that gets -4
            ' has had no feedback shown to the user.
            Return -4 'Not connected to server
        Else
            ' m is the connection string for the one connection this method opens. The child
            ' records saved further down are not handed this connection, and nothing below the
            ' UPDATE uses it.
            Dim m = ConnectionString
            ' The connection is created before the Try so that the Finally can reach it. A
            ' connection string in an invalid format makes the SqlConnection constructor throw
            ' here, outside the Try, so that error goes to the caller instead of to the message
            ' box.
            Dim cnx As New SqlClient.SqlConnection(m)
            ' The row is looked up first so that a missing ItemStamp returns -2 instead of running
            ' an UPDATE that would change nothing.
            Dim sql = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
            ' cmd is first used for the existence check. Once the row is found, cmd is replaced by
            ' the UPDATE command built on the same connection.
            Dim cmd As New SqlClient.SqlCommand(sql, cnx)
            ' This same ItemStamp value is the lookup key, the WHERE key of every statement, and
            ' the value each statement writes into ItemStamp. The column is therefore rewritten
            ' with the value it already holds.
            cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            ' Everything from opening the connection to the last child save runs inside this one
            ' Try. Any exception at any step ends in the Catch below, including one thrown out of
            ' a child's own save method. By then every write made before it has already been sent
            ' to the database.
            Try
                ' A failed Open, such as an unreachable server or a rejected login, goes to the
                ' Catch. The caller then gets 0, not -4, because -4 is reserved for an empty
                ' connection string.
                cnx.Open()
                ' The reader runs SELECT *, but the only thing used is whether a first row exists.
                ' No column value is read back into the entry, so the in-memory fields are what
                ' gets written.
                Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                ' The reader must be closed before the UPDATE runs on the same connection. The
                ' connection allows only one open reader at a time.
                If DR.Read Then
                    DR.Close()


                    ' The full statement writes every column of all three roles. It is used for
                    ' split items and for openers above level 5.
                    SqlUpdateString = "UPDATE DRItems SET ItemStamp=@ItemStamp, OwnerNumber=@OwnerNumber, Count=@Count, Type=@Type, OwnerPrefix=@OwnerPrefix, OwnerAccessLevel=@OwnerAccessLevel, IsCompleted=@IsCompleted, IsMACompleted=@IsMACompleted, IsCECompleted=@IsCECompleted, IsCOCompleted=@IsCOCompleted, DateBegin=@DateBegin, DateEnd=@DateEnd, TimeZone=@TimeZone, HourBegin=@HourBegin, HourEnd=@HourEnd, OwnerVoyageDayNo=@OwnerVoyageDayNo, ChartererVoyageDayNo=@ChartererVoyageDayNo, WeatherGeneral=@WeatherGeneral, WeatherWind=@WeatherWind, WeatherWindForce=@WeatherWindForce, WeatherHullDirection=@WeatherHullDirection, WeatherSeaState=@WeatherSeaState, HourEOSP=@HourEOSP, HourCOSP=@HourCOSP, HourBerthed=@HourBerthed, HourUnberthed=@HourUnberthed, HourNOR=@HourNOR, Distance=@Distance, PilotsNo=@PilotsNo, TugsNo=@TugsNo, PortName=@PortName, DRI_PortPrefix=@DRI_PortPrefix, NextPortName=@NextPortName, NextPortETA=@NextPortETA, NextPortDistance=@NextPortDistance, AnchorOperation=@AnchorOperation, HourAnchor=@HourAnchor, CommentsMA=@CommentsMA, CommentsCE=@CommentsCE, CommentsCO=@CommentsCO, DateDiscBegin=@DateDiscBegin, DateDiscEnd=@DateDiscEnd, DateLoadBegin=@DateLoadBegin, DateLoadEnd=@DateLoadEnd, HourDiscBegin=@HourDiscBegin, HourDiscEnd=@HourDiscEnd, HourLoadBegin=@HourLoadBegin, HourLoadEnd=@HourLoadEnd, GarbageDischarged=@GarbageDischarged, FWSupplied=@FWSupplied, FWOnBoard=@FWOnBoard, DRI_TotalCargoOnBoard=@DRI_TotalCargoOnBoard, DRI_DWTCarried=@DRI_DWTCarried, DRI_WaterDensity=@DRI_WaterDensity, FreeDWT=@FreeDWT, FreeVolume=@FreeVolume, DraftAFT=@DraftAFT, DraftFWD=@DraftFWD, ExtraDataMA1=@ExtraDataMA1, ExtraDataMA2=@ExtraDataMA2, ExtraDataCE1=@ExtraDataCE1, ExtraDataCE2=@ExtraDataCE2, ExtraDataCO1=@ExtraDataCO1, ExtraDataCO2=@ExtraDataCO2, DRI_TimeType=@DRI_TimeType WHERE ItemStamp=@ItemStamp"
                    ' Only for types other than "Port" does the master statement also write
                    ' DraftAFT and DraftFWD. In port the drafts are written only by the cargo
                    ' officer's statement or the full one.
                    If _Type = "Port" Then
                        ' Example: an entry whose Type is "Port", saved by an MA opener at level 5
                        ' or below. The row keeps its stored DraftAFT and DraftFWD even if
                        ' _DraftAFT or _DraftFWD changed in memory. The test looks only at _Type;
                        ' the opener's prefix and level play no part in choosing between these two
                        ' strings.
                        SqlUpdateStringMaster = "UPDATE DRItems SET ItemStamp=@ItemStamp, OwnerNumber=@OwnerNumber, Count=@Count, Type=@Type, OwnerPrefix=@OwnerPrefix, OwnerAccessLevel=@OwnerAccessLevel, IsCompleted=@IsCompleted, IsMACompleted=@IsMACompleted, DateBegin=@DateBegin, DateEnd=@DateEnd, TimeZone=@TimeZone, HourBegin=@HourBegin, HourEnd=@HourEnd, OwnerVoyageDayNo=@OwnerVoyageDayNo, ChartererVoyageDayNo=@ChartererVoyageDayNo, WeatherGeneral=@WeatherGeneral, WeatherWind=@WeatherWind, WeatherWindForce=@WeatherWindForce, WeatherHullDirection=@WeatherHullDirection, WeatherSeaState=@WeatherSeaState, HourEOSP=@HourEOSP, HourCOSP=@HourCOSP, HourBerthed=@HourBerthed, HourUnberthed=@HourUnberthed, HourNOR=@HourNOR, Distance=@Distance, PilotsNo=@PilotsNo, TugsNo=@TugsNo, PortName=@PortName, DRI_PortPrefix=@DRI_PortPrefix, NextPortName=@NextPortName, NextPortETA=@NextPortETA, NextPortDistance=@NextPortDistance, AnchorOperation=@AnchorOperation, HourAnchor=@HourAnchor, CommentsMA=@CommentsMA, ExtraDataMA1=@ExtraDataMA1, ExtraDataMA2=@ExtraDataMA2, DRI_TimeType=@DRI_TimeType WHERE ItemStamp=@ItemStamp"
                    Else
                        ' This string matches the Port version except for one difference: DraftAFT
                        ' and DraftFWD are placed between HourAnchor and CommentsMA. Any column
                        ' added to one master string has to be added to the other by hand to keep
                        ' them in step.
                        SqlUpdateStringMaster = "UPDATE DRItems SET ItemStamp=@ItemStamp, OwnerNumber=@OwnerNumber, Count=@Count, Type=@Type, OwnerPrefix=@OwnerPrefix, OwnerAccessLevel=@OwnerAccessLevel, IsCompleted=@IsCompleted, IsMACompleted=@IsMACompleted, DateBegin=@DateBegin, DateEnd=@DateEnd, TimeZone=@TimeZone, HourBegin=@HourBegin, HourEnd=@HourEnd, OwnerVoyageDayNo=@OwnerVoyageDayNo, ChartererVoyageDayNo=@ChartererVoyageDayNo, WeatherGeneral=@WeatherGeneral, WeatherWind=@WeatherWind, WeatherWindForce=@WeatherWindForce, WeatherHullDirection=@WeatherHullDirection, WeatherSeaState=@WeatherSeaState, HourEOSP=@HourEOSP, HourCOSP=@HourCOSP, HourBerthed=@HourBerthed, HourUnberthed=@HourUnberthed, HourNOR=@HourNOR, Distance=@Distance, PilotsNo=@PilotsNo, TugsNo=@TugsNo, PortName=@PortName, DRI_PortPrefix=@DRI_PortPrefix, NextPortName=@NextPortName, NextPortETA=@NextPortETA, NextPortDistance=@NextPortDistance, AnchorOperation=@AnchorOperation, HourAnchor=@HourAnchor, DraftAFT=@DraftAFT, DraftFWD=@DraftFWD, CommentsMA=@CommentsMA, ExtraDataMA1=@ExtraDataMA1, ExtraDataMA2=@ExtraDataMA2, DRI_TimeType=@DRI_TimeType WHERE ItemStamp=@ItemStamp"
                    End If
                    ' The chief engineer's statement writes the key columns plus IsCECompleted,
                    ' CommentsCE and the two CE extra fields. No voyage, weather or cargo column
                    ' is touched.
                    SqlUpdateStringSlave = "UPDATE DRItems SET ItemStamp=@ItemStamp, OwnerNumber=@OwnerNumber, Count=@Count, Type=@Type, OwnerPrefix=@OwnerPrefix, OwnerAccessLevel=@OwnerAccessLevel, IsCECompleted=@IsCECompleted,CommentsCE=@CommentsCE, ExtraDataCE1=@ExtraDataCE1, ExtraDataCE2=@ExtraDataCE2 WHERE ItemStamp=@ItemStamp"
                    ' The cargo officer's statement writes the cargo, discharge and load times,
                    ' garbage, fresh water, tonnage, density and draft columns. It always writes
                    ' the drafts, whatever the Type.
                    SqlUpdateStringCO = "UPDATE DRItems SET ItemStamp=@ItemStamp, OwnerNumber=@OwnerNumber, Count=@Count, Type=@Type, OwnerPrefix=@OwnerPrefix, OwnerAccessLevel=@OwnerAccessLevel, IsCOCompleted=@IsCOCompleted, CommentsCO=@CommentsCO, DateDiscBegin=@DateDiscBegin, DateDiscEnd=@DateDiscEnd, DateLoadBegin=@DateLoadBegin, DateLoadEnd=@DateLoadEnd, HourDiscBegin=@HourDiscBegin, HourDiscEnd=@HourDiscEnd, HourLoadBegin=@HourLoadBegin, HourLoadEnd=@HourLoadEnd, GarbageDischarged=@GarbageDischarged, FWSupplied=@FWSupplied, FWOnBoard=@FWOnBoard, DRI_TotalCargoOnBoard=@DRI_TotalCargoOnBoard, DRI_DWTCarried=@DRI_DWTCarried, DRI_WaterDensity=@DRI_WaterDensity, FreeDWT=@FreeDWT, FreeVolume=@FreeVolume, DraftAFT=@DraftAFT, DraftFWD=@DraftFWD, ExtraDataCO1=@ExtraDataCO1, ExtraDataCO2=@ExtraDataCO2 WHERE ItemStamp=@ItemStamp"
                    ' The first true Case wins. A split item always gets the full statement,
                    ' whatever the opener's role or level. Only an unsplit item with level 5 or
                    ' below is routed by _OpenerPrefix.
                    Select Case True
                        ' IsSplited is tested before the level, so a split item skips this CInt.
                        ' The second switch below still converts _OpenerAccessLevel. A non-numeric
                        ' level on a split item therefore fails only after the row has been
                        ' written and the connection closed, and the caller gets 0 although the
                        ' row was saved.
                        Case IsSplited = True
                            ' The full statement also writes the CE and CO columns, so whatever
                            ' this entry holds in memory for every role replaces the stored
                            ' values. A split save therefore overwrites columns another role may
                            ' have saved separately.
                            sql = SqlUpdateString
                        ' CInt throws for an _OpenerAccessLevel that is not numeric, and the error
                        ' lands in the Catch before anything is written.
                        Case CInt(_OpenerAccessLevel) > 5
                            ' Example: level 6 with prefix "CE" still takes the full statement,
                            ' not the CE one. The master's weather, voyage and port columns and
                            ' the cargo officer's tonnage columns are all rewritten from this
                            ' entry's in-memory fields.
                            sql = SqlUpdateString
                        ' Reached for every level of 5 or below, zero and negative values
                        ' included, when the item is not split.
                        Case Else
                            ' At level 5 or below, a prefix other than MA, CE or CO matches
                            ' nothing here. The command then re-runs the SELECT from above through
                            ' ExecuteNonQuery, which changes no row and returns -1. The Case Else
                            ' branch below then touches no child record, so -1 is returned.
                            Select Case _OpenerPrefix
                                ' An MA opener at level 5 or below writes everything except the CE
                                ' and CO columns. The drafts are written only when _Type is not
                                ' "Port".
                                Case "MA"
                                    sql = SqlUpdateStringMaster
                                ' A CE opener at level 5 or below leaves every voyage, weather,
                                ' port, cargo and draft column as stored. Apart from the shared
                                ' key columns, only its own completion flag, comments and two
                                ' extra fields change.
                                Case "CE"
                                    sql = SqlUpdateStringSlave
                                ' A CO opener at level 5 or below writes the cargo, tonnage,
                                ' fresh-water, garbage and draft columns. It writes none of the
                                ' master's voyage, weather or port columns.
                                Case "CO"
                                    sql = SqlUpdateStringCO
                            End Select

                    End Select
                    ' One parameter set serves all four statements, and each statement uses only
                    ' the names it contains. A parameter must stay in this list as long as any of
                    ' the four statements names it.
                    cmd = New SqlClient.SqlCommand(sql, cnx)
                    ' AddWithValue takes its SQL type from each field's .NET type. A field left as
                    ' Nothing instead of DBNull.Value makes the command fail with a
                    ' missing-parameter error.
                    cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ' The six parameters from @ItemStamp to @OwnerAccessLevel appear in all four
                    ' statements. OwnerNumber, Count, Type, OwnerPrefix and OwnerAccessLevel are
                    ' therefore rewritten whichever role saves. A stale value in any of them
                    ' overwrites the stored one even on a CE or CO save.
                    cmd.Parameters.AddWithValue("@OwnerNumber", _OwnerNumber)
                    cmd.Parameters.AddWithValue("@Count", _Count)
                    cmd.Parameters.AddWithValue("@Type", _Type)
                    cmd.Parameters.AddWithValue("@OwnerPrefix", _OwnerPrefix)
                    cmd.Parameters.AddWithValue("@OwnerAccessLevel", _OwnerAccessLevel)

                    ' IsCompleted is written only by the full and master statements. The CE and CO
                    ' statements each write only their own completion flag, so a CE or CO save
                    ' cannot change IsCompleted or IsMACompleted.
                    cmd.Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                    cmd.Parameters.AddWithValue("@IsMACompleted", _IsMACompleted)
                    cmd.Parameters.AddWithValue("@IsCECompleted", _IsCECompleted)
                    cmd.Parameters.AddWithValue("@IsCOCompleted", _IsCOCompleted)

                    ' DateBegin, DateEnd and TimeZone are written only by the full and master
                    ' statements. The DateEnd property is also what the child loops below copy
                    ' into each child's date.
                    cmd.Parameters.AddWithValue("@DateBegin", _DateBegin)
                    cmd.Parameters.AddWithValue("@DateEnd", _DateEnd)
                    cmd.Parameters.AddWithValue("@TimeZone", _TimeZone)

                    ' The hour columns go only through the full and master statements. The HourEnd
                    ' property's text is what the child loops parse for the time of day, using
                    ' characters 0-1 and 3-4.
                    cmd.Parameters.AddWithValue("@HourBegin", _HourBegin)
                    cmd.Parameters.AddWithValue("@HourEnd", _HourEnd)

                    ' Both voyage-day numbers are written by the full and master statements only.
                    ' The CE and CO statements leave them as stored.
                    cmd.Parameters.AddWithValue("@OwnerVoyageDayNo", _OwnerVoyageDayNo)
                    cmd.Parameters.AddWithValue("@ChartererVoyageDayNo", _ChartererVoyageDayNo)

                    ' The five weather columns belong to the full and master statements. A CE or
                    ' CO save leaves them untouched.
                    cmd.Parameters.AddWithValue("@WeatherGeneral", _WeatherGeneral)
                    cmd.Parameters.AddWithValue("@WeatherWind", _WeatherWind)
                    cmd.Parameters.AddWithValue("@WeatherWindForce", _WeatherWindForce)
                    cmd.Parameters.AddWithValue("@WeatherHullDirection", _WeatherHullDirection)
                    cmd.Parameters.AddWithValue("@WeatherSeaState", _WeatherSeaState)


                    ' These five hour columns are written by the full and master statements only.
                    ' The child loops never read them; only HourEnd feeds the children.
                    cmd.Parameters.AddWithValue("@HourEOSP", _HourEOSP)
                    cmd.Parameters.AddWithValue("@HourCOSP", _HourCOSP)
                    cmd.Parameters.AddWithValue("@HourBerthed", _HourBerthed)
                    cmd.Parameters.AddWithValue("@HourUnberthed", _HourUnberthed)
                    cmd.Parameters.AddWithValue("@HourNOR", _HourNOR)

                    ' Distance, pilots and tugs are written only by the full and master
                    ' statements.
                    cmd.Parameters.AddWithValue("@Distance", _Distance)
                    cmd.Parameters.AddWithValue("@PilotsNo", _PilotsNo)
                    cmd.Parameters.AddWithValue("@TugsNo", _TugsNo)
                    ' The PortName property is what the higher-level and split branches below copy
                    ' into each cargo operation's OperationPlace and each stoppage's
                    ' StoppagePlace. The fuel and oil records get no place from it.
                    cmd.Parameters.AddWithValue("@PortName", _PortName)
                    ' The column DRI_PortPrefix is filled from _PortCode. The names differ, but
                    ' this is the mapping the other statements share.
                    cmd.Parameters.AddWithValue("@DRI_PortPrefix", _PortCode)
                    ' The next-port name, ETA and distance are written only by the full and master
                    ' statements.
                    cmd.Parameters.AddWithValue("@NextPortName", _NextPortName)
                    cmd.Parameters.AddWithValue("@NextPortETA", _NextPortETA)
                    cmd.Parameters.AddWithValue("@NextPortDistance", _NextPortDistance)

                    ' The anchor operation and hour are written only by the full and master
                    ' statements.
                    cmd.Parameters.AddWithValue("@AnchorOperation", _AnchorOperation)
                    cmd.Parameters.AddWithValue("@HourAnchor", _HourAnchor)

                    ' Each comments column is written only by its own role's statement or by the
                    ' full statement. Example: CommentsCO changes on a CO or full save but never
                    ' on an MA or CE save.
                    cmd.Parameters.AddWithValue("@CommentsMA", _CommentsMA)
                    cmd.Parameters.AddWithValue("@CommentsCE", _CommentsCE)
                    cmd.Parameters.AddWithValue("@CommentsCO", _CommentsCO)
                    ' The discharge and load dates and hours are written only by the CO and full
                    ' statements. A master's save leaves them as stored.
                    cmd.Parameters.AddWithValue("@DateDiscBegin", _DateDiscBegin)
                    cmd.Parameters.AddWithValue("@DateDiscEnd", _DateDiscEnd)
                    cmd.Parameters.AddWithValue("@DateLoadBegin", _DateLoadBegin)
                    cmd.Parameters.AddWithValue("@DateLoadEnd", _DateLoadEnd)
                    cmd.Parameters.AddWithValue("@HourDiscBegin", _HourDiscBegin)
                    cmd.Parameters.AddWithValue("@HourDiscEnd", _HourDiscEnd)
                    cmd.Parameters.AddWithValue("@HourLoadBegin", _HourLoadBegin)
                    cmd.Parameters.AddWithValue("@HourLoadEnd", _HourLoadEnd)
                    ' Garbage and the two fresh-water columns go through the CO and full
                    ' statements only.
                    cmd.Parameters.AddWithValue("@GarbageDischarged", _GarbageDischarged)
                    cmd.Parameters.AddWithValue("@FWSupplied", _FWSupplied)
                    cmd.Parameters.AddWithValue("@FWOnBoard", _FWOnBoard)
                    ' The DRI_-prefixed columns map to fields without the prefix:
                    ' _TotalCargoOnBoard, _DWTCarried and _WaterDensity.
                    cmd.Parameters.AddWithValue("@DRI_TotalCargoOnBoard", _TotalCargoOnBoard)
                    ' The tonnage and density columns are written by the CO and full statements
                    ' only.
                    cmd.Parameters.AddWithValue("@DRI_DWTCarried", _DWTCarried)
                    cmd.Parameters.AddWithValue("@DRI_WaterDensity", _WaterDensity)
                    ' FreeDWT and FreeVolume are written by the CO and full statements only.
                    cmd.Parameters.AddWithValue("@FreeDWT", _FreeDWT)
                    cmd.Parameters.AddWithValue("@FreeVolume", _FreeVolume)
                    ' The drafts are bound once but written by up to three statements: the full
                    ' one, the CO one, and the master one when _Type is not "Port". The CE
                    ' statement is the only one that never writes them.
                    cmd.Parameters.AddWithValue("@DraftAFT", _DraftAFT)
                    cmd.Parameters.AddWithValue("@DraftFWD", _DraftFWD)
                    ' Each pair of extra-data columns follows its role. The MA pair is written by
                    ' the master and full statements, the CE pair by the CE and full statements,
                    ' and the CO pair by the CO and full statements.
                    cmd.Parameters.AddWithValue("@ExtraDataMA1", _ExtraDataMA1)
                    cmd.Parameters.AddWithValue("@ExtraDataMA2", _ExtraDataMA2)
                    cmd.Parameters.AddWithValue("@ExtraDataCE1", _ExtraDataCE1)
                    cmd.Parameters.AddWithValue("@ExtraDataCE2", _ExtraDataCE2)
                    cmd.Parameters.AddWithValue("@ExtraDataCO1", _ExtraDataCO1)
                    cmd.Parameters.AddWithValue("@ExtraDataCO2", _ExtraDataCO2)
                    ' The DRI_TimeType column is written only by the full and master statements.
                    cmd.Parameters.AddWithValue("@DRI_TimeType", _TimeType)
                    ' The row was found just above, so this is the number of rows the chosen
                    ' statement changed for this ItemStamp. It is -1 in the no-match case noted
                    ' above.
                    k = cmd.ExecuteNonQuery
                    ' The connection is closed before the child records are saved, and nothing
                    ' below uses cnx.
                    cnx.Close()

                    ' This second switch decides which child records are re-stamped and how they
                    ' are saved. It tests only the access level. A split item with level 5 or
                    ' above takes the level branches below, not the split branch in Case Else.
                    Select Case CInt(_OpenerAccessLevel) 'OpnAccLvl
                        ' Example: an unsplit item at level 9 takes this branch, and so does a
                        ' split item at level 7. Here all nine child collections get DRNumber,
                        ' both voyage numbers and DateEnd, and the split item's children thereby
                        ' lose the DRNumber the split branch would have kept.
                        Case Is > 5

                            ' With IsFromExport the child collections are left exactly as they
                            ' are, and only the DRItems row written above is saved.
                            If IsFromExport = False Then
                                ' Fuel operations are stamped first, in the collection's
                                ' enumeration order. Each gets OwnerNumber as its DRNumber and the
                                ' entry's owner and charterer voyage numbers.
                                For i = 0 To FuelsOperations.FuelsOperations.Count - 1
                                    FuelsOperations.FuelsOperations.ElementAt(i).Value.DRNumber = OwnerNumber
                                    FuelsOperations.FuelsOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    FuelsOperations.FuelsOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    ' OperationDate first takes DateEnd whole, time of day
                                    ' included. The block below replaces only that time, so the
                                    ' date part comes from DateEnd unless HourEnd pushes past
                                    ' midnight.
                                    FuelsOperations.FuelsOperations.ElementAt(i).Value.OperationDate = DateEnd
                                    ' An empty HourEnd leaves OperationDate equal to DateEnd,
                                    ' including its time of day. Any other value must be at least
                                    ' five characters long (see the "HH:mm" rule below).
                                    If HourEnd <> "" Then
                                        ' Each element is changed through its own properties, so
                                        ' the object stored in the collection is the one updated.
                                        With FuelsOperations.FuelsOperations.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            ' OpDATE is a local working value. The child's
                                            ' OperationDate changes only when the result is
                                            ' assigned back at the end of the block.
                                            OpDATE = .OperationDate
                                            ' Subtracting TimeOfDay keeps only the date. Whatever
                                            ' time of day DateEnd carried is dropped and replaced
                                            ' by HourEnd.
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            ' HourEnd is read as "HH:mm". Characters 0-1 are added
                                            ' as hours and characters 3-4 as minutes, both counted
                                            ' from midnight of the record's date. Example: HourEnd
                                            ' "14:30" gives that day at 14:30. "24:00" rolls over
                                            ' to 00:00 of the next day, and a minute part of "75"
                                            ' adds one hour fifteen. A value shorter than five
                                            ' characters, or one with non-digits in those places,
                                            ' throws here. By then the DRItems row and any earlier
                                            ' child records are already saved, and the exception
                                            ' goes to the Catch at the end.
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            ' Character 2 is never read, so any separator works.
                                            ' "14.30" and "14h30" both give 14:30, the same as
                                            ' "14:30". Nothing past character 4 is read, so
                                            ' "14:30:59" loses its seconds.
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            ' The combined value is stored back. Example: with
                                            ' DateEnd at 17:45 and HourEnd "06:15", the stored
                                            ' value is 06:15 on DateEnd's day, which is earlier
                                            ' than DateEnd itself.
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    ' Operation records are only updated. One still flagged IsNew
                                    ' is re-stamped in memory but not written by this method.
                                    If FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False Then
                                        ' An existing fuel operation is saved through its own
                                        ' UpdateEdit. Every child save in this method is passed
                                        ' False and an empty string as its two arguments.
                                        FuelsOperations.FuelsOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                        FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False
                                    End If
                                Next

                                ' Fuel deliveries are stamped exactly like fuel operations. Unlike
                                ' operations, their flags can also send them to UpdateNew or
                                ' UpdateDelete.
                                For i = 0 To FuelsDeliveries.FuelsDeliveries.Count - 1
                                    FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.DRNumber = OwnerNumber
                                    FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OperationDate = DateEnd
                                    ' The same "HH:mm" parsing as for fuel operations. The first
                                    ' delivery with a malformed HourEnd stops the save, leaving
                                    ' every fuel operation above already written.
                                    If HourEnd <> "" Then
                                        With FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    ' Deliveries are inserted, deleted or edited according to
                                    ' their flags. IsNew is tested first, so an entry flagged both
                                    ' new and deleted is inserted. A deleted entry is still
                                    ' re-stamped before UpdateDelete runs.
                                    If FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = True Then
                                        ' A new delivery reaches UpdateNew with its new DRNumber,
                                        ' voyage numbers and date already set. It is then marked
                                        ' not new, so a later save of this entry takes the
                                        ' UpdateEdit path for it.
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateNew(False, "")
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False
                                    ElseIf FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsDeleted = True Then
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateDelete(False, "")
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsDeleted = True
                                    Else
                                        ' A delivery that is neither new nor deleted is saved
                                        ' through UpdateEdit with the stamps just applied.
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateEdit(False, "")
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False
                                    End If
                                Next

                                ' Fuel surveys follow the delivery rule: stamp first, then
                                ' UpdateNew, UpdateDelete or UpdateEdit according to the flags.
                                For i = 0 To FuelsSurveys.FuelsSurveys.Count - 1
                                    FuelsSurveys.FuelsSurveys.ElementAt(i).Value.DRNumber = OwnerNumber
                                    FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    FuelsSurveys.FuelsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With FuelsSurveys.FuelsSurveys.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    ' IsNew is tested before IsDeleted, so a survey created and
                                    ' deleted in memory before this save goes to UpdateNew, not
                                    ' UpdateDelete.
                                    If FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = True Then
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateNew(False, "")
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False
                                    ElseIf FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsDeleted = True Then
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateDelete(False, "")
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsDeleted = True
                                    Else
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateEdit(False, "")
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False
                                    End If
                                Next
                                ' Oil operations mirror fuel operations. They get the same four
                                ' stamps and are saved with UpdateEdit only when not flagged
                                ' IsNew.
                                For i = 0 To OilsOperations.OilsOperations.Count - 1
                                    OilsOperations.OilsOperations.ElementAt(i).Value.DRNumber = OwnerNumber
                                    OilsOperations.OilsOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    OilsOperations.OilsOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    OilsOperations.OilsOperations.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With OilsOperations.OilsOperations.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False Then
                                        OilsOperations.OilsOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                        OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False
                                    End If
                                Next
                                ' Oil deliveries follow the fuel-delivery rule: IsNew first, then
                                ' IsDeleted, then an edit.
                                For i = 0 To OilsDeliveries.OilsDeliveries.Count - 1
                                    OilsDeliveries.OilsDeliveries.ElementAt(i).Value.DRNumber = OwnerNumber
                                    OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    OilsDeliveries.OilsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With OilsDeliveries.OilsDeliveries.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = True Then
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateNew(False, "")
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False
                                    ElseIf OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsDeleted = True Then
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateDelete(False, "")
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsDeleted = False
                                    Else
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateEdit(False, "")
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False
                                    End If
                                Next
                                ' Oil surveys get the same stamping and the same three-way save as
                                ' oil deliveries.
                                For i = 0 To OilsSurveys.OilsSurveys.Count - 1
                                    OilsSurveys.OilsSurveys.ElementAt(i).Value.DRNumber = OwnerNumber
                                    OilsSurveys.OilsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    OilsSurveys.OilsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    OilsSurveys.OilsSurveys.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With OilsSurveys.OilsSurveys.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = True Then
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateNew(False, "")
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False
                                    ElseIf OilsSurveys.OilsSurveys.ElementAt(i).Value.IsDeleted = True Then
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateDelete(False, "")
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.IsDeleted = False
                                    Else
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateEdit(False, "")
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False
                                    End If
                                Next

                                ' Cargo operations come after all fuel and oil records. If every
                                ' fuel and oil collection is empty, the first HourEnd parse, and
                                ' so the first possible parse failure, happens in this loop.
                                For i = 0 To CargoDischargingOperation.CargosOperations.Count - 1
                                    CargoDischargingOperation.CargosOperations.ElementAt(i).Value.DRNumber = OwnerNumber
                                    CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    CargoDischargingOperation.CargosOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    ' Cargo operations also take PortName as their place, unlike
                                    ' the fuel and oil records.
                                    CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = PortName
                                    CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With CargoDischargingOperation.CargosOperations.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    ' Only existing discharging operations are written. No branch
                                    ' of this method sends a cargo operation to UpdateNew or
                                    ' UpdateDelete.
                                    If CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False Then
                                        CargoDischargingOperation.CargosOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                        CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                                    End If
                                Next

                                ' Loading operations get the same voyage numbers, place, date and
                                ' edit-only rule as discharging operations. The two collections
                                ' are reached through CargosOperations on different owners.
                                For i = 0 To CargoLoadingOperation.CargosOperations.Count - 1
                                    CargoLoadingOperation.CargosOperations.ElementAt(i).Value.DRNumber = OwnerNumber
                                    CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    CargoLoadingOperation.CargosOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = PortName
                                    CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With CargoLoadingOperation.CargosOperations.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False Then
                                        CargoLoadingOperation.CargosOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                        CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                                    End If
                                Next

                                ' Stoppages carry their date and place in StoppageDate and
                                ' StoppagePlace, and take the same DateEnd, HourEnd and PortName
                                ' as the operations.
                                For i = 0 To Stoppages.DRStoppages.Count - 1
                                    ' A stoppage takes the same DRNumber and voyage numbers as the
                                    ' operations above, read from the same entry properties.
                                    Stoppages.DRStoppages.ElementAt(i).Value.DRNumber = OwnerNumber
                                    Stoppages.DRStoppages.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    Stoppages.DRStoppages.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    Stoppages.DRStoppages.ElementAt(i).Value.StoppagePlace = PortName
                                    Stoppages.DRStoppages.ElementAt(i).Value.StoppageDate = DateEnd
                                    If HourEnd <> "" Then
                                        With Stoppages.DRStoppages.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .StoppageDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .StoppageDate = OpDATE
                                        End With
                                    End If
                                    ' Stoppages are edit-only here as well. One flagged IsNew
                                    ' keeps its new stamps in memory but is not written by this
                                    ' method.
                                    If Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False Then
                                        Stoppages.DRStoppages.ElementAt(i).Value.UpdateEdit(False, "")
                                        Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False
                                    End If

                                Next

                            End If


                        ' Level 5 re-stamps the same records as the branch above. Edits go through
                        ' UpdateEditMaster instead of UpdateEdit. Inserts and deletes of
                        ' deliveries and surveys still use UpdateNew and UpdateDelete. This branch
                        ' is chosen by level alone, whatever _OpenerPrefix is.
                        Case 5
                            ' Example: level 5 with prefix "CE" writes the row through the CE
                            ' statement above. This branch still re-stamps all nine child
                            ' collections, cargo and stoppages included, and saves them through
                            ' UpdateEditMaster, UpdateNew or UpdateDelete.
                            If Not IsFromExport Then
                                ' Fuel operations at level 5 get the same DRNumber, voyage numbers
                                ' and DateEnd as at higher levels.
                                For i = 0 To FuelsOperations.FuelsOperations.Count - 1
                                    FuelsOperations.FuelsOperations.ElementAt(i).Value.DRNumber = OwnerNumber
                                    FuelsOperations.FuelsOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    FuelsOperations.FuelsOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    FuelsOperations.FuelsOperations.ElementAt(i).Value.OperationDate = DateEnd
                                    ' Same "HH:mm" rule and same mid-save failure as in the branch
                                    ' above.
                                    If HourEnd <> "" Then
                                        With FuelsOperations.FuelsOperations.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False Then
                                        ' UpdateEditMaster is the only difference from the loop at
                                        ' higher levels. The stamps and the IsNew test are the
                                        ' same.
                                        FuelsOperations.FuelsOperations.ElementAt(i).Value.UpdateEditMaster(False, "")
                                        FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False
                                    End If
                                Next

                                ' Fuel deliveries at level 5 get the full stamp set, then one of
                                ' the three save methods according to the flags.
                                For i = 0 To FuelsDeliveries.FuelsDeliveries.Count - 1
                                    FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.DRNumber = OwnerNumber
                                    FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    ' Edits in this branch go through UpdateEditMaster. New and
                                    ' deleted entries are handled exactly as at higher levels.
                                    If FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = True Then
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateNew(False, "")
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False
                                    ElseIf FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsDeleted = True Then
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateDelete(False, "")
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsDeleted = True
                                    Else
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateEditMaster(False, "")
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False
                                    End If
                                Next

                                ' Fuel surveys at level 5 follow the same rule as the fuel
                                ' deliveries just above.
                                For i = 0 To FuelsSurveys.FuelsSurveys.Count - 1
                                    FuelsSurveys.FuelsSurveys.ElementAt(i).Value.DRNumber = OwnerNumber
                                    FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    FuelsSurveys.FuelsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With FuelsSurveys.FuelsSurveys.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = True Then
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateNew(False, "")
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False
                                    ElseIf FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsDeleted = True Then
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateDelete(False, "")
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsDeleted = True
                                    Else
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateEditMaster(False, "")
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False
                                    End If
                                Next
                                ' Oil operations at level 5: full stamp set, saved with
                                ' UpdateEditMaster only when not flagged IsNew.
                                For i = 0 To OilsOperations.OilsOperations.Count - 1
                                    OilsOperations.OilsOperations.ElementAt(i).Value.DRNumber = OwnerNumber
                                    OilsOperations.OilsOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    OilsOperations.OilsOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    OilsOperations.OilsOperations.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With OilsOperations.OilsOperations.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False Then
                                        OilsOperations.OilsOperations.ElementAt(i).Value.UpdateEditMaster(False, "")
                                        OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False
                                    End If
                                Next
                                ' Oil deliveries at level 5: full stamp set, with IsNew tested
                                ' before IsDeleted.
                                For i = 0 To OilsDeliveries.OilsDeliveries.Count - 1
                                    OilsDeliveries.OilsDeliveries.ElementAt(i).Value.DRNumber = OwnerNumber
                                    OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    OilsDeliveries.OilsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With OilsDeliveries.OilsDeliveries.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = True Then
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateNew(False, "")
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False
                                    ElseIf OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsDeleted = True Then
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateDelete(False, "")
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsDeleted = False
                                    Else
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateEditMaster(False, "")
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False
                                    End If
                                Next
                                ' Oil surveys at level 5 follow the oil-delivery rule, with edits
                                ' going through UpdateEditMaster.
                                For i = 0 To OilsSurveys.OilsSurveys.Count - 1
                                    OilsSurveys.OilsSurveys.ElementAt(i).Value.DRNumber = OwnerNumber
                                    OilsSurveys.OilsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    OilsSurveys.OilsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    OilsSurveys.OilsSurveys.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With OilsSurveys.OilsSurveys.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = True Then
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateNew(False, "")
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False
                                    ElseIf OilsSurveys.OilsSurveys.ElementAt(i).Value.IsDeleted = True Then
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateDelete(False, "")
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.IsDeleted = False
                                    Else
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateEditMaster(False, "")
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False
                                    End If
                                Next

                                ' Discharging operations at level 5 also take PortName as their
                                ' place, as at higher levels, and are edit-only.
                                For i = 0 To CargoDischargingOperation.CargosOperations.Count - 1
                                    CargoDischargingOperation.CargosOperations.ElementAt(i).Value.DRNumber = OwnerNumber
                                    CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    CargoDischargingOperation.CargosOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = PortName
                                    CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With CargoDischargingOperation.CargosOperations.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False Then
                                        CargoDischargingOperation.CargosOperations.ElementAt(i).Value.UpdateEditMaster(False, "")
                                        CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                                    End If
                                Next

                                ' Loading operations at level 5 get the same place, date and
                                ' UpdateEditMaster save as discharging operations.
                                For i = 0 To CargoLoadingOperation.CargosOperations.Count - 1
                                    CargoLoadingOperation.CargosOperations.ElementAt(i).Value.DRNumber = OwnerNumber
                                    CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    CargoLoadingOperation.CargosOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = PortName
                                    CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OperationDate = DateEnd
                                    If HourEnd <> "" Then
                                        With CargoLoadingOperation.CargosOperations.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .OperationDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .OperationDate = OpDATE
                                        End With
                                    End If
                                    If CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False Then
                                        CargoLoadingOperation.CargosOperations.ElementAt(i).Value.UpdateEditMaster(False, "")
                                        CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                                    End If
                                Next

                                ' Stoppages at level 5 take PortName and DateEnd as their place
                                ' and date, and are saved through UpdateEditMaster when not new.
                                For i = 0 To Stoppages.DRStoppages.Count - 1
                                    Stoppages.DRStoppages.ElementAt(i).Value.DRNumber = OwnerNumber
                                    Stoppages.DRStoppages.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                    Stoppages.DRStoppages.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                    Stoppages.DRStoppages.ElementAt(i).Value.StoppagePlace = PortName
                                    Stoppages.DRStoppages.ElementAt(i).Value.StoppageDate = DateEnd
                                    If HourEnd <> "" Then
                                        With Stoppages.DRStoppages.ElementAt(i).Value
                                            Dim OpDATE As Date
                                            OpDATE = .StoppageDate
                                            OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                            OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                            OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                            .StoppageDate = OpDATE
                                        End With
                                    End If
                                    If Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False Then
                                        Stoppages.DRStoppages.ElementAt(i).Value.UpdateEditMaster(False, "")
                                        Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False
                                    End If

                                Next

                            End If
                        ' Every level below 5 lands here, zero and negative values included. A
                        ' split item is handled first and returns; an unsplit item falls through
                        ' to the role switch further down.
                        Case Else
                            ' A split item's children take the voyage numbers, date and place of
                            ' this item but keep their DRNumber. The rest follows the
                            ' level-above-5 branch: UpdateEdit for edits, UpdateNew and
                            ' UpdateDelete for delivery and survey changes.
                            If IsSplited = True Then
                                ' With IsFromExport set, both guarded blocks are skipped. The
                                ' split branch then returns k after saving only the DRItems row.
                                If Not IsFromExport Then
                                    ' Fuel operations of a split item get the two voyage numbers
                                    ' and DateEnd, and are saved through UpdateEdit when not
                                    ' flagged IsNew.
                                    For i = 0 To FuelsOperations.FuelsOperations.Count - 1
                                        FuelsOperations.FuelsOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                        FuelsOperations.FuelsOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                        FuelsOperations.FuelsOperations.ElementAt(i).Value.OperationDate = DateEnd
                                        ' Same "HH:mm" rule as above. The date part comes from
                                        ' DateEnd, set on the line before.
                                        If HourEnd <> "" Then
                                            With FuelsOperations.FuelsOperations.ElementAt(i).Value
                                                Dim OpDATE As Date
                                                OpDATE = .OperationDate
                                                OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                .OperationDate = OpDATE
                                            End With
                                        End If
                                        If FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False Then
                                            FuelsOperations.FuelsOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                            FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False
                                        End If
                                    Next

                                    ' Fuel deliveries of a split item get the voyage numbers and
                                    ' date, then UpdateNew, UpdateDelete or UpdateEdit according
                                    ' to the flags.
                                    For i = 0 To FuelsDeliveries.FuelsDeliveries.Count - 1
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                        FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OperationDate = DateEnd
                                        If HourEnd <> "" Then
                                            With FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value
                                                Dim OpDATE As Date
                                                OpDATE = .OperationDate
                                                OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                .OperationDate = OpDATE
                                            End With
                                        End If
                                        If FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = True Then
                                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateNew(False, "")
                                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False
                                        ElseIf FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsDeleted = True Then
                                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateDelete(False, "")
                                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsDeleted = True
                                        Else
                                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateEdit(False, "")
                                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False
                                        End If
                                    Next

                                    ' Fuel surveys of a split item are handled exactly like the
                                    ' split item's fuel deliveries.
                                    For i = 0 To FuelsSurveys.FuelsSurveys.Count - 1
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                        FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OperationDate = DateEnd
                                        If HourEnd <> "" Then
                                            With FuelsSurveys.FuelsSurveys.ElementAt(i).Value
                                                Dim OpDATE As Date
                                                OpDATE = .OperationDate
                                                OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                .OperationDate = OpDATE
                                            End With
                                        End If
                                        If FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = True Then
                                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateNew(False, "")
                                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False
                                        ElseIf FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsDeleted = True Then
                                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateDelete(False, "")
                                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsDeleted = True
                                        Else
                                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateEdit(False, "")
                                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False
                                        End If
                                    Next
                                    ' Oil operations of a split item get the voyage numbers and
                                    ' date, and are edit-only.
                                    For i = 0 To OilsOperations.OilsOperations.Count - 1
                                        OilsOperations.OilsOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                        OilsOperations.OilsOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                        OilsOperations.OilsOperations.ElementAt(i).Value.OperationDate = DateEnd
                                        If HourEnd <> "" Then
                                            With OilsOperations.OilsOperations.ElementAt(i).Value
                                                Dim OpDATE As Date
                                                OpDATE = .OperationDate
                                                OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                .OperationDate = OpDATE
                                            End With
                                        End If
                                        If OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False Then
                                            OilsOperations.OilsOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                            OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False
                                        End If
                                    Next
                                    ' Oil deliveries of a split item get the voyage numbers and
                                    ' date, and are saved according to their flags with IsNew
                                    ' first.
                                    For i = 0 To OilsDeliveries.OilsDeliveries.Count - 1
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                        OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OperationDate = DateEnd
                                        If HourEnd <> "" Then
                                            With OilsDeliveries.OilsDeliveries.ElementAt(i).Value
                                                Dim OpDATE As Date
                                                OpDATE = .OperationDate
                                                OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                .OperationDate = OpDATE
                                            End With
                                        End If
                                        If OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = True Then
                                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateNew(False, "")
                                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False
                                        ElseIf OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsDeleted = True Then
                                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateDelete(False, "")
                                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsDeleted = False
                                        Else
                                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateEdit(False, "")
                                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False
                                        End If
                                    Next
                                    ' Oil surveys of a split item follow the oil-delivery rule
                                    ' just above.
                                    For i = 0 To OilsSurveys.OilsSurveys.Count - 1
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                        OilsSurveys.OilsSurveys.ElementAt(i).Value.OperationDate = DateEnd
                                        If HourEnd <> "" Then
                                            With OilsSurveys.OilsSurveys.ElementAt(i).Value
                                                Dim OpDATE As Date
                                                OpDATE = .OperationDate
                                                OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                .OperationDate = OpDATE
                                            End With
                                        End If
                                        If OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = True Then
                                            OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateNew(False, "")
                                            OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False
                                        ElseIf OilsSurveys.OilsSurveys.ElementAt(i).Value.IsDeleted = True Then
                                            OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateDelete(False, "")
                                            OilsSurveys.OilsSurveys.ElementAt(i).Value.IsDeleted = False
                                        Else
                                            OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateEdit(False, "")
                                            OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False
                                        End If
                                    Next
                                End If
                                ' Cargo and stoppage records of a split item are guarded
                                ' separately, by the same IsFromExport test as the fuel and oil
                                ' records above.
                                If Not IsFromExport Then
                                    ' Discharging operations of a split item take PortName as
                                    ' their place, in addition to the voyage numbers and date.
                                    For i = 0 To CargoDischargingOperation.CargosOperations.Count - 1
                                        CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                        CargoDischargingOperation.CargosOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                        CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = PortName
                                        CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OperationDate = DateEnd
                                        If HourEnd <> "" Then
                                            With CargoDischargingOperation.CargosOperations.ElementAt(i).Value
                                                Dim OpDATE As Date
                                                OpDATE = .OperationDate
                                                OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                .OperationDate = OpDATE
                                            End With
                                        End If
                                        If CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False Then
                                            CargoDischargingOperation.CargosOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                            CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                                        End If
                                    Next

                                    ' Loading operations of a split item get the same place,
                                    ' voyage numbers and date as the discharging ones.
                                    For i = 0 To CargoLoadingOperation.CargosOperations.Count - 1
                                        CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                        CargoLoadingOperation.CargosOperations.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                        CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = PortName
                                        CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OperationDate = DateEnd
                                        If HourEnd <> "" Then
                                            With CargoLoadingOperation.CargosOperations.ElementAt(i).Value
                                                Dim OpDATE As Date
                                                OpDATE = .OperationDate
                                                OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                .OperationDate = OpDATE
                                            End With
                                        End If
                                        If CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False Then
                                            CargoLoadingOperation.CargosOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                            CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                                        End If
                                    Next

                                    ' Stoppages of a split item take PortName and DateEnd, with
                                    ' the time from HourEnd, and are edit-only.
                                    For i = 0 To Stoppages.DRStoppages.Count - 1
                                        Stoppages.DRStoppages.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                        Stoppages.DRStoppages.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                        Stoppages.DRStoppages.ElementAt(i).Value.StoppagePlace = PortName
                                        Stoppages.DRStoppages.ElementAt(i).Value.StoppageDate = DateEnd
                                        If HourEnd <> "" Then
                                            With Stoppages.DRStoppages.ElementAt(i).Value
                                                Dim OpDATE As Date
                                                OpDATE = .StoppageDate
                                                OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                .StoppageDate = OpDATE
                                            End With
                                        End If
                                        If Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False Then
                                            Stoppages.DRStoppages.ElementAt(i).Value.UpdateEdit(False, "")
                                            Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False
                                        End If

                                    Next
                                End If
                                ' Returning here skips the role switch below, so a split item
                                ' never reaches the CE or CO handling.
                                Return k
                            End If
                            ' Level below 5, not split: each role saves only the child records it
                            ' owns. MA and any other prefix save the DRItems row alone and leave
                            ' every child record as it is.
                            Select Case _OpenerPrefix
                                ' CE below level 5, not split: only the six fuel and oil
                                ' collections are visited. Cargo operations and stoppages keep
                                ' both their memory values and their stored rows.
                                Case "CE"
                                    ' With IsFromExport the CE case saves nothing beyond the row
                                    ' written above.
                                    If Not IsFromExport Then
                                        For i = 0 To FuelsOperations.FuelsOperations.Count - 1
                                            ' For CE, fuel and oil operations keep their own date,
                                            ' DRNumber and voyage numbers. Only their time of day
                                            ' is set from HourEnd. Example: a record at 08:10 with
                                            ' HourEnd "23:59" becomes 23:59 of its own day, not of
                                            ' DateEnd.
                                            If HourEnd <> "" Then
                                                With FuelsOperations.FuelsOperations.ElementAt(i).Value
                                                    Dim OpDATE As Date
                                                    OpDATE = .OperationDate
                                                    OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                    OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                    OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                    .OperationDate = OpDATE
                                                End With
                                            End If
                                            ' An existing fuel operation is saved with only its
                                            ' time of day changed. One flagged IsNew keeps even
                                            ' that change in memory only.
                                            If FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False Then
                                                FuelsOperations.FuelsOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                                FuelsOperations.FuelsOperations.ElementAt(i).Value.IsNew = False
                                            End If
                                        Next

                                        ' Unlike the operations above, CE deliveries and surveys
                                        ' are fully re-stamped with DRNumber, voyage numbers and
                                        ' DateEnd, and can be inserted or deleted.
                                        For i = 0 To FuelsDeliveries.FuelsDeliveries.Count - 1
                                            ' CE deliveries take this entry's OwnerNumber as
                                            ' DRNumber. A CE save therefore changes DRNumber on
                                            ' deliveries and surveys but not on fuel or oil
                                            ' operations.
                                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.DRNumber = OwnerNumber
                                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                            FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.OperationDate = DateEnd
                                            If HourEnd <> "" Then
                                                With FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value
                                                    Dim OpDATE As Date
                                                    OpDATE = .OperationDate
                                                    OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                    OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                    OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                    .OperationDate = OpDATE
                                                End With
                                            End If
                                            If FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = True Then
                                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateNew(False, "")
                                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False
                                            ElseIf FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsDeleted = True Then
                                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateDelete(False, "")
                                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsDeleted = True
                                            Else
                                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.UpdateEdit(False, "")
                                                FuelsDeliveries.FuelsDeliveries.ElementAt(i).Value.IsNew = False
                                            End If
                                        Next

                                        ' Fuel surveys under CE get the full stamp set and the
                                        ' three-way save, like the deliveries above.
                                        For i = 0 To FuelsSurveys.FuelsSurveys.Count - 1
                                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.DRNumber = OwnerNumber
                                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                            FuelsSurveys.FuelsSurveys.ElementAt(i).Value.OperationDate = DateEnd
                                            If HourEnd <> "" Then
                                                With FuelsSurveys.FuelsSurveys.ElementAt(i).Value
                                                    Dim OpDATE As Date
                                                    OpDATE = .OperationDate
                                                    OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                    OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                    OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                    .OperationDate = OpDATE
                                                End With
                                            End If
                                            If FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = True Then
                                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateNew(False, "")
                                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False
                                            ElseIf FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsDeleted = True Then
                                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateDelete(False, "")
                                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsDeleted = True
                                            Else
                                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.UpdateEdit(False, "")
                                                FuelsSurveys.FuelsSurveys.ElementAt(i).Value.IsNew = False
                                            End If
                                        Next
                                        ' Oil operations follow the same time-only rule as fuel
                                        ' operations in this branch.
                                        For i = 0 To OilsOperations.OilsOperations.Count - 1
                                            ' Example: an oil operation at 14:05 on its own day,
                                            ' with HourEnd "09:40", becomes 09:40 of that same
                                            ' day. Its date, DRNumber and voyage numbers are not
                                            ' touched.
                                            If HourEnd <> "" Then
                                                With OilsOperations.OilsOperations.ElementAt(i).Value
                                                    Dim OpDATE As Date
                                                    OpDATE = .OperationDate
                                                    OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                    OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                    OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                    .OperationDate = OpDATE
                                                End With
                                            End If
                                            If OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False Then
                                                OilsOperations.OilsOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                                OilsOperations.OilsOperations.ElementAt(i).Value.IsNew = False
                                            End If
                                        Next
                                        ' Oil deliveries under CE get DRNumber, both voyage
                                        ' numbers and DateEnd, then the flag-driven save.
                                        For i = 0 To OilsDeliveries.OilsDeliveries.Count - 1
                                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.DRNumber = OwnerNumber
                                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                            OilsDeliveries.OilsDeliveries.ElementAt(i).Value.OperationDate = DateEnd
                                            If HourEnd <> "" Then
                                                With OilsDeliveries.OilsDeliveries.ElementAt(i).Value
                                                    Dim OpDATE As Date
                                                    OpDATE = .OperationDate
                                                    OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                    OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                    OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                    .OperationDate = OpDATE
                                                End With
                                            End If
                                            If OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = True Then
                                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateNew(False, "")
                                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False
                                            ElseIf OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsDeleted = True Then
                                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateDelete(False, "")
                                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsDeleted = False
                                            Else
                                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.UpdateEdit(False, "")
                                                OilsDeliveries.OilsDeliveries.ElementAt(i).Value.IsNew = False
                                            End If
                                        Next
                                        ' Oil surveys under CE follow the same rule as oil
                                        ' deliveries under CE.
                                        For i = 0 To OilsSurveys.OilsSurveys.Count - 1
                                            OilsSurveys.OilsSurveys.ElementAt(i).Value.DRNumber = OwnerNumber
                                            OilsSurveys.OilsSurveys.ElementAt(i).Value.OwnerVoyageNumber = OwnerVoyageNumber
                                            OilsSurveys.OilsSurveys.ElementAt(i).Value.ChartererVoyageNumber = ChartererVoyageNumber
                                            OilsSurveys.OilsSurveys.ElementAt(i).Value.OperationDate = DateEnd
                                            If HourEnd <> "" Then
                                                With OilsSurveys.OilsSurveys.ElementAt(i).Value
                                                    Dim OpDATE As Date
                                                    OpDATE = .OperationDate
                                                    OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                    OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                    OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                    .OperationDate = OpDATE
                                                End With
                                            End If
                                            If OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = True Then
                                                OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateNew(False, "")
                                                OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False
                                            ElseIf OilsSurveys.OilsSurveys.ElementAt(i).Value.IsDeleted = True Then
                                                OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateDelete(False, "")
                                                OilsSurveys.OilsSurveys.ElementAt(i).Value.IsDeleted = False
                                            Else
                                                OilsSurveys.OilsSurveys.ElementAt(i).Value.UpdateEdit(False, "")
                                                OilsSurveys.OilsSurveys.ElementAt(i).Value.IsNew = False
                                            End If
                                        Next
                                    End If
                                ' CO below level 5, not split: only the two cargo collections and
                                ' the stoppages are visited. Every fuel and oil record keeps its
                                ' values.
                                Case "CO"

                                    ' With IsFromExport the CO case saves nothing beyond the row
                                    ' written above.
                                    If Not IsFromExport Then
                                        ' For CO, cargo operations keep their own date, place,
                                        ' DRNumber and voyage numbers. Only the time of day comes
                                        ' from HourEnd.
                                        For i = 0 To CargoDischargingOperation.CargosOperations.Count - 1
                                            ' Example: a discharging operation at 03:20 with
                                            ' HourEnd "18:00" becomes 18:00 of its own day.
                                            ' PortName is not copied into it here.
                                            If HourEnd <> "" Then
                                                With CargoDischargingOperation.CargosOperations.ElementAt(i).Value
                                                    Dim OpDATE As Date
                                                    OpDATE = .OperationDate
                                                    OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                    OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                    OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                    .OperationDate = OpDATE
                                                End With
                                            End If
                                            ' An existing discharging operation is saved through
                                            ' UpdateEdit with only its time of day changed.
                                            If CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False Then
                                                CargoDischargingOperation.CargosOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                                CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                                            End If
                                        Next

                                        ' Loading operations under CO get the same time-only
                                        ' change and the same edit-only save as discharging
                                        ' operations.
                                        For i = 0 To CargoLoadingOperation.CargosOperations.Count - 1
                                            If HourEnd <> "" Then
                                                With CargoLoadingOperation.CargosOperations.ElementAt(i).Value
                                                    Dim OpDATE As Date
                                                    OpDATE = .OperationDate
                                                    OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                    OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                    OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                    .OperationDate = OpDATE
                                                End With
                                            End If
                                            If CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False Then
                                                CargoLoadingOperation.CargosOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                                CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                                            End If
                                        Next

                                        ' Stoppages under CO get the same time-only change,
                                        ' applied to StoppageDate.
                                        For i = 0 To Stoppages.DRStoppages.Count - 1
                                            ' Example: with HourEnd "07:05", a stoppage at 22:10
                                            ' becomes 07:05 of the same day, which is earlier than
                                            ' before.
                                            If HourEnd <> "" Then
                                                With Stoppages.DRStoppages.ElementAt(i).Value
                                                    Dim OpDATE As Date
                                                    OpDATE = .StoppageDate
                                                    OpDATE = OpDATE.Add(-OpDATE.TimeOfDay)
                                                    OpDATE = OpDATE.AddHours(HourEnd.Substring(0, 2))
                                                    OpDATE = OpDATE.AddMinutes(HourEnd.Substring(3, 2))
                                                    .StoppageDate = OpDATE
                                                End With
                                            End If
                                            ' A stoppage flagged IsNew gets the new time in memory
                                            ' but is not written by this method.
                                            If Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False Then
                                                Stoppages.DRStoppages.ElementAt(i).Value.UpdateEdit(False, "")
                                                Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False
                                            End If

                                        Next
                                    End If
                            End Select
                    End Select
                    ' Reached after every branch except the split one, which returns earlier with
                    ' the same k.
                    Return k
                Else
                    ' The reader and connection are closed here because this path never reaches
                    ' the Close calls after the update.
                    DR.Close()
                    cnx.Close()
                    ' On this path no child collection is touched, because every child loop runs
                    ' only after the row has been found and updated.
                    Return -2 'No item with this stamp
                End If
            Catch ex As Exception
                ' The error is shown to the user and not rethrown. Since no Return follows, the
                ' function then returns 0, the Integer default. A caller cannot tell this from an
                ' update that matched no row.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsDRItem_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' This runs on every exit from the Try, including each Return above, after the
                ' value to return has been fixed. Calling Close on a SqlConnection that is already
                ' closed does not throw.
                cnx.Close()
            End Try

        End If

    End Function

End Class
