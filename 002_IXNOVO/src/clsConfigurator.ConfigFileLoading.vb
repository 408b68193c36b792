' Reads a gzip-compressed binary configuration file and stages its records in a set of per-kind
' collections keyed by item stamp, without applying them. After a version check, one loop reads
' string keys until an end marker or a read failure. Each key carrying the section prefix names a
' record kind, and the matching Select branch reads that record's tagged fields into a new object.
' The ConfigurationsToLoadSelectedCollection count, the _ConfigurationInProgress flag and the
' integer result tell callers what was found, so the collections are only meaningful after a call
' that returned 1.
Imports System.IO
Imports System.IO.Compression

Partial Public Class clsConfigurator
    Implements IDisposable


    ''' <summary>
    ''' Returns -2 when the stored version differs from the application's major version, -1 when any
    ''' exception escapes the per-field guards, 0 when no record section was recognised, and 1 when
    ''' at least one was. Only the case branches below fill the ...ToLoadCollection members, and
    ''' each record is added under its own ItemStamp. For example, a file holding two Ports records
    ''' and nothing else returns 1, with two entries in PortsToLoadCollection and only "Ports" in
    ''' the selection collection.
    ''' </summary>
    Public Function LoadConfigurationFile() As Integer
        ' The flag stays True for the whole read and is cleared on each of the three exit paths
        ' (version mismatch, normal end and outer Catch), so a caller never sees it left set after
        ' this method returns.
        _ConfigurationInProgress = True

        ' Every staging collection is emptied first so that after the call they hold only items
        ' from this file; a failed load (-1 or -2) leaves them empty or partly filled, never mixed
        ' with a previous file.
        ConfigurationsToLoadSelectedCollection.Clear()
        AccessDetailsToLoadCollection.Clear()
        DocumentsGroupsToLoadCollection.Clear()
        DocumentsLocationsToLoadCollection.Clear()

        TransfersLocationsToLoadCollection.Clear()
        PortsToLoadCollection.Clear()
        PositionsToLoadCollection.Clear()
        TasksGroupsToLoadCollection.Clear()
        TasksLayoutsToLoadCollection.Clear()
        TasksScenariosToLoadCollection.Clear()

        GeneralDepartmentsToLoadCollection.Clear()
        ComponentTypesToLoadCollection.Clear()
        DevicesToLoadCollection.Clear()
        AutomationCodesToLoadCollection.Clear()

        UnitsToLoadCollection.Clear()

        ConsumablesToLoadCollection.Clear()
        ConsumableGroupsToLoadCollection.Clear()

        ' Both are declared outside the Try so that the outer Catch can see which of them was
        ' created and close it.
        Dim FS As FileStream = Nothing
        Dim BR As BinaryReader = Nothing
        Try
            ' The file is opened for reading only, so a missing or locked file throws here and
            ' the result is -1.
            FS = New FileStream(_ConfigPathFileName, FileMode.Open, FileAccess.Read)
            ' The reader sits on top of the decompressing stream, so every Read call below
            ' consumes decompressed bytes and the file must have been written through a matching
            ' gzip compressor.
            Dim GZS As GZipStream = New GZipStream(FS, CompressionMode.Decompress)
            BR = New BinaryReader(GZS)
            ' The first four decompressed bytes are read as a little-endian Int32 version stamp
            ' before any string, so the writer must put the version first.
            _ConfigVersion = BR.ReadInt32
            ' Only the major part of the application version is compared, so a file stamped 3
            ' loads in any 3.x build, while a file stamped 3 opened by a 4.x build returns -2
            ' before any record is read.
            If _ConfigVersion <> My.Application.Info.Version.Major Then
                ' Closing the BinaryReader also closes the GZipStream and the FileStream under it,
                ' so no separate close is needed on this early return.
                BR.Close()
                _ConfigurationInProgress = False
                Return -2
            End If


            ' These marker strings are compared against values read from the stream:
            ' SectionEndString1 follows every record, SectionEndString2 ends the key loop, and
            ' SectionEndString3 is the two-character value that LeftRemainString must yield for a
            ' key to count as a section header.
            Dim SectionEndString1 As String = Chr(&H87) & Chr(&H87) & Chr(&H87)
            Dim SectionEndString2 As String = Chr(&H87) & Chr(&H87) & Chr(&H87) & Chr(&H87)
            Dim SectionEndString3 As String = Chr(&H87) & Chr(&H87)
            Dim ConfigurationEndString As String = Chr(&H87) & Chr(&H86)
            Dim ConfigurationBeginString As String = Chr(&H86) & Chr(&H86)
            ' SectionKey is declared outside the loop on purpose of scope: it keeps its value
            ' across iterations, so a record without an ItemStamp tag reuses the key of the record
            ' read before it.
            Dim ConfigurationKey As String = ""
            Dim ConfigurationName As String = ""
            Dim SectionKey As String = ""


            ' The upper bound only caps how many keys one call can read; a normal file leaves the
            ' loop through Exit For when the end marker arrives or a read fails.
            For iC As Integer = 1 To 10000000
                Try
                    ' A failed ReadString, such as the end-of-stream exception at the end of the
                    ' decompressed data, is turned into the end marker, so running out of data
                    ' ends the loop normally and yields 0 or 1, not -1. A file holding only the
                    ' version stamp therefore returns 0.
                    ConfigurationKey = BR.ReadString
                Catch ex As Exception
                    ConfigurationKey = SectionEndString2
                End Try

                Select Case ConfigurationKey
                    Case (SectionEndString2)
                        Exit For
                    ' An empty key does nothing, and the loop moves on to read the next string.
                    Case ("")
                    Case Else
                        ' Keys whose two-character prefix does not match SectionEndString3 fall
                        ' through with no branch taken, so stray strings between records are
                        ' skipped one at a time.
                        If LeftRemainString(ConfigurationKey, 2) = SectionEndString3 Then
                            ' The section name comes from LeftTrimString on the header key, and
                            ' the Select below compares it exactly, so letter case and spelling
                            ' must match the writer's.
                            ConfigurationName = LeftTrimString(ConfigurationKey, 2)
                            ' The string that follows the header is consumed here so that the next
                            ' read lands on the first field tag of the record.
                            ConfigurationKey = BR.ReadString
                            LeftTrimString(ConfigurationKey, 2)
                            Select Case ConfigurationName
                                ' Each branch handles exactly one record, which means every item
                                ' in the file carries its own header and the same section name
                                ' appears once per item.
                                Case ("AccessDetails")
                                    Try
                                        ' Every record of a section repeats this Add; the Try lets
                                        ' a throwing repeat pass without ending the load, and the
                                        ' count of this collection alone later decides between
                                        ' results 0 and 1.
                                        ConfigurationsToLoadSelectedCollection.Add("AccessDetails", True)
                                    Catch ex As Exception

                                    End Try

                                    ' The first tag must be ItemStamp for a new item to be
                                    ' created; its value becomes the collection key. The Add is
                                    ' not guarded, so a second record with the same stamp throws
                                    ' to the outer Catch and the whole load returns -1.
                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        AccessDetailsToLoadCollection.Add(SectionKey, New clsLevelAccessDetails)
                                    End If

                                    ' When the tag was not ItemStamp, this lookup uses the
                                    ' previous SectionKey, so the fields land in the earlier item;
                                    ' on the first record the empty key is not present and the
                                    ' lookup throws to the outer Catch.
                                    AccessDetailsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        ' Each field is a tag string followed by its value, and
                                        ' each sits in its own Try so that one bad value leaves
                                        ' that property at its default while the following fields
                                        ' are still read. The tags are read in a fixed order that
                                        ' must match the writer's order.
                                        If LeftTrimString(BR.ReadString, 2) = "AccessKey" Then
                                            AccessDetailsToLoadCollection(SectionKey).AccessKey = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "FrameName" Then
                                            AccessDetailsToLoadCollection(SectionKey).FrameName = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "ControlName" Then
                                            AccessDetailsToLoadCollection(SectionKey).ControlName = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "Description" Then
                                            AccessDetailsToLoadCollection(SectionKey).Description = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "L0" Then
                                            ' ReadBoolean consumes a single byte, so the writer
                                            ' must store these level flags as one-byte booleans
                                            ' right after their tags.
                                            AccessDetailsToLoadCollection(SectionKey).L0 = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "L1" Then
                                            AccessDetailsToLoadCollection(SectionKey).L1 = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "L2" Then
                                            AccessDetailsToLoadCollection(SectionKey).L2 = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "L3" Then
                                            AccessDetailsToLoadCollection(SectionKey).L3 = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "L4" Then
                                            AccessDetailsToLoadCollection(SectionKey).L4 = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "L5" Then
                                            AccessDetailsToLoadCollection(SectionKey).L5 = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "L6" Then
                                            AccessDetailsToLoadCollection(SectionKey).L6 = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "L7" Then
                                            AccessDetailsToLoadCollection(SectionKey).L7 = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "L8" Then
                                            AccessDetailsToLoadCollection(SectionKey).L8 = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "L9" Then
                                            AccessDetailsToLoadCollection(SectionKey).L9 = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    ' This read consumes the record trailer, leaving the stream at
                                    ' the next header key for the loop.
                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("DocumentsGroups")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("DocumentsGroups", True)
                                    Catch ex As Exception

                                    End Try

                                    ' Document groups follow the same shape as access details:
                                    ' ItemStamp first, then three string fields in the order
                                    ' GroupName, GroupPrefix, GroupDescription, then the trailer.
                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        DocumentsGroupsToLoadCollection.Add(SectionKey, New clsDocumentGroup)
                                    End If

                                    DocumentsGroupsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "GroupName" Then
                                            DocumentsGroupsToLoadCollection(SectionKey).GroupName = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "GroupPrefix" Then
                                            DocumentsGroupsToLoadCollection(SectionKey).GroupPrefix = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "GroupDescription" Then
                                            DocumentsGroupsToLoadCollection(SectionKey).GroupDescription = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("DocumentsLocations")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("DocumentsLocations", True)
                                    Catch ex As Exception

                                    End Try

                                    ' Document location items are created without a connection
                                    ' string, unlike the transfer locations, ports and other kinds
                                    ' below that receive _VesselsConnectionString.
                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        DocumentsLocationsToLoadCollection.Add(SectionKey, New clsDocumentLocation)
                                    End If

                                    DocumentsLocationsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "LocationName" Then
                                            DocumentsLocationsToLoadCollection(SectionKey).LocationName = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "LocationIncharged" Then
                                            DocumentsLocationsToLoadCollection(SectionKey).LocationIncharged = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "LocationDescription" Then
                                            DocumentsLocationsToLoadCollection(SectionKey).LocationDescription = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("TransfersLocations")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("TransfersLocations", True)
                                    Catch ex As Exception

                                    End Try

                                    ' Transfer location tags carry a TRL_ prefix, including the
                                    ' stamp tag, so a writer producing plain ItemStamp here would
                                    ' leave no item created for the record.
                                    If LeftTrimString(BR.ReadString, 2) = "TRL_ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' Each staged transfer location gets the current
                                        ' _VesselsConnectionString at creation, so that field must
                                        ' be set before this method runs.
                                        TransfersLocationsToLoadCollection.Add(SectionKey, New clsMATransferLocation(_VesselsConnectionString))
                                    End If

                                    TransfersLocationsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TRL_IsDeleted" Then
                                            ' IsDeleted is read as a one-byte boolean, the second
                                            ' field in this record after the stamp.
                                            TransfersLocationsToLoadCollection(SectionKey).IsDeleted = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TRL_LocationVesselName" Then
                                            TransfersLocationsToLoadCollection(SectionKey).LocationVesselName = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TRL_LocationVesselDepartment" Then
                                            TransfersLocationsToLoadCollection(SectionKey).LocationVesselDepartment = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TRL_Remarks" Then
                                            TransfersLocationsToLoadCollection(SectionKey).Remarks = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TRL_DateModified" Then
                                            ' The date travels as text and is converted with CDate
                                            ' under the current culture; a string that does not
                                            ' parse throws inside this Try, so DateModified keeps
                                            ' its default while the stream stays aligned because
                                            ' the value was already read.
                                            TransfersLocationsToLoadCollection(SectionKey).DateModified = CDate(BR.ReadString)
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("Ports")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("Ports", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        PortsToLoadCollection.Add(SectionKey, New clsPort(_VesselsConnectionString))
                                    End If

                                    ' Port items are stamped from the header's SectionKey the same
                                    ' way as the other kinds, so ItemStamp always equals the key
                                    ' under which the item sits in PortsToLoadCollection.
                                    PortsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "PortName" Then
                                            ' Port tags map to the properties with the Common
                                            ' suffix, so the tag name and the property name differ
                                            ' here; tag "PortName" fills PortNameCommon.
                                            PortsToLoadCollection(SectionKey).PortNameCommon = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "PortCountry" Then
                                            PortsToLoadCollection(SectionKey).PortCountryCommon = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "Prefix" Then
                                            PortsToLoadCollection(SectionKey).PrefixCommon = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "IsEUPort" Then
                                            ' The two boolean flags are read as one byte each and
                                            ' come before the date field in the stream.
                                            PortsToLoadCollection(SectionKey).IsEUPortCommon = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "IsEUPortToDate" Then
                                            PortsToLoadCollection(SectionKey).IsEUPortToDateCommon = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "EUPortToDate" Then
                                            ' As with other dates, EUPortToDateCommon is parsed
                                            ' from a string with CDate, so its text form depends
                                            ' on the culture of the writing and reading machines.
                                            PortsToLoadCollection(SectionKey).EUPortToDateCommon = CDate(BR.ReadString)
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("Positions")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("Positions", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' Positions need no connection string; the record holds
                                        ' three string fields after the stamp.
                                        PositionsToLoadCollection.Add(SectionKey, New clsPosition)
                                    End If

                                    PositionsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "PositionPolish" Then
                                            PositionsToLoadCollection(SectionKey).PositionPolish = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "PositionEnglish" Then
                                            PositionsToLoadCollection(SectionKey).PositionEnglish = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "Prefix" Then
                                            PositionsToLoadCollection(SectionKey).Prefix = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("TasksGroups")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("TasksGroups", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' Task groups and task layouts share the TaskNo, TaskName
                                        ' and TaskDescription fields, and both are created here
                                        ' without a connection string.
                                        TasksGroupsToLoadCollection.Add(SectionKey, New clsTaskGroup)
                                    End If

                                    TasksGroupsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TaskNo" Then
                                            TasksGroupsToLoadCollection(SectionKey).TaskNo = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TaskName" Then
                                            TasksGroupsToLoadCollection(SectionKey).TaskName = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TaskDescription" Then
                                            TasksGroupsToLoadCollection(SectionKey).TaskDescription = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("TasksLayouts")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("TasksLayouts", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        TasksLayoutsToLoadCollection.Add(SectionKey, New clsTaskLayout)
                                    End If

                                    TasksLayoutsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TaskNo" Then
                                            TasksLayoutsToLoadCollection(SectionKey).TaskNo = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TaskName" Then
                                            TasksLayoutsToLoadCollection(SectionKey).TaskName = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "TaskDescription" Then
                                            TasksLayoutsToLoadCollection(SectionKey).TaskDescription = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        ' Task layouts carry one more string than task groups, so
                                        ' their record has four fields after the stamp before the
                                        ' trailer.
                                        If LeftTrimString(BR.ReadString, 2) = "TaskString" Then
                                            TasksLayoutsToLoadCollection(SectionKey).TaskString = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("TasksScenarios")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("TasksScenarios", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' Task scenarios hold three strings after the stamp: name,
                                        ' description and details, read in that order.
                                        TasksScenariosToLoadCollection.Add(SectionKey, New clsTaskScenario)
                                    End If

                                    TasksScenariosToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "ScenarioName" Then
                                            TasksScenariosToLoadCollection(SectionKey).ScenarioName = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "ScenarioDescription" Then
                                            TasksScenariosToLoadCollection(SectionKey).ScenarioDescription = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "ScenarioDetails" Then
                                            TasksScenariosToLoadCollection(SectionKey).ScenarioDetails = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("GeneralDepartments")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("GeneralDepartments", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' General departments take the connection string at
                                        ' creation and carry four string fields after the stamp.
                                        GeneralDepartmentsToLoadCollection.Add(SectionKey, New clsMAGeneralDepartment(_VesselsConnectionString))
                                    End If

                                    GeneralDepartmentsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "GeneralDepartmentTitle" Then
                                            GeneralDepartmentsToLoadCollection(SectionKey).GeneralDepartmentTitle = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "GeneralDepartmentLeter" Then
                                            ' The tag text is matched exactly as the writer
                                            ' spelled it, so changing the spelling on one side
                                            ' alone would leave this property at its default.
                                            GeneralDepartmentsToLoadCollection(SectionKey).GeneralDepartmentLeter = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "CompanyDepartment" Then
                                            GeneralDepartmentsToLoadCollection(SectionKey).CompanyDepartment = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "GeneralDepartmentDescription" Then
                                            GeneralDepartmentsToLoadCollection(SectionKey).GeneralDepartmentDescription = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("ComponentTypes")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("ComponentTypes", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' Component types mix two strings with a trailing boolean,
                                        ' so the writer must emit IsReportRequired last and as a
                                        ' single byte.
                                        ComponentTypesToLoadCollection.Add(SectionKey, New clsMAComponentType(_VesselsConnectionString))
                                    End If

                                    ComponentTypesToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "ComponentTypeTitle" Then
                                            ComponentTypesToLoadCollection(SectionKey).ComponentTypeTitle = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "ComponentTypeDescription" Then
                                            ComponentTypesToLoadCollection(SectionKey).ComponentTypeDescription = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "IsReportRequired" Then
                                            ComponentTypesToLoadCollection(SectionKey).IsReportRequired = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("Devices")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("Devices", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' Devices begin with the IsDeleted flag right after the
                                        ' stamp, before the two string fields.
                                        DevicesToLoadCollection.Add(SectionKey, New clsMADevice(_VesselsConnectionString))
                                    End If

                                    DevicesToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "IsDeleted" Then
                                            DevicesToLoadCollection(SectionKey).IsDeleted = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "DeviceTitle" Then
                                            DevicesToLoadCollection(SectionKey).DeviceTitle = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "DeviceDescription" Then
                                            DevicesToLoadCollection(SectionKey).DeviceDescription = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("AutomationCodes")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("AutomationCodes", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' Automation codes follow the same layout as devices: a
                                        ' deletion flag, then a code and its description.
                                        AutomationCodesToLoadCollection.Add(SectionKey, New clsMAAutomationCode(_VesselsConnectionString))
                                    End If

                                    AutomationCodesToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "IsDeleted" Then
                                            AutomationCodesToLoadCollection(SectionKey).IsDeleted = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "AutomationCode" Then
                                            AutomationCodesToLoadCollection(SectionKey).AutomationCode = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "AutomationCodeDescription" Then
                                            AutomationCodesToLoadCollection(SectionKey).AutomationCodeDescription = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("Units")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("Units", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' Units are created with an empty first argument and the
                                        ' connection string, then filled from the record's five
                                        ' fields.
                                        UnitsToLoadCollection.Add(SectionKey, New clsMAUnit("", _VesselsConnectionString))
                                    End If

                                    UnitsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "IsDeleted" Then
                                            UnitsToLoadCollection(SectionKey).IsDeleted = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "UnitTitle" Then
                                            UnitsToLoadCollection(SectionKey).UnitTitle = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "UnitTitleEng" Then
                                            UnitsToLoadCollection(SectionKey).UnitTitleEng = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "UnitDescription" Then
                                            UnitsToLoadCollection(SectionKey).UnitDescription = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "DateModified" Then
                                            ' DateModified is stored as text and parsed with
                                            ' CDate, so a value that fails to parse leaves the
                                            ' unit's default date without disturbing the fields
                                            ' that follow.
                                            UnitsToLoadCollection(SectionKey).DateModified = CDate(BR.ReadString)
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("Consumables")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("Consumables", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' Each staged consumable takes the system language from
                                        ' frmZALVINIA.ZALVINIA when it is created.
                                        ConsumablesToLoadCollection.Add(SectionKey, New clsPOConsumable("", False, _VesselsConnectionString, My.Forms.frmZALVINIA.ZALVINIA.SystemLanguage))
                                    End If

                                    ConsumablesToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "IsOrderReasonRequired" Then
                                            ' Consumable records start with two one-byte flags
                                            ' after the stamp, then five strings and a price,
                                            ' eight fields in all before the trailer.
                                            ConsumablesToLoadCollection(SectionKey).IsOrderReasonRequired = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "IsOriginalConsumable" Then
                                            ConsumablesToLoadCollection(SectionKey).IsOriginalConsumable = BR.ReadBoolean
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "ConsumableNumber" Then
                                            ConsumablesToLoadCollection(SectionKey).ConsumableNumber = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "ConsumableTitle" Then
                                            ConsumablesToLoadCollection(SectionKey).ConsumableTitle = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "Remarks" Then
                                            ConsumablesToLoadCollection(SectionKey).Remarks = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "UnitItemStamp" Then
                                            ' UnitItemStamp is kept as a plain string here; this
                                            ' method does not check it against
                                            ' UnitsToLoadCollection, so a consumable may name a
                                            ' unit missing from the file.
                                            ConsumablesToLoadCollection(SectionKey).UnitItemStamp = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "UnitPrice" Then
                                            ' UnitPrice is read with ReadSingle, which takes four
                                            ' bytes, so the writer must store it as a 32-bit float
                                            ' and not as text or a double.
                                            ConsumablesToLoadCollection(SectionKey).UnitPrice = BR.ReadSingle
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "UnitPriceCurrency" Then
                                            ConsumablesToLoadCollection(SectionKey).UnitPriceCurrency = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                Case ("ConsumableGroups")

                                    Try
                                        ConfigurationsToLoadSelectedCollection.Add("ConsumableGroups", True)
                                    Catch ex As Exception

                                    End Try

                                    If LeftTrimString(BR.ReadString, 2) = "ItemStamp" Then
                                        SectionKey = BR.ReadString
                                        ' Consumable groups take the connection string and three
                                        ' strings: group number, title and remarks.
                                        ConsumableGroupsToLoadCollection.Add(SectionKey, New clsPOConsumableGroup(_VesselsConnectionString))
                                    End If

                                    ConsumableGroupsToLoadCollection(SectionKey).ItemStamp = SectionKey

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "GroupNumber" Then
                                            ConsumableGroupsToLoadCollection(SectionKey).GroupNumber = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "GroupTitle" Then
                                            ConsumableGroupsToLoadCollection(SectionKey).GroupTitle = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        If LeftTrimString(BR.ReadString, 2) = "Remarks" Then
                                            ConsumableGroupsToLoadCollection(SectionKey).Remarks = BR.ReadString
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    If BR.ReadString <> SectionEndString1 Then
                                    End If

                                ' An unrecognised section name stages nothing and adds nothing to
                                ' the selection collection, and the loop goes on to read the next
                                ' string as a key.
                                Case Else

                            End Select
                        End If
                End Select
            Next
            ' The normal path and the version check close the reader here. On the -1 path the
            ' outer Catch closes it.
            BR.Close()
            ' The flag is cleared before the result is set, so a caller that reads it after a
            ' successful return sees False.
            _ConfigurationInProgress = False

            ' The result depends only on whether any known section was met, not on how many items
            ' were staged; a file whose headers all named unknown sections returns 0.
            If ConfigurationsToLoadSelectedCollection.Count = 0 Then
                LoadConfigurationFile = 0
            Else
                LoadConfigurationFile = 1
            End If
        Catch ex As Exception
            ' Only one close is needed because closing the reader closes the streams beneath it;
            ' the FileStream is closed directly only when the failure came before the reader
            ' existed.
            If BR IsNot Nothing Then
                BR.Close()
            ElseIf FS IsNot Nothing Then
                FS.Close()
            End If
            _ConfigurationInProgress = False
            ' Every exception that reaches here, whether from opening the file, reading the gzip
            ' data, a duplicate item stamp or a missing key lookup, gives the same -1, so callers
            ' cannot tell these causes apart by the return value.
            LoadConfigurationFile = -1
        End Try


    End Function


End Class
