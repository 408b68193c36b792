' Applies the configuration sets chosen for loading. For each key marked True in
' ConfigurationsToLoadSelectedCollection, it picks that set's pair of collections: items to delete
' and items to load. It calls a delete or remove method on every item of the first, then a create
' method on every item of the second. The values those calls return are summed and compared with
' the item counts, giving each set Done or DoneWithErrors in one structConfigurationResults. Ports
' also run ConvertPortsCodes against every vessel in frmZALVINIA.ZALVINIA.Vessels, Units first
' call funUpdateUnits with VesselsConnectionString, and Consumables read the system language from
' frmZALVINIA.ZALVINIA, so those collections and that shared state must be filled before
' ApplyConfiguration is called. The name of the set being applied is kept in a local, so the
' exception handler can flag that one set and still return the others.
Partial Public Class clsConfigurator
    Implements IDisposable

#Region "Declarations - Classes"

#End Region

#Region "Declarations - Classes Collections"


#End Region

#Region "Methods - ApplyConfiguration"

    ''' <summary>
    ''' Applies every selected configuration set and returns one result per set. It never throws:
    ''' any exception ends the run early, marks the set that was running as DoneWithErrors, and
    ''' returns whatever results were already filled in.
    ''' </summary>
    Public Function ApplyConfiguration() As structConfigurationResults
        ' x indexes the selection collection, y the current set's delete list and z its load list.
        ' Each For restarts its own index at 0, so reusing y and z across sets carries nothing
        ' from one set to the next.
        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        ' i accumulates what the delete or remove calls of the current set return, and j what its
        ' load calls return. Only their sum is ever tested, never either counter alone.
        Dim i As Integer = 0
        Dim j As Integer = 0
        ' Holds the key of the last selected set that was started. It is still empty if the
        ' exception happens before any selected set begins; then the Catch matches no Case and
        ' every result stays NothingToDo.
        Dim strCurrentSet As String = ""

        ' Every set starts as NothingToDo. A set that is not selected, or is never reached because
        ' of an exception, is reported that way.
        Dim varConfigurationResults As New structConfigurationResults

        ' Each of the sixteen result fields here has a matching Case in the loop and another in
        ' the Catch. A new set needs all three, or its result stays NothingToDo even when
        ' selected, or is not flagged when it fails.
        varConfigurationResults.AccessDetailsResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.DocumentsGroupsResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.DocumentsLocationsResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.TransfersLocationsResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.PortsResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.PositionsResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.TasksGroupsResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.TasksLayoutsResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.TasksScenariosResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.GeneralDepartmentsResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.ComponentTypesResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.DevicesResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.AutomationCodesResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.UnitsResult = enuConfigurationResults.NothingToDo
        varConfigurationResults.ConsumablesResult = enuConfigurationResults.NothingToDo
        ' No field is left unset, so the structure handed back by either return path carries a
        ' value for all sixteen sets.
        varConfigurationResults.ConsumableGroupsResult = enuConfigurationResults.NothingToDo

        ' If ConfigurationsToLoadSelectedCollection or any list of a selected set is Nothing, the
        ' exception is caught below and later sets stay NothingToDo.
        Try
            ' Sets are applied in the order this collection enumerates its entries, not in the
            ' order of the Case list below, so any set that needs another set's rows in place
            ' first depends on that order.
            For x = 0 To ConfigurationsToLoadSelectedCollection.Count - 1
                ' Entries marked False are passed over, so their result field keeps its
                ' NothingToDo value.
                If ConfigurationsToLoadSelectedCollection.ElementAt(x).Value = True Then
                    ' Recorded before any work in the set, so even an exception on the very first
                    ' delete call is attributed to this set.
                    strCurrentSet = ConfigurationsToLoadSelectedCollection.ElementAt(x).Key
                    ' A key that matches none of the Case strings is skipped without touching any
                    ' result, though strCurrentSet still holds it, and the Catch would then find
                    ' no match for it either.
                    Select Case strCurrentSet
                        Case "AccessDetails"
                            ' i and j count successes for the current set only, so they are reset
                            ' at the start of each Case.
                            i = 0
                            j = 0
                            ' In every set, deletes run before loads. Keep that order when adding
                            ' a set.
                            For y = 0 To AccessDetailsToDeleteCollection.Count - 1
                                i = i + AccessDetailsToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            ' The load loop runs whether or not any delete failed. A failed delete
                            ' lowers i but does not stop the loads of the same set.
                            For z = 0 To AccessDetailsToLoadCollection.Count - 1
                                j = j + AccessDetailsToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            ' The set counts as Done only when the returned values add up to the
                            ' number of items. This assumes each call returns 1 for an item it
                            ' handled, so one failure is enough to report errors. Example: 3
                            ' deletes + 2 loads gives 5, and if one load returns 0 the sum is 4
                            ' and the set is DoneWithErrors. Two empty lists give 0 = 0, so a
                            ' selected but empty set reports Done, not NothingToDo.
                            If i + j = AccessDetailsToDeleteCollection.Count + AccessDetailsToLoadCollection.Count Then
                                varConfigurationResults.AccessDetailsResult = enuConfigurationResults.Done
                            Else
                                ' The result is only a flag. Items that succeeded are not rolled
                                ' back, and which items failed is not recorded.
                                varConfigurationResults.AccessDetailsResult = enuConfigurationResults.DoneWithErrors
                            End If

                        ' DocumentsGroups and the sets after it follow the AccessDetails pattern:
                        ' reset both counters, delete every item in the ToDelete list, load every
                        ' item in the ToLoad list, then compare the sum with both counts.
                        Case "DocumentsGroups"
                            i = 0
                            j = 0
                            For y = 0 To DocumentsGroupsToDeleteCollection.Count - 1
                                i = i + DocumentsGroupsToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To DocumentsGroupsToLoadCollection.Count - 1
                                j = j + DocumentsGroupsToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            ' Example: no deletes and 4 loads that each return 1 give 0 + 4
                            ' against 0 + 4, so the set is Done.
                            If i + j = DocumentsGroupsToDeleteCollection.Count + DocumentsGroupsToLoadCollection.Count Then
                                varConfigurationResults.DocumentsGroupsResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.DocumentsGroupsResult = enuConfigurationResults.DoneWithErrors
                            End If

                        ' Each set reads only its own pair of collections, and the counters reset
                        ' just below keep a shortfall in DocumentsGroups from spilling into this
                        ' set's test.
                        Case "DocumentsLocations"
                            i = 0
                            j = 0
                            For y = 0 To DocumentsLocationsToDeleteCollection.Count - 1
                                i = i + DocumentsLocationsToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To DocumentsLocationsToLoadCollection.Count - 1
                                j = j + DocumentsLocationsToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            ' Example: 2 deletes returning 1 and 1, plus 1 load returning 0, give
                            ' 2 against 3, so the set is DoneWithErrors.
                            If i + j = DocumentsLocationsToDeleteCollection.Count + DocumentsLocationsToLoadCollection.Count Then
                                varConfigurationResults.DocumentsLocationsResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.DocumentsLocationsResult = enuConfigurationResults.DoneWithErrors
                            End If

                        Case "TransfersLocations"
                            i = 0
                            j = 0
                            For y = 0 To TransfersLocationsToDeleteCollection.Count - 1
                                ' Transfer locations use UpdateRemove and UpdateNew with no
                                ' arguments, unlike the other sets.
                                i = i + TransfersLocationsToDeleteCollection.ElementAt(y).Value.UpdateRemove()
                            Next y
                            For z = 0 To TransfersLocationsToLoadCollection.Count - 1
                                j = j + TransfersLocationsToLoadCollection.ElementAt(z).Value.UpdateNew()
                            Next z
                            ' Whatever UpdateRemove and the argument-less UpdateNew return is
                            ' summed and tested exactly as the other sets' calls are.
                            If i + j = TransfersLocationsToDeleteCollection.Count + TransfersLocationsToLoadCollection.Count Then
                                varConfigurationResults.TransfersLocationsResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.TransfersLocationsResult = enuConfigurationResults.DoneWithErrors
                            End If

                        ' Ports is the only set whose success reaches past its own items, into the
                        ' databases of every vessel in the vessel pass below.
                        Case "Ports"
                            i = 0
                            j = 0
                            ' Port deletes and loads use the common UpdateDelete and UpdateNew
                            ' calls; what is special about this set happens only after the success
                            ' test.
                            For y = 0 To PortsToDeleteCollection.Count - 1
                                i = i + PortsToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To PortsToLoadCollection.Count - 1
                                j = j + PortsToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            ' Ports use the same success test as the other sets, but success also
                            ' triggers the vessel database pass below.
                            If i + j = PortsToDeleteCollection.Count + PortsToLoadCollection.Count Then
                                ' PortsResult is set to Done before the vessel pass. If
                                ' ConvertPortsCodes throws, the Catch marks Ports as
                                ' DoneWithErrors and later sets are left as NothingToDo.
                                varConfigurationResults.PortsResult = enuConfigurationResults.Done
                                'To convert the ports codes to port ids
                                For k = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                                    ' This runs once per vessel, using both of its connection
                                    ' strings. It runs only when every port delete and load
                                    ' succeeded. After DoneWithErrors, no vessel database is
                                    ' touched.
                                    ConvertPortsCodes(frmZALVINIA.ZALVINIA.Vessels.ElementAt(k).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.Vessels.ElementAt(k).Value.VesselsConnectionString)
                                Next
                            Else
                                varConfigurationResults.PortsResult = enuConfigurationResults.DoneWithErrors
                            End If

                        ' Positions and every set from here to AutomationCodes, and
                        ' ConsumableGroups too, call UpdateDelete(False, "") and UpdateNew(False,
                        ' ""). Only TransfersLocations, Units and Consumables use other argument
                        ' lists.
                        Case "Positions"
                            i = 0
                            j = 0
                            For y = 0 To PositionsToDeleteCollection.Count - 1
                                i = i + PositionsToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To PositionsToLoadCollection.Count - 1
                                j = j + PositionsToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            ' Example: 1 delete returning 1 and 5 loads of which two return 0 give
                            ' 1 + 3 = 4 against 6, so the set is DoneWithErrors.
                            If i + j = PositionsToDeleteCollection.Count + PositionsToLoadCollection.Count Then
                                varConfigurationResults.PositionsResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.PositionsResult = enuConfigurationResults.DoneWithErrors
                            End If

                        Case "TasksGroups"
                            i = 0
                            j = 0
                            For y = 0 To TasksGroupsToDeleteCollection.Count - 1
                                i = i + TasksGroupsToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To TasksGroupsToLoadCollection.Count - 1
                                j = j + TasksGroupsToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            If i + j = TasksGroupsToDeleteCollection.Count + TasksGroupsToLoadCollection.Count Then
                                varConfigurationResults.TasksGroupsResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.TasksGroupsResult = enuConfigurationResults.DoneWithErrors
                            End If

                        Case "TasksLayouts"
                            i = 0
                            j = 0
                            For y = 0 To TasksLayoutsToDeleteCollection.Count - 1
                                i = i + TasksLayoutsToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To TasksLayoutsToLoadCollection.Count - 1
                                j = j + TasksLayoutsToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            ' Example: 3 deletes and 3 loads all returning 1 give 6 = 6, so the
                            ' set is Done.
                            If i + j = TasksLayoutsToDeleteCollection.Count + TasksLayoutsToLoadCollection.Count Then
                                varConfigurationResults.TasksLayoutsResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.TasksLayoutsResult = enuConfigurationResults.DoneWithErrors
                            End If

                        ' Each task set is handled on its own. Selecting TasksGroups does not
                        ' apply layouts or scenarios unless their keys are also marked True.
                        Case "TasksScenarios"
                            i = 0
                            j = 0
                            For y = 0 To TasksScenariosToDeleteCollection.Count - 1
                                i = i + TasksScenariosToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To TasksScenariosToLoadCollection.Count - 1
                                j = j + TasksScenariosToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            If i + j = TasksScenariosToDeleteCollection.Count + TasksScenariosToLoadCollection.Count Then
                                varConfigurationResults.TasksScenariosResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.TasksScenariosResult = enuConfigurationResults.DoneWithErrors
                            End If

                        Case "GeneralDepartments"
                            i = 0
                            j = 0
                            ' If any UpdateDelete call throws, the counters are never compared.
                            ' The Catch marks GeneralDepartments DoneWithErrors, and the remaining
                            ' items of this set are not attempted.
                            For y = 0 To GeneralDepartmentsToDeleteCollection.Count - 1
                                i = i + GeneralDepartmentsToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To GeneralDepartmentsToLoadCollection.Count - 1
                                j = j + GeneralDepartmentsToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            If i + j = GeneralDepartmentsToDeleteCollection.Count + GeneralDepartmentsToLoadCollection.Count Then
                                varConfigurationResults.GeneralDepartmentsResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.GeneralDepartmentsResult = enuConfigurationResults.DoneWithErrors
                            End If

                        Case "ComponentTypes"
                            i = 0
                            j = 0
                            For y = 0 To ComponentTypesToDeleteCollection.Count - 1
                                i = i + ComponentTypesToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To ComponentTypesToLoadCollection.Count - 1
                                j = j + ComponentTypesToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            If i + j = ComponentTypesToDeleteCollection.Count + ComponentTypesToLoadCollection.Count Then
                                varConfigurationResults.ComponentTypesResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.ComponentTypesResult = enuConfigurationResults.DoneWithErrors
                            End If

                        Case "Devices"
                            i = 0
                            j = 0
                            For y = 0 To DevicesToDeleteCollection.Count - 1
                                i = i + DevicesToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To DevicesToLoadCollection.Count - 1
                                j = j + DevicesToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            If i + j = DevicesToDeleteCollection.Count + DevicesToLoadCollection.Count Then
                                varConfigurationResults.DevicesResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.DevicesResult = enuConfigurationResults.DoneWithErrors
                            End If

                        Case "AutomationCodes"
                            i = 0
                            j = 0
                            For y = 0 To AutomationCodesToDeleteCollection.Count - 1
                                i = i + AutomationCodesToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To AutomationCodesToLoadCollection.Count - 1
                                j = j + AutomationCodesToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            If i + j = AutomationCodesToDeleteCollection.Count + AutomationCodesToLoadCollection.Count Then
                                varConfigurationResults.AutomationCodesResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.AutomationCodesResult = enuConfigurationResults.DoneWithErrors
                            End If

                        ' Units is the only set that runs a step before its delete loop.
                        ' funUpdateUnits gets the class's own VesselsConnectionString, once per
                        ' run, whereas the Ports pass loops over every vessel's connection
                        ' strings. If it throws, Units is marked DoneWithErrors before any unit is
                        ' removed or loaded.
                        Case "Units"
                            i = 0
                            j = 0

                            ' This runs before the unit removals and loads and whatever they
                            ' return. Its result is not checked, so it does not affect
                            ' UnitsResult.
                            funUpdateUnits(VesselsConnectionString)

                            For y = 0 To UnitsToDeleteCollection.Count - 1
                                ' Units are removed with UpdateRemove, and loads pass an extra
                                ' leading True that no other set passes.
                                i = i + UnitsToDeleteCollection.ElementAt(y).Value.UpdateRemove(False, "")
                            Next y
                            For z = 0 To UnitsToLoadCollection.Count - 1
                                j = j + UnitsToLoadCollection.ElementAt(z).Value.UpdateNew(True, False, "")
                            Next z
                            ' Example: 2 removals and 2 loads all returning 1 give 4 = 4, so Units
                            ' is Done whatever funUpdateUnits did.
                            If i + j = UnitsToDeleteCollection.Count + UnitsToLoadCollection.Count Then
                                varConfigurationResults.UnitsResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.UnitsResult = enuConfigurationResults.DoneWithErrors
                            End If

                        ' UpdateDelete gets True and two empty strings, and UpdateNew gets the
                        ' system language, True and two empty strings. No other set passes these
                        ' argument lists.
                        Case "Consumables"
                            i = 0
                            j = 0
                            For y = 0 To ConsumablesToDeleteCollection.Count - 1
                                i = i + ConsumablesToDeleteCollection.ElementAt(y).Value.UpdateDelete(True, "", "")
                            Next y
                            For z = 0 To ConsumablesToLoadCollection.Count - 1
                                ' Consumables are loaded with the system language taken from
                                ' frmZALVINIA.ZALVINIA, so that value must be set before this runs.
                                j = j + ConsumablesToLoadCollection.ElementAt(z).Value.UpdateNew(frmZALVINIA.ZALVINIA.SystemLanguage, True, "", "")
                            Next z
                            ' Example: 1 delete and 2 loads each returning 1 give 1 + 2 = 3
                            ' against 1 + 2, so Consumables is Done.
                            If i + j = ConsumablesToDeleteCollection.Count + ConsumablesToLoadCollection.Count Then
                                varConfigurationResults.ConsumablesResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.ConsumablesResult = enuConfigurationResults.DoneWithErrors
                            End If
                        ' ConsumableGroups is the last Case and uses the same calls as the first
                        ' sets. A set added after it needs its own Case here and in the Catch.
                        Case "ConsumableGroups"
                            i = 0
                            j = 0
                            For y = 0 To ConsumableGroupsToDeleteCollection.Count - 1
                                i = i + ConsumableGroupsToDeleteCollection.ElementAt(y).Value.UpdateDelete(False, "")
                            Next y
                            For z = 0 To ConsumableGroupsToLoadCollection.Count - 1
                                j = j + ConsumableGroupsToLoadCollection.ElementAt(z).Value.UpdateNew(False, "")
                            Next z
                            If i + j = ConsumableGroupsToDeleteCollection.Count + ConsumableGroupsToLoadCollection.Count Then
                                varConfigurationResults.ConsumableGroupsResult = enuConfigurationResults.Done
                            Else
                                varConfigurationResults.ConsumableGroupsResult = enuConfigurationResults.DoneWithErrors
                            End If

                    End Select
                End If
            Next x

            ' Reaching this line means every selected set was processed.
            Return varConfigurationResults

        Catch ex As Exception

            ' The results collected so far are returned. A set that was mid-run when the exception
            ' hit is marked DoneWithErrors. The exception itself is not passed on.
            Select Case strCurrentSet
                ' Only the result of the set named by strCurrentSet changes here. Sets finished
                ' before it keep the Done or DoneWithErrors they were already given.
                Case "AccessDetails"
                    varConfigurationResults.AccessDetailsResult = enuConfigurationResults.DoneWithErrors
                Case "DocumentsGroups"
                    varConfigurationResults.DocumentsGroupsResult = enuConfigurationResults.DoneWithErrors
                Case "DocumentsLocations"
                    varConfigurationResults.DocumentsLocationsResult = enuConfigurationResults.DoneWithErrors
                Case "TransfersLocations"
                    varConfigurationResults.TransfersLocationsResult = enuConfigurationResults.DoneWithErrors
                ' For Ports this covers a failed delete or load call as well as a failure in
                ' ConvertPortsCodes for any vessel. Nothing here undoes work done for vessels
                ' handled before the failure.
                Case "Ports"
                    varConfigurationResults.PortsResult = enuConfigurationResults.DoneWithErrors
                Case "Positions"
                    varConfigurationResults.PositionsResult = enuConfigurationResults.DoneWithErrors
                Case "TasksGroups"
                    varConfigurationResults.TasksGroupsResult = enuConfigurationResults.DoneWithErrors
                Case "TasksLayouts"
                    varConfigurationResults.TasksLayoutsResult = enuConfigurationResults.DoneWithErrors
                Case "TasksScenarios"
                    varConfigurationResults.TasksScenariosResult = enuConfigurationResults.DoneWithErrors
                Case "GeneralDepartments"
                    varConfigurationResults.GeneralDepartmentsResult = enuConfigurationResults.DoneWithErrors
                Case "ComponentTypes"
                    varConfigurationResults.ComponentTypesResult = enuConfigurationResults.DoneWithErrors
                Case "Devices"
                    varConfigurationResults.DevicesResult = enuConfigurationResults.DoneWithErrors
                Case "AutomationCodes"
                    varConfigurationResults.AutomationCodesResult = enuConfigurationResults.DoneWithErrors
                ' For Units this covers a failure inside funUpdateUnits as well as one in the
                ' remove and load loops.
                Case "Units"
                    varConfigurationResults.UnitsResult = enuConfigurationResults.DoneWithErrors
                Case "Consumables"
                    varConfigurationResults.ConsumablesResult = enuConfigurationResults.DoneWithErrors
                Case "ConsumableGroups"
                    varConfigurationResults.ConsumableGroupsResult = enuConfigurationResults.DoneWithErrors
            End Select
            ' A set stopped by an exception and a set that finished with items returning 0 both
            ' show up as DoneWithErrors. The returned structure carries nothing that tells the two
            ' apart.
            Return varConfigurationResults

        End Try
    End Function

#End Region

End Class
