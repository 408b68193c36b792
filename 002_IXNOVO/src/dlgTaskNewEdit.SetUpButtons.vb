' Decides which fields, tabs and buttons of the task dialog the user may use. The decision comes
' from five inputs: the open mode, whether a whole series of tasks or a single task is being
' edited, whether the task's opener position equals its owner position, whether its Location
' equals frmZALVINIA.ZALVINIA.DBSystem, and its workflow step SequenceActual. It reads shared form
' state (flagEditSerie, flagOpenMode, TasksEdited or TaskEdited) and three stamp arguments, so
' that state must be set before the call. After the permission tree it marks the rows whose stamps
' match in the item, enclosure and document grids, and sets EditRealization and print
' availability.
Imports IXNOVO.ZALVINIA.clsTA
Imports DevExpress.XtraTabbedMdi

Partial Public Class dlgTaskNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Takes the stamps of the currently selected item, enclosure and document; an empty string
    ''' means nothing is selected in that grid. A non-empty enclosure stamp is also used as the key
    ''' into the task's TAEnclosers collection, so it must name an enclosure of that task. Every
    ''' control is set by plain assignment, so a control a branch does not touch keeps whatever
    ''' state an earlier call gave it.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedTaskItem As String, ByVal SelectedTaskEnclosure As String, ByVal SelectedTaskDocument As String)
        'Case:=True = Task edited.
        Select Case flagEditSerie
            ' flagEditSerie True takes permissions from TasksEdited, but only its first entry
            ' (ElementAt(0).Value) is read, so the whole series is judged by that one task's
            ' opener, owner, location and step. ElementAt(0) throws on an empty collection, so
            ' TasksEdited needs at least one entry in Edit and View mode. In this branch the
            ' document tab is disabled in every mode and the document buttons are never assigned.
            Case True
                ' flagOpenMode is matched against "New", "Edit" and "View"; any other value leaves
                ' every field and button of this block unchanged, and only the grid selection and
                ' print steps at the end run.
                Select Case flagOpenMode
                    'New Task 
                    Case "New"
                        ' A new series lets the vessel be chosen, while the single-task New case
                        ' further down locks cmbVessels; the other field settings of the two New
                        ' cases are the same.
                        cmbVessels.Enabled = True
                        cmbTaskLayoutName.Enabled = True
                        txtTaskTitle.ReadOnly = False
                        txtTaskDescription.ReadOnly = False
                        cmbTaskUrgency.Enabled = True
                        chkIsTaskPrivate.Enabled = True
                        dtpTaskCreatedDate.Enabled = True
                        dtpTaskDueDate.Enabled = True

                        ' A new task has no workflow step, so forwarding, sending back to the
                        ' owner and returning to realization are all off.
                        cbtTaskForward.Enabled = False
                        cbtTaskBackToOwner.Enabled = False
                        cbtBackToRealization.Enabled = False
                        cbtSaveScenario.Enabled = False
                        ' In New mode a scenario can only be loaded, never saved; every Edit and
                        ' View path below reverses this. Both tabs are disabled, so enclosures and
                        ' documents cannot be handled in New mode.
                        cbtLoadScenario.Enabled = True
                        'Enclosures - GRADE 1
                        tabpageEnclosures.PageEnabled = False
                        'Surveys - GRADE 1
                        tabpageDocuments.PageEnabled = False

                    'Edit Task 
                    Case "Edit"
                        ' The vessel is locked in every Edit path. The first task is then
                        ' classified by two tests, opener position against owner position and
                        ' Location against DBSystem, which give four permission sets. Each ElseIf
                        ' tests the opposite of its If and so serves as the remaining case.
                        cmbVessels.Enabled = False
                        'check if opener and owner
                        If TasksEdited.ElementAt(0).Value.OpenerPosition = TasksEdited.ElementAt(0).Value.OwnerPosition Then 'same / opener or owner
                            'check if dbsystem or dbuser
                            If TasksEdited.ElementAt(0).Value.Location = frmZALVINIA.ZALVINIA.DBSystem Then ' opener or owner dbsystem
                                'filling
                                cmbTaskLayoutName.Enabled = False
                                ' Opener and owner match and the record is on DBSystem: the
                                ' broadest edit rights. Title, description, urgency, privacy and
                                ' due date can be edited, while the layout and the creation date
                                ' stay locked.
                                txtTaskTitle.ReadOnly = False
                                txtTaskDescription.ReadOnly = False
                                cmbTaskUrgency.Enabled = True
                                chkIsTaskPrivate.Enabled = True
                                dtpTaskCreatedDate.Enabled = False
                                dtpTaskDueDate.Enabled = True

                                ' Scenario saving is on and loading off here and in every other
                                ' Edit and View path.
                                cbtSaveScenario.Enabled = True
                                cbtLoadScenario.Enabled = False
                                'status
                                Select Case TasksEdited.ElementAt(0).Value.SequenceActual
                                    ' SequenceActual enables at most one workflow move. Step 1
                                    ' allows forwarding, step 2 allows sending back to the owner
                                    ' and step 3 allows returning to realization. A value outside
                                    ' 1 to 3 matches no Case and leaves the three buttons as an
                                    ' earlier call set them.
                                    Case 1 'pending
                                        cbtTaskForward.Enabled = True
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 2 'realization
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = True
                                        cbtBackToRealization.Enabled = False
                                    Case 3 'completed
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = True
                                End Select
                                'Enclosures - GRADE 2
                                tabpageEnclosures.PageEnabled = True
                                ' An empty stamp means no enclosure row is selected, and only then
                                ' is the enclosure collection not indexed.
                                If SelectedTaskEnclosure <> "" Then
                                    'check opener = owner
                                    If TasksEdited.ElementAt(0).Value.TAEnclosers.TAEnclosersCollection(SelectedTaskEnclosure).OwnerPosition = TasksEdited.ElementAt(0).Value.TAEnclosers.TAEnclosersCollection(SelectedTaskEnclosure).OpenerPosition Then
                                        ' The selected enclosure's own owner and opener positions
                                        ' are compared, separately from the task's. When they
                                        ' match, the enclosure may be edited and deleted as well
                                        ' as viewed.
                                        cbtNewEnclosure.Enabled = True
                                        cbtEditEnclosure.Enabled = True
                                        cbtDeleteEnclosure.Enabled = True
                                        cbtViewEnclosure.Enabled = True
                                    Else 'opener <> owner
                                        ' A new enclosure can still be added and the selected one
                                        ' viewed, but editing and deleting it are refused because
                                        ' that enclosure's opener is not its owner.
                                        cbtNewEnclosure.Enabled = True
                                        cbtEditEnclosure.Enabled = False
                                        cbtDeleteEnclosure.Enabled = False
                                        cbtViewEnclosure.Enabled = True
                                    End If
                                Else
                                    ' With no enclosure selected only adding is offered, because
                                    ' edit, delete and view each need a target row.
                                    cbtNewEnclosure.Enabled = True
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = False
                                End If

                                'Surveys - GRADE 2
                                tabpageDocuments.PageEnabled = False


                            ElseIf TasksEdited.ElementAt(0).Value.Location <> frmZALVINIA.ZALVINIA.DBSystem Then ' opener or owner dbuser
                                'filling
                                cmbTaskLayoutName.Enabled = False
                                ' Opener and owner match but the record is not on DBSystem. The
                                ' task's text and privacy are locked, yet urgency and due date can
                                ' still be changed.
                                txtTaskTitle.ReadOnly = True
                                txtTaskDescription.ReadOnly = True
                                cmbTaskUrgency.Enabled = True
                                chkIsTaskPrivate.Enabled = False
                                dtpTaskCreatedDate.Enabled = False
                                dtpTaskDueDate.Enabled = True

                                cbtSaveScenario.Enabled = True
                                cbtLoadScenario.Enabled = False
                                'status
                                Select Case TasksEdited.ElementAt(0).Value.SequenceActual
                                    ' On a non-DBSystem record no workflow move is offered at any
                                    ' step. All three cases assign the same values, so here the
                                    ' step only matters if it lies outside 1 to 3, when the
                                    ' buttons keep their earlier state.
                                    Case 1 'pending
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 2 'realization
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 3 'completed
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                End Select
                                'Enclosures - GRADE 2
                                tabpageEnclosures.PageEnabled = True
                                'nothing editable / cant edit
                                If SelectedTaskEnclosure <> "" Then
                                    ' Enclosures are view-only in this path. Viewing needs a
                                    ' selected row, and adding, editing and deleting stay off
                                    ' whatever the selected enclosure's owner is.
                                    cbtNewEnclosure.Enabled = False
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = True
                                Else
                                    cbtNewEnclosure.Enabled = False
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = False
                                End If

                                ' The document tab is off here as in every series path, whatever
                                ' the owner, location or step.
                                tabpageDocuments.PageEnabled = False

                            End If
                        ElseIf TasksEdited.ElementAt(0).Value.OpenerPosition <> TasksEdited.ElementAt(0).Value.OwnerPosition Then 'different / opener <> owner
                            'check if dbsystem or dbuser
                            If TasksEdited.ElementAt(0).Value.Location = frmZALVINIA.ZALVINIA.DBSystem Then 'opener dbsystem
                                'filling
                                cmbTaskLayoutName.Enabled = False
                                ' The opener differs from the owner and the record is on DBSystem.
                                ' Every task field is locked, but the workflow and enclosure
                                ' rights below still grant some actions.
                                txtTaskTitle.ReadOnly = True
                                txtTaskDescription.ReadOnly = True
                                cmbTaskUrgency.Enabled = False
                                chkIsTaskPrivate.Enabled = False
                                dtpTaskCreatedDate.Enabled = False
                                dtpTaskDueDate.Enabled = False

                                cbtSaveScenario.Enabled = True
                                cbtLoadScenario.Enabled = False
                                'status
                                Select Case TasksEdited.ElementAt(0).Value.SequenceActual
                                    ' Only step 2 offers a move, sending back to the owner. At
                                    ' step 3 returning to realization stays off here, whereas the
                                    ' single-task branch in the same situation enables it. For
                                    ' example, a completed series task gives no move, while the
                                    ' same task edited alone gets cbtBackToRealization.
                                    Case 1 'pending
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 2 'realization
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = True
                                        cbtBackToRealization.Enabled = False
                                    Case 3 'completed
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                End Select
                                'Enclosures - GRADE 2
                                tabpageEnclosures.PageEnabled = True
                                ' Enclosure rights follow the same rule as the matching-opener
                                ' DBSystem path: they depend on the selected enclosure's own
                                ' opener and owner, not on the task's.
                                If SelectedTaskEnclosure <> "" Then
                                    'check opener = owner
                                    If TasksEdited.ElementAt(0).Value.TAEnclosers.TAEnclosersCollection(SelectedTaskEnclosure).OwnerPosition = TasksEdited.ElementAt(0).Value.TAEnclosers.TAEnclosersCollection(SelectedTaskEnclosure).OpenerPosition Then
                                        cbtNewEnclosure.Enabled = True
                                        cbtEditEnclosure.Enabled = True
                                        cbtDeleteEnclosure.Enabled = True
                                        cbtViewEnclosure.Enabled = True
                                    Else 'opener <> owner
                                        cbtNewEnclosure.Enabled = True
                                        cbtEditEnclosure.Enabled = False
                                        cbtDeleteEnclosure.Enabled = False
                                        cbtViewEnclosure.Enabled = True
                                    End If
                                Else
                                    cbtNewEnclosure.Enabled = True
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = False
                                End If


                                tabpageDocuments.PageEnabled = False

                            ElseIf TasksEdited.ElementAt(0).Value.Location <> frmZALVINIA.ZALVINIA.DBSystem Then ' opener dbuser
                                'filling
                                cmbTaskLayoutName.Enabled = False
                                ' Opener differs from owner and the record is not on DBSystem: the
                                ' most restricted series Edit path. Fields, workflow buttons and
                                ' enclosure buttons end in the same state as series View mode.
                                txtTaskTitle.ReadOnly = True
                                txtTaskDescription.ReadOnly = True
                                cmbTaskUrgency.Enabled = False
                                chkIsTaskPrivate.Enabled = False
                                dtpTaskCreatedDate.Enabled = False
                                dtpTaskDueDate.Enabled = False

                                cbtSaveScenario.Enabled = True
                                cbtLoadScenario.Enabled = False
                                'status
                                Select Case TasksEdited.ElementAt(0).Value.SequenceActual
                                    Case 1 'pending
                                        ' Every step leaves all three workflow buttons off, as in
                                        ' the other non-DBSystem path.
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 2 'realization
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 3 'completed
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                End Select
                                'Enclosures - GRADE 2
                                tabpageEnclosures.PageEnabled = True
                                'nothing editable / cant edit
                                If SelectedTaskEnclosure <> "" Then
                                    ' Only viewing a selected enclosure remains possible; adding
                                    ' is off here, unlike both DBSystem paths.
                                    cbtNewEnclosure.Enabled = False
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = True
                                Else
                                    cbtNewEnclosure.Enabled = False
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = False
                                End If

                                tabpageDocuments.PageEnabled = False

                            End If
                        End If
                    ' View mode locks the vessel, every field and all three workflow buttons,
                    ' whatever the opener, owner, location or step. Only scenario saving and
                    ' viewing a selected enclosure remain.
                    Case "View"
                        'filling
                        cmbVessels.Enabled = False
                        cmbTaskLayoutName.Enabled = False
                        txtTaskTitle.ReadOnly = True
                        txtTaskDescription.ReadOnly = True
                        cmbTaskUrgency.Enabled = False
                        chkIsTaskPrivate.Enabled = False
                        dtpTaskCreatedDate.Enabled = False
                        dtpTaskDueDate.Enabled = False

                        cbtSaveScenario.Enabled = True
                        cbtLoadScenario.Enabled = False
                        'status
                        Select Case TasksEdited.ElementAt(0).Value.SequenceActual
                            ' Each step gives the same all-off result, so this Select only has an
                            ' effect when SequenceActual is outside 1 to 3, in which case nothing
                            ' is assigned.
                            Case 1 'pending
                                cbtTaskForward.Enabled = False
                                cbtTaskBackToOwner.Enabled = False
                                cbtBackToRealization.Enabled = False
                            Case 2 'realization
                                cbtTaskForward.Enabled = False
                                cbtTaskBackToOwner.Enabled = False
                                cbtBackToRealization.Enabled = False
                            Case 3 'completed
                                cbtTaskForward.Enabled = False
                                cbtTaskBackToOwner.Enabled = False
                                cbtBackToRealization.Enabled = False
                        End Select
                        'Enclosures - GRADE 5
                        tabpageEnclosures.PageEnabled = True
                        'nothing editable / cant edit
                        If SelectedTaskEnclosure <> "" Then
                            ' An enclosure can be opened for viewing only when one is selected;
                            ' nothing can be added, changed or removed.
                            cbtNewEnclosure.Enabled = False
                            cbtEditEnclosure.Enabled = False
                            cbtDeleteEnclosure.Enabled = False
                            cbtViewEnclosure.Enabled = True
                        Else
                            cbtNewEnclosure.Enabled = False
                            cbtEditEnclosure.Enabled = False
                            cbtDeleteEnclosure.Enabled = False
                            cbtViewEnclosure.Enabled = False
                        End If

                        'Surveys - GRADE 5
                        tabpageDocuments.PageEnabled = False


                End Select
            ' flagEditSerie False applies the same decision tree to the single task TaskEdited,
            ' read directly rather than from a collection. In this branch the document tab is
            ' enabled in Edit and View mode, and printing is enabled at the end.
            Case False
                Select Case flagOpenMode
                    'New Task 
                    Case "New"
                        ' A new single task keeps the vessel locked while the rest of the form is
                        ' open for input. Apart from the vessel, this matches the series New case.
                        cmbVessels.Enabled = False
                        cmbTaskLayoutName.Enabled = True
                        txtTaskTitle.ReadOnly = False
                        txtTaskDescription.ReadOnly = False
                        cmbTaskUrgency.Enabled = True
                        chkIsTaskPrivate.Enabled = True
                        dtpTaskCreatedDate.Enabled = True
                        dtpTaskDueDate.Enabled = True

                        cbtTaskForward.Enabled = False
                        cbtTaskBackToOwner.Enabled = False
                        cbtBackToRealization.Enabled = False
                        cbtSaveScenario.Enabled = False
                        cbtLoadScenario.Enabled = True
                        'Enclosures - GRADE 1
                        tabpageEnclosures.PageEnabled = False
                        'Surveys - GRADE 1
                        tabpageDocuments.PageEnabled = False


                    'Edit Task 
                    Case "Edit"
                        ' The same four permission sets apply, chosen by TaskEdited's opener and
                        ' owner equality and its Location against DBSystem.
                        cmbVessels.Enabled = False
                        'check if opener and owner
                        If TaskEdited.OpenerPosition = TaskEdited.OwnerPosition Then 'same / opener or owner
                            'check if dbsystem or dbuser
                            If TaskEdited.Location = frmZALVINIA.ZALVINIA.DBSystem Then ' opener or owner dbsystem
                                'filling
                                cmbTaskLayoutName.Enabled = False
                                txtTaskTitle.ReadOnly = False
                                txtTaskDescription.ReadOnly = False
                                cmbTaskUrgency.Enabled = True
                                chkIsTaskPrivate.Enabled = True
                                dtpTaskCreatedDate.Enabled = False
                                dtpTaskDueDate.Enabled = True

                                cbtSaveScenario.Enabled = True
                                cbtLoadScenario.Enabled = False
                                'status
                                Select Case TaskEdited.SequenceActual
                                    ' The step rules here match the series DBSystem path with
                                    ' matching opener and owner: forward at 1, back to owner at 2,
                                    ' back to realization at 3.
                                    Case 1 'pending
                                        cbtTaskForward.Enabled = True
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 2 'realization
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = True
                                        cbtBackToRealization.Enabled = False
                                    Case 3 'completed
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = True
                                End Select
                                'Enclosures - GRADE 2
                                tabpageEnclosures.PageEnabled = True
                                ' The enclosure rule matches the series branch: adding is always
                                ' allowed, and editing or deleting needs the selected enclosure's
                                ' opener to equal its owner.
                                If SelectedTaskEnclosure <> "" Then
                                    'check opener = owner
                                    If TaskEdited.TAEnclosers.TAEnclosersCollection(SelectedTaskEnclosure).OwnerPosition = TaskEdited.TAEnclosers.TAEnclosersCollection(SelectedTaskEnclosure).OpenerPosition Then
                                        cbtNewEnclosure.Enabled = True
                                        cbtEditEnclosure.Enabled = True
                                        cbtDeleteEnclosure.Enabled = True
                                        cbtViewEnclosure.Enabled = True
                                    Else 'opener <> owner
                                        cbtNewEnclosure.Enabled = True
                                        cbtEditEnclosure.Enabled = False
                                        cbtDeleteEnclosure.Enabled = False
                                        cbtViewEnclosure.Enabled = True
                                    End If
                                Else
                                    cbtNewEnclosure.Enabled = True
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = False
                                End If

                                'Surveys - GRADE 2
                                tabpageDocuments.PageEnabled = True
                                ' In every single-task Edit path the document rights ignore
                                ' opener, owner and location. Adding is always allowed, while
                                ' editing, deleting and viewing need a non-empty document stamp.
                                If SelectedTaskDocument <> "" Then
                                    cbtNewDocument.Enabled = True
                                    cbtEditDocument.Enabled = True
                                    cbtDeleteDocument.Enabled = True
                                    cbtViewDocument.Enabled = True
                                Else
                                    ' With an empty document stamp only a new document can be
                                    ' added.
                                    cbtNewDocument.Enabled = True
                                    cbtEditDocument.Enabled = False
                                    cbtDeleteDocument.Enabled = False
                                    cbtViewDocument.Enabled = False
                                End If

                            ElseIf TaskEdited.Location <> frmZALVINIA.ZALVINIA.DBSystem Then ' opener or owner dbuser
                                'filling
                                cmbTaskLayoutName.Enabled = False
                                txtTaskTitle.ReadOnly = True
                                txtTaskDescription.ReadOnly = True
                                ' The fields follow the matching series path: urgency and due date
                                ' stay editable while title, description and privacy are locked.
                                cmbTaskUrgency.Enabled = True
                                chkIsTaskPrivate.Enabled = False
                                dtpTaskCreatedDate.Enabled = False
                                dtpTaskDueDate.Enabled = True

                                cbtSaveScenario.Enabled = True
                                cbtLoadScenario.Enabled = False
                                'status
                                Select Case TaskEdited.SequenceActual
                                    Case 1 'pending
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 2 'realization
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 3 'completed
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                End Select
                                'Enclosures - GRADE 2
                                tabpageEnclosures.PageEnabled = True
                                'nothing editable / cant edit
                                If SelectedTaskEnclosure <> "" Then
                                    ' Enclosures are view-only here, as in the series branch.
                                    cbtNewEnclosure.Enabled = False
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = True
                                Else
                                    cbtNewEnclosure.Enabled = False
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = False
                                End If

                                'Surveys - GRADE 2
                                tabpageDocuments.PageEnabled = True
                                ' Even where enclosures are view-only, documents can be added, and
                                ' edited, deleted or viewed once one is selected.
                                If SelectedTaskDocument <> "" Then
                                    cbtNewDocument.Enabled = True
                                    cbtEditDocument.Enabled = True
                                    cbtDeleteDocument.Enabled = True
                                    cbtViewDocument.Enabled = True
                                Else
                                    cbtNewDocument.Enabled = True
                                    cbtEditDocument.Enabled = False
                                    cbtDeleteDocument.Enabled = False
                                    cbtViewDocument.Enabled = False
                                End If

                            End If
                        ElseIf TaskEdited.OpenerPosition <> TaskEdited.OwnerPosition Then 'different / opener <> owner
                            'check if dbsystem or dbuser
                            If TaskEdited.Location = frmZALVINIA.ZALVINIA.DBSystem Then 'opener dbsystem
                                'filling
                                cmbTaskLayoutName.Enabled = False
                                ' Every task field is locked when the opener is not the owner,
                                ' even on DBSystem.
                                txtTaskTitle.ReadOnly = True
                                txtTaskDescription.ReadOnly = True
                                cmbTaskUrgency.Enabled = False
                                chkIsTaskPrivate.Enabled = False
                                dtpTaskCreatedDate.Enabled = False
                                dtpTaskDueDate.Enabled = False

                                cbtSaveScenario.Enabled = True
                                cbtLoadScenario.Enabled = False
                                'status
                                Select Case TaskEdited.SequenceActual
                                    Case 1 'pending
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 2 'realization
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = True
                                        cbtBackToRealization.Enabled = False
                                    ' At step 3 this path enables returning to realization, so a
                                    ' single task offers a move back at both step 2 and step 3.
                                    ' The series branch leaves step 3 with no move in this
                                    ' situation.
                                    Case 3 'completed
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = True
                                End Select
                                'Enclosures - GRADE 2
                                tabpageEnclosures.PageEnabled = True
                                ' Enclosure rights again depend on the selected enclosure's own
                                ' opener and owner, as in the other DBSystem paths.
                                If SelectedTaskEnclosure <> "" Then
                                    'check opener = owner
                                    If TaskEdited.TAEnclosers.TAEnclosersCollection(SelectedTaskEnclosure).OwnerPosition = TaskEdited.TAEnclosers.TAEnclosersCollection(SelectedTaskEnclosure).OpenerPosition Then
                                        cbtNewEnclosure.Enabled = True
                                        cbtEditEnclosure.Enabled = True
                                        cbtDeleteEnclosure.Enabled = True
                                        cbtViewEnclosure.Enabled = True
                                    Else 'opener <> owner
                                        cbtNewEnclosure.Enabled = True
                                        cbtEditEnclosure.Enabled = False
                                        cbtDeleteEnclosure.Enabled = False
                                        cbtViewEnclosure.Enabled = True
                                    End If
                                Else
                                    cbtNewEnclosure.Enabled = True
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = False
                                End If

                                'Surveys - GRADE 2
                                tabpageDocuments.PageEnabled = True
                                ' Document rights match the other Edit paths: New is always on,
                                ' and the rest need a selection.
                                If SelectedTaskDocument <> "" Then
                                    cbtNewDocument.Enabled = True
                                    cbtEditDocument.Enabled = True
                                    cbtDeleteDocument.Enabled = True
                                    cbtViewDocument.Enabled = True
                                Else
                                    cbtNewDocument.Enabled = True
                                    cbtEditDocument.Enabled = False
                                    cbtDeleteDocument.Enabled = False
                                    cbtViewDocument.Enabled = False
                                End If

                            ElseIf TaskEdited.Location <> frmZALVINIA.ZALVINIA.DBSystem Then ' opener dbuser
                                'filling
                                cmbTaskLayoutName.Enabled = False
                                ' The most restricted single-task Edit path locks fields, workflow
                                ' moves and enclosure adding. The document tab still allows
                                ' adding, editing and deleting, which View mode below does not.
                                txtTaskTitle.ReadOnly = True
                                txtTaskDescription.ReadOnly = True
                                cmbTaskUrgency.Enabled = False
                                chkIsTaskPrivate.Enabled = False
                                dtpTaskCreatedDate.Enabled = False
                                dtpTaskDueDate.Enabled = False

                                cbtSaveScenario.Enabled = True
                                cbtLoadScenario.Enabled = False
                                'status
                                Select Case TaskEdited.SequenceActual
                                    ' No workflow move is offered at any step on a non-DBSystem
                                    ' record.
                                    Case 1 'pending
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 2 'realization
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                    Case 3 'completed
                                        cbtTaskForward.Enabled = False
                                        cbtTaskBackToOwner.Enabled = False
                                        cbtBackToRealization.Enabled = False
                                End Select
                                'Enclosures - GRADE 2
                                tabpageEnclosures.PageEnabled = True
                                'nothing editable / cant edit
                                If SelectedTaskEnclosure <> "" Then
                                    ' Only viewing a selected enclosure remains.
                                    cbtNewEnclosure.Enabled = False
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = True
                                Else
                                    cbtNewEnclosure.Enabled = False
                                    cbtEditEnclosure.Enabled = False
                                    cbtDeleteEnclosure.Enabled = False
                                    cbtViewEnclosure.Enabled = False
                                End If

                                'Surveys - GRADE 2
                                tabpageDocuments.PageEnabled = True
                                ' Document handling stays fully available here, the one editable
                                ' area in this path.
                                If SelectedTaskDocument <> "" Then
                                    cbtNewDocument.Enabled = True
                                    cbtEditDocument.Enabled = True
                                    cbtDeleteDocument.Enabled = True
                                    cbtViewDocument.Enabled = True
                                Else
                                    cbtNewDocument.Enabled = True
                                    cbtEditDocument.Enabled = False
                                    cbtDeleteDocument.Enabled = False
                                    cbtViewDocument.Enabled = False
                                End If

                            End If
                        End If
                    ' Single-task View mode applies the same locks as series View, except that the
                    ' document tab is enabled for viewing.
                    Case "View"
                        'filling
                        cmbVessels.Enabled = False
                        cmbTaskLayoutName.Enabled = False
                        txtTaskTitle.ReadOnly = True
                        txtTaskDescription.ReadOnly = True
                        cmbTaskUrgency.Enabled = False
                        chkIsTaskPrivate.Enabled = False
                        dtpTaskCreatedDate.Enabled = False
                        dtpTaskDueDate.Enabled = False

                        cbtSaveScenario.Enabled = True
                        cbtLoadScenario.Enabled = False
                        'status
                        Select Case TaskEdited.SequenceActual
                            ' All steps give the same all-off result; a value outside 1 to 3
                            ' leaves the buttons untouched.
                            Case 1 'pending
                                cbtTaskForward.Enabled = False
                                cbtTaskBackToOwner.Enabled = False
                                cbtBackToRealization.Enabled = False
                            Case 2 'realization
                                cbtTaskForward.Enabled = False
                                cbtTaskBackToOwner.Enabled = False
                                cbtBackToRealization.Enabled = False
                            Case 3 'completed
                                cbtTaskForward.Enabled = False
                                cbtTaskBackToOwner.Enabled = False
                                cbtBackToRealization.Enabled = False
                        End Select
                        'Enclosures - GRADE 5
                        tabpageEnclosures.PageEnabled = True
                        'nothing editable / cant edit
                        If SelectedTaskEnclosure <> "" Then
                            ' Enclosures can only be viewed, and only when one is selected.
                            cbtNewEnclosure.Enabled = False
                            cbtEditEnclosure.Enabled = False
                            cbtDeleteEnclosure.Enabled = False
                            cbtViewEnclosure.Enabled = True
                        Else
                            cbtNewEnclosure.Enabled = False
                            cbtEditEnclosure.Enabled = False
                            cbtDeleteEnclosure.Enabled = False
                            cbtViewEnclosure.Enabled = False
                        End If

                        'Surveys - GRADE 5
                        tabpageDocuments.PageEnabled = True
                        ' A selected document can only be viewed; adding, editing and deleting are
                        ' off in View mode.
                        If SelectedTaskDocument <> "" Then
                            cbtNewDocument.Enabled = False
                            cbtEditDocument.Enabled = False
                            cbtDeleteDocument.Enabled = False
                            cbtViewDocument.Enabled = True
                        Else
                            ' With no document selected, every document button is off, so the
                            ' enabled tab offers no action.
                            cbtNewDocument.Enabled = False
                            cbtEditDocument.Enabled = False
                            cbtDeleteDocument.Enabled = False
                            cbtViewDocument.Enabled = False
                        End If

                End Select
        End Select
        'select right row on datagrid 
        If dbgTaskItems.Rows.Count <> 0 Then
            ' Runs after the permission tree in every mode. Each row's ItemStamp text is compared
            ' with SelectedTaskItem and matching rows are marked selected. Rows that do not match
            ' are not deselected, and ToString needs every row's cell to hold a value.
            For i As Integer = 0 To dbgTaskItems.Rows.Count - 1
                If dbgTaskItems.Rows(i).Cells("ItemStamp").Value.ToString = SelectedTaskItem Then
                    dbgTaskItems.Rows(i).Selected = True
                End If
            Next
            ' EditRealization depends only on whether the item grid has rows, not on mode or
            ' permissions. For example, a View-mode task with two item rows still gets it enabled,
            ' while an empty grid disables it.
            EditRealization.Enabled = True
        Else
            EditRealization.Enabled = False
        End If

        ' The enclosure grid is matched the same way on TaskEnclosureItemStamp. The enclosure
        ' buttons were already set above from SelectedTaskEnclosure, so this only marks the
        ' matching row in the grid.
        If dbgTaskEnclosures.Rows.Count <> 0 Then
            For i As Integer = 0 To dbgTaskEnclosures.Rows.Count - 1
                If dbgTaskEnclosures.Rows(i).Cells("TaskEnclosureItemStamp").Value.ToString = SelectedTaskEnclosure Then
                    dbgTaskEnclosures.Rows(i).Selected = True
                End If
            Next
        End If

        If dbgTaskDocuments.Rows.Count <> 0 Then
            For i As Integer = 0 To dbgTaskDocuments.Rows.Count - 1
                ' Document rows are matched on TaskDocumentItemStamp. This also runs in series
                ' mode, where the document tab was disabled above.
                If dbgTaskDocuments.Rows(i).Cells("TaskDocumentItemStamp").Value.ToString = SelectedTaskDocument Then
                    dbgTaskDocuments.Rows(i).Selected = True
                End If
            Next
        End If

        ' Printing is offered only for a single task; a series disables it whatever the open mode.
        If flagEditSerie Then
            cbtPrint.Enabled = False
        Else
            cbtPrint.Enabled = True
        End If
    End Sub
End Class
