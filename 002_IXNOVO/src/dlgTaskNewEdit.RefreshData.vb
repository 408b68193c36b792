' Fills the task dialog's header controls and its three grids (task items, enclosures, documents)
' from task objects, then restores each grid's selected row from keys kept per dialog frame in
' frmZALVINIA.ZALVINIA.Frames. procRefreshData branches on flagEditSerie: in series mode it reads
' the first entry of TasksEdited and ticks the vessel of every task that is not new, while in
' single mode it reads TaskEdited alone. Both branches run the same steps in the same order:
' header fields unless GridsOnly is set, the items grid with pictures chosen by item type against
' SequenceActual, the enclosure and document grids with pictures chosen by IsNew, then selection
' restore. flagLoadingData stays True from the start of the fill until after focus is moved.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports System.Drawing
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting

Partial Public Class dlgTaskNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Procedures"

    ''' <summary>
    ''' Rebuilds the dialog from the current task data. GridsOnly True skips the header fields and
    ''' refreshes only the comments and the three grids. WithTitle False leaves whatever is in
    ''' txtTaskTitle untouched, so a title typed by the user survives a refresh. Each grid is
    ''' cleared and rebuilt from the task objects, so values typed into grid cells that were not
    ''' written back to those objects are replaced.
    ''' </summary>
    Private Sub procRefreshData(GridsOnly As Boolean, WithTitle As Boolean)
        Dim rowHandle As DataGridViewRow
        Dim MarkAsNew As Boolean = True
        ' Removes error marks from earlier validation so they do not stay attached to controls
        ' whose values are about to be replaced.
        provErrEntry.ClearErrors()

        ' Stays True for every control write below, including the grid rebuilds and the focus
        ' change, and is set back to False only by the last statement of the method.
        flagLoadingData = True

        ' flagEditSerie selects both the data source and the Frames key. True uses TasksEdited and
        ' the frame "TADLGSerie". False uses TaskEdited and the frame "TADLG" joined with
        ' flagOwnerVesselItemStamp.
        Select Case flagEditSerie
            Case True
                ' Add data on serie

                For RefreshSI As Integer = 0 To TasksEdited.Count - 1
                    ' Only tasks that are not new tick their vessel. The lookup is by VesselName,
                    ' so each such name must be an item of cmbVessels. This loop only checks boxes
                    ' and unchecks none, so vessels ticked before the refresh stay ticked.
                    If Not TasksEdited.ElementAt(RefreshSI).Value.IsNew Then
                        cmbVessels.Properties.Items.Item(TasksEdited.ElementAt(RefreshSI).Value.TAVessel.VesselName).CheckState = CheckState.Checked
                    End If
                Next
                ' The header and grids in series mode all come from the first task in TasksEdited,
                ' taken in its enumeration order. ElementAt(0) needs the collection to hold at
                ' least one task.
                Dim CurrentTA As clsTAHeader = TasksEdited.ElementAt(0).Value
                ' Comments are refreshed even when GridsOnly is True, unlike the header fields
                ' inside the following block.
                txtTaskComments.Text = CurrentTA.Comments
                If Not GridsOnly Then
                    lblClipped.Text = CurrentTA.Clipping
                    ' Series mode writes this fixed pattern into the number box, whereas the
                    ' single-task branch writes CurrentTA.TANumber.
                    txtTaskNumber.Text = "******-TA-****"
                    cmbTaskLayoutName.Text = CurrentTA.LayoutName
                    lblTaskLayoutNumber.Text = CurrentTA.LayoutNo
                    If WithTitle Then
                        txtTaskTitle.Text = CurrentTA.Title
                    End If

                    txtTaskDescription.Text = CurrentTA.Description
                    lblTaskStatus.Text = CurrentTA.Status
                    ' IsUrgent maps onto one of two combo texts, so after a full refresh the combo
                    ' shows either "Urgent" or "Not urgent".
                    Select Case CurrentTA.IsUrgent
                        Case True
                            cmbTaskUrgency.Text = "Urgent"
                        Case False
                            cmbTaskUrgency.Text = "Not urgent"
                    End Select
                    lblTaskLocation.Text = CurrentTA.Location
                    chkIsTaskPrivate.Checked = CurrentTA.IsPrivate
                    dtpTaskCreatedDate.DateTime = CurrentTA.DateCreated
                    dtpTaskDueDate.DateTime = CurrentTA.DateDue
                End If

                ' Each row is added as an empty DataGridViewRow. Add returns the new row's index,
                ' and every cell write for that item goes through this index.
                dbgTaskItems.Rows.Clear()
                For g As Integer = 0 To CurrentTA.TAItems.TAItemsCollection.Count - 1

                    Dim NewRow As Integer = dbgTaskItems.Rows.Add(New DataGridViewRow)


                    ' The stamp is written by column name but later read back through Cells(0), so
                    ' ItemStamp must stay the first column of dbgTaskItems.
                    dbgTaskItems.Rows(NewRow).Cells("ItemStamp").Value = CurrentTA.TAItems.TAItemsCollection(g).ItemStamp
                    ' SequenceActual picks which item type is active: 1 with FRM, 2 with TOO, and
                    ' 3 with both CON and NOT. The active type gets picture 9 and Editable "Y";
                    ' every other known type gets picture 12 and "N". For example, with
                    ' SequenceActual = 2 a TOO item gets 9 and "Y", while a CON item gets 12 and
                    ' "N". Any other sequence value or type code leaves both cells unset.
                    Select Case CurrentTA.SequenceActual
                        Case 1 'Creation
                            Select Case CurrentTA.TAItems.TAItemsCollection(g).Type
                                Case "FRM"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "Y"
                                Case "TOO"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "N"
                                Case "CON"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "N"
                                Case "NOT"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "N"
                            End Select
                        Case 2 'Realization
                            Select Case CurrentTA.TAItems.TAItemsCollection(g).Type
                                Case "FRM"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "N"
                                Case "TOO"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "Y"
                                Case "CON"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "N"
                                Case "NOT"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "N"
                            End Select
                        Case 3 'Confirmation
                            Select Case CurrentTA.TAItems.TAItemsCollection(g).Type
                                Case "FRM"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "N"
                                Case "TOO"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "N"
                                Case "CON"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "Y"
                                Case "NOT"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                    dbgTaskItems.Rows(NewRow).Cells("Editable").Value = "Y"
                            End Select

                    End Select
                    ' InvolvedPicture depends on the type alone: FRM 0, TOO 1, NOT 2, CON 3. An
                    ' unknown type leaves the cell unset.
                    Select Case CurrentTA.TAItems.TAItemsCollection(g).Type
                        Case "FRM"
                            dbgTaskItems.Rows(NewRow).Cells("InvolvedPicture").Value = imlIML.Images(0)
                        Case "TOO"
                            dbgTaskItems.Rows(NewRow).Cells("InvolvedPicture").Value = imlIML.Images(1)
                        Case "CON"
                            dbgTaskItems.Rows(NewRow).Cells("InvolvedPicture").Value = imlIML.Images(3)
                        Case "NOT"
                            dbgTaskItems.Rows(NewRow).Cells("InvolvedPicture").Value = imlIML.Images(2)

                    End Select
                    ' OwnerType spells the type code out as a word. An unknown code leaves the
                    ' cell unset.
                    Select Case CurrentTA.TAItems.TAItemsCollection(g).Type
                        Case "FRM"
                            dbgTaskItems.Rows(NewRow).Cells("OwnerType").Value = "Creation"
                        Case "TOO"
                            dbgTaskItems.Rows(NewRow).Cells("OwnerType").Value = "Realization"
                        Case "CON"
                            dbgTaskItems.Rows(NewRow).Cells("OwnerType").Value = "Confirmation"
                        Case "NOT"
                            dbgTaskItems.Rows(NewRow).Cells("OwnerType").Value = "Notification"
                    End Select
                    dbgTaskItems.Rows(NewRow).Cells("OwnerPosition").Value = CurrentTA.TAItems.TAItemsCollection(g).OwnerPositionDisplayed
                    ' Project and In progress share picture 12, Waiting uses 11 and Completed uses
                    ' 8. Any other status leaves the picture unset, while its text is still copied
                    ' into TaskItemStatus on the next line.
                    Select Case CurrentTA.TAItems.TAItemsCollection(g).Status
                        Case "Project"
                            dbgTaskItems.Rows(NewRow).Cells("StatusPicture").Value = imlIML.Images(12)
                        Case "In progress"
                            dbgTaskItems.Rows(NewRow).Cells("StatusPicture").Value = imlIML.Images(12)
                        Case "Waiting"
                            dbgTaskItems.Rows(NewRow).Cells("StatusPicture").Value = imlIML.Images(11)
                        Case "Completed"
                            dbgTaskItems.Rows(NewRow).Cells("StatusPicture").Value = imlIML.Images(8)

                    End Select
                    dbgTaskItems.Rows(NewRow).Cells("TaskItemStatus").Value = CurrentTA.TAItems.TAItemsCollection(g).Status
                    ' Only completed items show a date and CompletedBy. Other items show a row of
                    ' dashes and the owner's signature instead, so the CompletedBy column holds a
                    ' different person depending on the status. ToShortDateString formats the date
                    ' by the current culture.
                    If CurrentTA.TAItems.TAItemsCollection(g).Status = "Completed" Then
                        dbgTaskItems.Rows(NewRow).Cells("CompletedDate").Value = CurrentTA.TAItems.TAItemsCollection(g).DateType.ToShortDateString
                        dbgTaskItems.Rows(NewRow).Cells("CompletedBy").Value = CurrentTA.TAItems.TAItemsCollection(g).CompletedBy
                    Else
                        dbgTaskItems.Rows(NewRow).Cells("CompletedDate").Value = "---- -- --"
                        dbgTaskItems.Rows(NewRow).Cells("CompletedBy").Value = CurrentTA.TAItems.TAItemsCollection(g).OwnerSignature
                    End If

                Next
                ' Enclosures are read through ElementAt(g).Value, so rows follow the collection's
                ' enumeration order. New enclosures get picture 17 and stored ones get picture 18.
                dbgTaskEnclosures.Rows.Clear()
                For g As Integer = 0 To CurrentTA.TAEnclosers.TAEnclosersCollection.Count - 1
                    Dim NewRow As Integer = dbgTaskEnclosures.Rows.Add(New DataGridViewRow)
                    ' As in the items grid, this stamp column is compared through Cells(0) during
                    ' selection restore, so it must stay first in dbgTaskEnclosures.
                    dbgTaskEnclosures.Rows(NewRow).Cells("TaskEnclosureItemStamp").Value = CurrentTA.TAEnclosers.TAEnclosersCollection.ElementAt(g).Value.ItemStamp
                    If CurrentTA.TAEnclosers.TAEnclosersCollection.ElementAt(g).Value.IsNew Then
                        dbgTaskEnclosures.Rows(NewRow).Cells("TaskEnclosurePicture").Value = imlIML.Images(17)
                    Else
                        dbgTaskEnclosures.Rows(NewRow).Cells("TaskEnclosurePicture").Value = imlIML.Images(18)
                    End If
                    dbgTaskEnclosures.Rows(NewRow).Cells("TaskEnclosureTitle").Value = CurrentTA.TAEnclosers.TAEnclosersCollection.ElementAt(g).Value.Title
                Next
                ' Selects the enclosure row whose stamp in Cells(0) equals the key stored for this
                ' frame, then stops. If the stored key is empty, the first pass sets it to the
                ' first row's stamp, and later rows are compared against that new key. For
                ' example, with rows A and B and an empty key: A fails the match, the key becomes
                ' A, B fails, and the loop ends with key A and no row selected by it, so A is
                ' matched on the next refresh. With no rows the body never runs.
                For Each rowHandle In dbgTaskEnclosures.Rows
                    If rowHandle.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskEnclosures").ItemKey Then
                        rowHandle.Selected = True
                        Exit For
                    End If
                    If frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskEnclosures").ItemKey = "" Then
                        If dbgTaskEnclosures.Rows.Count > 0 Then
                            frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskEnclosures").ItemKey = dbgTaskEnclosures.Rows(0).Cells(0).Value.ToString
                        End If
                    End If
                Next
                ' Documents follow the enclosure pattern: new documents get picture 6 and stored
                ' ones get picture 7. The title shown is the linked Document's DocumentName, so
                ' every entry must carry a Document.
                dbgTaskDocuments.Rows.Clear()
                For g As Integer = 0 To CurrentTA.TADocuments.TADocumentsCollection.Count - 1
                    Dim NewRow As Integer = dbgTaskDocuments.Rows.Add(New DataGridViewRow)
                    dbgTaskDocuments.Rows(NewRow).Cells("TaskDocumentItemStamp").Value = CurrentTA.TADocuments.TADocumentsCollection.ElementAt(g).Value.ItemStamp
                    If CurrentTA.TADocuments.TADocumentsCollection.ElementAt(g).Value.IsNew Then
                        dbgTaskDocuments.Rows(NewRow).Cells("TaskDocumentPicture").Value = imlIML.Images(6)
                    Else
                        dbgTaskDocuments.Rows(NewRow).Cells("TaskDocumentPicture").Value = imlIML.Images(7)
                    End If
                    dbgTaskDocuments.Rows(NewRow).Cells("TaskDocumentTitle").Value = CurrentTA.TADocuments.TADocumentsCollection.ElementAt(g).Value.Document.DocumentName
                Next
                ' Same selection restore as the enclosure grid, using the key stored under
                ' "dbgTaskDocuments".
                For Each rowHandle In dbgTaskDocuments.Rows
                    If rowHandle.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskDocuments").ItemKey Then
                        rowHandle.Selected = True
                        Exit For
                    End If
                    If frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskDocuments").ItemKey = "" Then
                        If dbgTaskDocuments.Rows.Count > 0 Then
                            frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskDocuments").ItemKey = dbgTaskDocuments.Rows(0).Cells(0).Value.ToString
                        End If
                    End If
                Next
                ' The items grid is restored last, after enclosures and documents, with its own
                ' key. The three keys are independent, so a match in one grid does not change the
                ' others.
                For Each rowHandle In dbgTaskItems.Rows
                    If rowHandle.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskItems").ItemKey Then
                        rowHandle.Selected = True
                        Exit For
                    End If
                    If frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskItems").ItemKey = "" Then
                        If dbgTaskItems.Rows.Count > 0 Then
                            frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskItems").ItemKey = dbgTaskItems.Rows(0).Cells(0).Value.ToString
                        End If
                    End If
                Next


            ' The single-task branch runs the same steps on TaskEdited, with three differences. It
            ' ticks the vessel only when header fields are refreshed, it shows the real TANumber,
            ' and its Frames key includes flagOwnerVesselItemStamp.
            Case False


                Dim CurrentTA As clsTAHeader = TaskEdited
                txtTaskComments.Text = CurrentTA.Comments

                If Not GridsOnly Then

                    ' Unlike series mode, the vessel is ticked whether or not the task is new, but
                    ' only when GridsOnly is False. The name must exist among the combo's items.
                    cmbVessels.Properties.Items.Item(CurrentTA.TAVessel.VesselName).CheckState = CheckState.Checked
                    lblClipped.Text = CurrentTA.Clipping
                    txtTaskNumber.Text = CurrentTA.TANumber
                    cmbTaskLayoutName.Text = CurrentTA.LayoutName
                    lblTaskLayoutNumber.Text = CurrentTA.LayoutNo
                    If WithTitle Then
                        txtTaskTitle.Text = CurrentTA.Title
                    End If

                    txtTaskDescription.Text = CurrentTA.Description
                    lblTaskStatus.Text = CurrentTA.Status
                    Select Case CurrentTA.IsUrgent
                        Case True
                            cmbTaskUrgency.Text = "Urgent"
                        Case False
                            cmbTaskUrgency.Text = "Not urgent"
                    End Select
                    lblTaskLocation.Text = CurrentTA.Location
                    chkIsTaskPrivate.Checked = CurrentTA.IsPrivate
                    dtpTaskCreatedDate.DateTime = CurrentTA.DateCreated
                    dtpTaskDueDate.DateTime = CurrentTA.DateDue
                End If

                dbgTaskItems.Rows.Clear()
                For g As Integer = 0 To CurrentTA.TAItems.TAItemsCollection.Count - 1

                    Dim NewRow As Integer = dbgTaskItems.Rows.Add(New DataGridViewRow)


                    dbgTaskItems.Rows(NewRow).Cells("ItemStamp").Value = CurrentTA.TAItems.TAItemsCollection(g).ItemStamp
                    ' Same picture rule as the series branch: the active type gets 9 and other
                    ' known types get 12. This branch does not write the Editable column, so that
                    ' cell stays unset for every row built here.
                    Select Case CurrentTA.SequenceActual
                        Case 1 'Creation
                            Select Case CurrentTA.TAItems.TAItemsCollection(g).Type
                                Case "FRM"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                Case "TOO"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "CON"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "NOT"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                            End Select
                        Case 2 'Realization
                            Select Case CurrentTA.TAItems.TAItemsCollection(g).Type
                                Case "FRM"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "TOO"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                Case "CON"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "NOT"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                            End Select
                        Case 3 'Confirmation
                            Select Case CurrentTA.TAItems.TAItemsCollection(g).Type
                                Case "FRM"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "TOO"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "CON"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                Case "NOT"
                                    dbgTaskItems.Rows(NewRow).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                            End Select

                    End Select
                    Select Case CurrentTA.TAItems.TAItemsCollection(g).Type
                        Case "FRM"
                            dbgTaskItems.Rows(NewRow).Cells("InvolvedPicture").Value = imlIML.Images(0)
                        Case "TOO"
                            dbgTaskItems.Rows(NewRow).Cells("InvolvedPicture").Value = imlIML.Images(1)
                        Case "CON"
                            dbgTaskItems.Rows(NewRow).Cells("InvolvedPicture").Value = imlIML.Images(3)
                        Case "NOT"
                            dbgTaskItems.Rows(NewRow).Cells("InvolvedPicture").Value = imlIML.Images(2)

                    End Select
                    Select Case CurrentTA.TAItems.TAItemsCollection(g).Type
                        Case "FRM"
                            dbgTaskItems.Rows(NewRow).Cells("OwnerType").Value = "Creation"
                        Case "TOO"
                            dbgTaskItems.Rows(NewRow).Cells("OwnerType").Value = "Realization"
                        Case "CON"
                            dbgTaskItems.Rows(NewRow).Cells("OwnerType").Value = "Confirmation"
                        Case "NOT"
                            dbgTaskItems.Rows(NewRow).Cells("OwnerType").Value = "Notification"
                    End Select
                    ' Owner position, status picture, status text and the completion cells follow
                    ' exactly the same rules as in the series branch.
                    dbgTaskItems.Rows(NewRow).Cells("OwnerPosition").Value = CurrentTA.TAItems.TAItemsCollection(g).OwnerPositionDisplayed
                    Select Case CurrentTA.TAItems.TAItemsCollection(g).Status
                        Case "Project"
                            dbgTaskItems.Rows(NewRow).Cells("StatusPicture").Value = imlIML.Images(12)
                        Case "In progress"
                            dbgTaskItems.Rows(NewRow).Cells("StatusPicture").Value = imlIML.Images(12)
                        Case "Waiting"
                            dbgTaskItems.Rows(NewRow).Cells("StatusPicture").Value = imlIML.Images(11)
                        Case "Completed"
                            dbgTaskItems.Rows(NewRow).Cells("StatusPicture").Value = imlIML.Images(8)

                    End Select
                    dbgTaskItems.Rows(NewRow).Cells("TaskItemStatus").Value = CurrentTA.TAItems.TAItemsCollection(g).Status
                    If CurrentTA.TAItems.TAItemsCollection(g).Status = "Completed" Then
                        dbgTaskItems.Rows(NewRow).Cells("CompletedDate").Value = CurrentTA.TAItems.TAItemsCollection(g).DateType.ToShortDateString
                        dbgTaskItems.Rows(NewRow).Cells("CompletedBy").Value = CurrentTA.TAItems.TAItemsCollection(g).CompletedBy
                    Else
                        dbgTaskItems.Rows(NewRow).Cells("CompletedDate").Value = "---- -- --"
                        dbgTaskItems.Rows(NewRow).Cells("CompletedBy").Value = CurrentTA.TAItems.TAItemsCollection(g).OwnerSignature
                    End If

                Next
                ' Enclosure and document rows are built exactly as in series mode; only the frame
                ' used for selection restore differs.
                dbgTaskEnclosures.Rows.Clear()
                For g As Integer = 0 To CurrentTA.TAEnclosers.TAEnclosersCollection.Count - 1
                    Dim NewRow As Integer = dbgTaskEnclosures.Rows.Add(New DataGridViewRow)
                    dbgTaskEnclosures.Rows(NewRow).Cells("TaskEnclosureItemStamp").Value = CurrentTA.TAEnclosers.TAEnclosersCollection.ElementAt(g).Value.ItemStamp
                    If CurrentTA.TAEnclosers.TAEnclosersCollection.ElementAt(g).Value.IsNew Then
                        dbgTaskEnclosures.Rows(NewRow).Cells("TaskEnclosurePicture").Value = imlIML.Images(17)
                    Else
                        dbgTaskEnclosures.Rows(NewRow).Cells("TaskEnclosurePicture").Value = imlIML.Images(18)
                    End If
                    dbgTaskEnclosures.Rows(NewRow).Cells("TaskEnclosureTitle").Value = CurrentTA.TAEnclosers.TAEnclosersCollection.ElementAt(g).Value.Title
                Next
                For Each rowHandle In dbgTaskEnclosures.Rows
                    ' The frame key joins "TADLG" with flagOwnerVesselItemStamp, so each owner
                    ' stamp keeps its own remembered selection, separate from the "TADLGSerie"
                    ' entry. The frame must already exist in Frames and hold an ItemSelectedKeys
                    ' entry for each of the three grids.
                    If rowHandle.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskEnclosures").ItemKey Then
                        rowHandle.Selected = True
                        Exit For
                    End If
                    If frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskEnclosures").ItemKey = "" Then
                        If dbgTaskEnclosures.Rows.Count > 0 Then
                            frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskEnclosures").ItemKey = dbgTaskEnclosures.Rows(0).Cells(0).Value.ToString
                        End If
                    End If
                Next
                dbgTaskDocuments.Rows.Clear()
                For g As Integer = 0 To CurrentTA.TADocuments.TADocumentsCollection.Count - 1
                    Dim NewRow As Integer = dbgTaskDocuments.Rows.Add(New DataGridViewRow)
                    dbgTaskDocuments.Rows(NewRow).Cells("TaskDocumentItemStamp").Value = CurrentTA.TADocuments.TADocumentsCollection.ElementAt(g).Value.ItemStamp
                    If CurrentTA.TADocuments.TADocumentsCollection.ElementAt(g).Value.IsNew Then
                        dbgTaskDocuments.Rows(NewRow).Cells("TaskDocumentPicture").Value = imlIML.Images(6)
                    Else
                        dbgTaskDocuments.Rows(NewRow).Cells("TaskDocumentPicture").Value = imlIML.Images(7)
                    End If
                    dbgTaskDocuments.Rows(NewRow).Cells("TaskDocumentTitle").Value = CurrentTA.TADocuments.TADocumentsCollection.ElementAt(g).Value.Document.DocumentName
                Next
                ' Same restore rule as for enclosures: a match selects and stops, and an empty key
                ' takes the first row's stamp for the next refresh.
                For Each rowHandle In dbgTaskDocuments.Rows
                    If rowHandle.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskDocuments").ItemKey Then
                        rowHandle.Selected = True
                        Exit For
                    End If
                    If frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskDocuments").ItemKey = "" Then
                        If dbgTaskDocuments.Rows.Count > 0 Then
                            frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskDocuments").ItemKey = dbgTaskDocuments.Rows(0).Cells(0).Value.ToString
                        End If
                    End If
                Next
                ' As in series mode, the items grid is restored after the enclosure and document
                ' grids.
                For Each rowHandle In dbgTaskItems.Rows
                    If rowHandle.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskItems").ItemKey Then
                        rowHandle.Selected = True
                        Exit For
                    End If
                    If frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskItems").ItemKey = "" Then
                        If dbgTaskItems.Rows.Count > 0 Then
                            frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskItems").ItemKey = dbgTaskItems.Rows(0).Cells(0).Value.ToString
                        End If
                    End If
                Next
        End Select
        ' Focus goes to the vessel list when it is enabled, otherwise to the title box. Both
        ' happen while flagLoadingData is still True.
        If cmbVessels.Enabled Then
            cmbVessels.Select()
        Else
            txtTaskTitle.Select()

        End If
        ' Cleared only after the grids, the selection and the focus are all settled. Control
        ' changes made after this point no longer happen under the loading flag.
        flagLoadingData = False

    End Sub

#End Region

End Class
