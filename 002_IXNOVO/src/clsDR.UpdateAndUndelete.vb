' Saves a daily report's header and items, restores a deleted report, exports copies and reports
' completion. Update writes the header and then each item according to its IsNew and IsDeleted
' flags, logging deletions and field changes against the ghost copies. It then reloads everything
' through _ConnectionString. Next it builds ordered queues of live items for this report and for
' the previous report (DRItemsLast). Finally it fills blank sea and port transition hours from
' neighbouring items. UnDelete restores the header and all items and reloads them the same way.
Imports IXNOVO.modCom

Partial Public Class clsDR
    Implements IDisposable



    Sub Update()

        Dim i As Integer

        'DailyReportHeader
        Select Case DRHeader.IsNew
            Case True
                ' A new header is inserted whatever the user's access level; only the delete and
                ' edit paths below are limited by access level.
                DRHeader.UpdateNew(False)
                ' Clearing IsNew stops a later Update from inserting the same header a second
                ' time.
                DRHeader.IsNew = False
            Case Else
                Select Case DRHeader.IsDeleted
                    Case True
                        ' At access level 4 or below, a deleted or edited header is neither
                        ' written nor logged, though the items loop below still runs without any
                        ' access check.
                        If StrToInt(frmZALVINIA.ZALVINIA.User.AccessLevel) > 4 Then
                            DRHeader.UpdateDelete(False)
                            procLogInChangeDRHeader(DRHeader.ItemStamp, "Daily Report header - deleted.", "-", "-", "1")
                            DRHeader.IsDeleted = True
                        End If
                    Case Else
                        If StrToInt(frmZALVINIA.ZALVINIA.User.AccessLevel) > 4 Then
                            DRHeader.UpdateEdit(False)
                            ' The edit is logged by comparing the header with DRHeaderGhost, so
                            ' the ghost must still hold the values from before the edit.
                            procLogInChangesDRHeader(DRHeader, DRHeaderGhost)
                        End If
                End Select
        End Select


        'insert or edit DRItems

        For i = 0 To DRItems.DRItemsCollection.Count - 1
            ' Voyage numbers are copied from the header before each item is written, so every
            ' saved item carries the header's current values even if the header changed them.
            DRItems.DRItemsCollection.ElementAt(i).Value.OwnerVoyageNumber = DRHeader.OwnerVoyageNumber
            DRItems.DRItemsCollection.ElementAt(i).Value.ChartererVoyageNumber = DRHeader.ChartererVoyageNumber

            Select Case DRItems.DRItemsCollection.ElementAt(i).Value.IsNew
                Case True
                    DRItems.DRItemsCollection.ElementAt(i).Value.UpdateNew(False)
                    DRItems.DRItemsCollection.ElementAt(i).Value.IsNew = False
                Case Else
                    Select Case DRItems.DRItemsCollection.ElementAt(i).Value.IsDeleted
                        Case True
                            DRItems.DRItemsCollection.ElementAt(i).Value.UpdateDelete(False)
                            ' The deletion is logged only after UpdateDelete has run, so the log
                            ' follows the write.
                            procLogInChangeDRItem(DRItems.DRItemsCollection.ElementAt(i).Value, "Daily report element - deleted.", "-", "-", "1")
                            DRItems.DRItemsCollection.ElementAt(i).Value.IsDeleted = True
                        Case Else

                            DRItems.DRItemsCollection.ElementAt(i).Value.UpdateEdit(False)
                            ' The ghost is matched by position i, not by key, so DRItemsGhosts
                            ' must hold an entry at each index of DRItems in the same order.
                            procLogInChangesDRItems(DRItems.DRItemsCollection.ElementAt(i).Value, DRItemsGhosts.DRItemsCollection.ElementAt(i).Value)
                            DRItems.DRItemsCollection.ElementAt(i).Value.IsNew = False
                    End Select
            End Select
        Next

        'reload object
        _IsEdited = False
        ' The header is reloaded by _Number and each item by its collection key, so the filling
        ' below works on the stored values rather than the edited ones.
        DRHeader.LoadByNumber(_Number, _ConnectionString)
        For i = 0 To DRItems.DRItemsCollection.Count - 1
            DRItems.DRItemsCollection.ElementAt(i).Value.LoadByItemStamp(DRItems.DRItemsCollection.ElementAt(i).Key, _ConnectionString)
        Next


        'set sort list for item for actions (+>- stops)
        DRItemsQueue.Clear()
        ' Each live item goes in under its Count, with its collection key as the value. The loop
        ' at the end walks this queue by position, so queue order decides which items count as
        ' previous and next.
        For i = 0 To DRItems.DRItemsCollection.Count - 1
            If Not DRItems.DRItemsCollection.ElementAt(i).Value.IsDeleted Then DRItemsQueue.Add(DRItems.DRItemsCollection.ElementAt(i).Value.Count, DRItems.DRItemsCollection.ElementAt(i).Key)
        Next

        'fill in attension actions (->- stops)
        DRItemsQueueLast.Clear()
        ' Only the last entry of this queue is ever read. It is the previous report's final live
        ' item, used as the predecessor of this report's first item.
        For i = 0 To DRItemsLast.DRItemsCollection.Count - 1
            If Not DRItemsLast.DRItemsCollection.ElementAt(i).Value.IsDeleted Then DRItemsQueueLast.Add(DRItemsLast.DRItemsCollection.ElementAt(i).Value.Count, DRItemsLast.DRItemsCollection.ElementAt(i).Key)
        Next

        ' Each step looks only at the immediate neighbours in the queue. An item whose Type is
        ' neither Sea nor Port gets no hours filled, but it still counts as a non-Sea and non-Port
        ' neighbour for the items beside it.
        For i = 0 To DRItemsQueue.Count - 1
            'Sea:  filling "HourCOSP"  HourEOSP

            If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).Type = "Sea" And Not _IsTimetableVessel Then
                ' The first item has no predecessor inside this report, so its COSP check looks to
                ' the previous report instead, while its EOSP check below is the same as for any
                ' other item.
                If i = 0 Then
                    ' For the first item the predecessor is the last live item of the previous
                    ' report. This applies only when the header Count is above 1 and that report
                    ' has live items.
                    If DRHeader.Count > 1 And DRItemsQueueLast.Count > 0 Then
                        ' A Sea item after a non-Sea item marks the start of sea passage. For
                        ' example, if the previous report ends with a Port item, this first Sea
                        ' item's blank HourCOSP takes its HourBegin, such as 08:30.
                        If DRItemsLast.DRItemsCollection(DRItemsQueueLast.Last.Value).Type <> "Sea" Then
                            ' Both an empty string and "  :" are treated as blank, so an hour the
                            ' user already entered is never overwritten.
                            If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourCOSP = "" Or DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourCOSP = "  :" Then
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourCOSP = DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourBegin
                                ' The filled hour is written at once, because the reload above has
                                ' already happened and no later step saves it.
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).UpdateEdit()
                            End If
                        End If
                    End If

                    ' The last item in the queue has no successor, so its HourEOSP is never filled
                    ' here. With a queue of Sea, Sea, Port, only the second Sea item gets HourEOSP
                    ' set to its HourEnd.
                    If i < DRItemsQueue.Count - 1 Then
                        If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i + 1).Value).Type <> "Sea" Then
                            If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourEOSP = "" Or DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourEOSP = "  :" Then
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourEOSP = DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourEnd
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).UpdateEdit()
                            End If
                        End If
                    End If
                Else
                    'not first record
                    If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i - 1).Value).Type <> "Sea" Then
                        ' For a middle item the predecessor is the previous queue entry of this
                        ' report. With Port then Sea, the Sea item's blank HourCOSP takes its
                        ' HourBegin.
                        If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourCOSP = "" Or DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourCOSP = "  :" Then
                            DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourCOSP = DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourBegin
                            DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).UpdateEdit()
                        End If
                    End If

                    If i < DRItemsQueue.Count - 1 Then
                        If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i + 1).Value).Type <> "Sea" Then
                            If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourEOSP = "" Or DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourEOSP = "  :" Then
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourEOSP = DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourEnd
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).UpdateEdit()
                            End If
                        End If
                    End If
                End If


            End If

            'Port: filling HourBerthed HourUnberthed
            If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).Type = "Port" Then
                ' Unlike the Sea block, this one runs whatever the value of _IsTimetableVessel,
                ' and it fills berthing hours by the same neighbour rules.
                If i = 0 Then
                    If DRHeader.Count > 1 And DRItemsQueueLast.Count > 0 Then
                        ' A first Port item after a report that ended in a non-Port item is
                        ' treated as berthing at its HourBegin.
                        If DRItemsLast.DRItemsCollection(DRItemsQueueLast.Last.Value).Type <> "Port" Then
                            If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourBerthed = "" Or DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourBerthed = "  :" Then
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourBerthed = DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourBegin
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).UpdateEdit()
                            End If
                        End If
                    End If
                    ' A Port item followed by a non-Port item is treated as unberthing at its
                    ' HourEnd. The last queued item again gets nothing.
                    If i < DRItemsQueue.Count - 1 Then
                        If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i + 1).Value).Type <> "Port" Then
                            If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourUnberthed = "" Or DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourUnberthed = "  :" Then
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourUnberthed = DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourEnd
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).UpdateEdit()
                            End If
                        End If
                    End If
                Else
                    'not first record
                    If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i - 1).Value).Type <> "Port" Then
                        ' The predecessor is within this report, so berthing is inferred only when
                        ' the item before it is not a Port item.
                        If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourBerthed = "" Or DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourBerthed = "  :" Then
                            DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourBerthed = DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourBegin
                            DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).UpdateEdit()
                        End If
                    End If
                    If i < DRItemsQueue.Count - 1 Then
                        If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i + 1).Value).Type <> "Port" Then
                            If DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourUnberthed = "" Or DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourUnberthed = "  :" Then
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourUnberthed = DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).HourEnd
                                DRItems.DRItemsCollection(DRItemsQueue.ElementAt(i).Value).UpdateEdit()
                            End If
                        End If
                    End If
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Restores the header and every item with no access-level check. Each restore is logged before
    ''' its IsDeleted flag is cleared.
    ''' </summary>
    Sub UnDelete()
        DRHeader.UpdateUnDelete(False)
        DRHeader.IsNew = False
        procLogInChangeDRHeader(DRHeader.ItemStamp, "Daily Report header - undeleted.", "-", "-", "1")
        DRHeader.IsDeleted = False

        Dim i As Integer
        ' Every item in the collection is undeleted and logged, including items that were never
        ' deleted. Voyage numbers are recopied from the header first, as in Update.
        For i = 0 To DRItems.DRItemsCollection.Count - 1
            DRItems.DRItemsCollection.ElementAt(i).Value.OwnerVoyageNumber = DRHeader.OwnerVoyageNumber
            DRItems.DRItemsCollection.ElementAt(i).Value.ChartererVoyageNumber = DRHeader.ChartererVoyageNumber
            DRItems.DRItemsCollection.ElementAt(i).Value.UpdateUnDelete(False)
            procLogInChangeDRItem(DRItems.DRItemsCollection.ElementAt(i).Value, "Daily report element - undeleted.", "-", "-", "1")
            DRItems.DRItemsCollection.ElementAt(i).Value.IsDeleted = False
        Next

        'reload object
        _IsEdited = False
        ' The reload matches Update's, but no queues are rebuilt and no hours are filled
        ' afterwards.
        DRHeader.LoadByNumber(_Number, _ConnectionString)
        For i = 0 To DRItems.DRItemsCollection.Count - 1
            DRItems.DRItemsCollection.ElementAt(i).Value.LoadByItemStamp(DRItems.DRItemsCollection.ElementAt(i).Key, _ConnectionString)
        Next
    End Sub

    ''' <summary>
    ''' Delegates to the header and then to each item, changing no flags and reloading nothing
    ''' afterwards.
    ''' </summary>
    Sub ExportAsNew()
        Dim i As Integer
        DRHeader.ExportAsNew()

        For i = 0 To DRItems.DRItemsCollection.Count - 1
            DRItems.DRItemsCollection.ElementAt(i).Value.ExportAsNew()
        Next
    End Sub

    ''' <summary>
    ''' Only the header's IsCompleted is consulted; the items have no effect on the result.
    ''' </summary>
    Function FixCompleted() As Boolean
        Dim ret As Boolean = True

        If Not DRHeader.IsCompleted Then ret = False

        Return ret
    End Function

End Class
