' Checks the dialog's required fields and keeps the selection in the three grids (items,
' enclosures, documents) in step with keys stored in frmZALVINIA.ZALVINIA.Frames. Each Validating
' handler writes an error text for its field into provErrEntry. funValidateControls moves focus
' through the fields so those handlers run, then reads the texts back through funIsInvalidField.
' The SelectionChanged handlers store the selected row's key under the frame "TADLGSerie" in
' series mode, or under "TADLG" plus flagOwnerVesselItemStamp otherwise, and pass all three stored
' keys to procSetUpButtons. The item editor is opened by a cell click or by procEditRealization,
' which read those stored keys, show dlgTaskItemNewEdit modally and then refresh. While
' flagLoadingData is True, the layout and selection handlers return at once.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Partial Public Class dlgTaskNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns True when the control carries an error text. In that case it shows the error and
    ''' moves focus back to the control.
    ''' </summary>
    Function funIsInvalidField(ValidatedControl As Control) As Boolean
        ' GetError returns the text most recently set for the control, and an empty string when
        ' none was set. Only a non-empty text counts as a fault.
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            ' The prefix and the stored text are joined with no space between them. An empty
            ' title, for example, shows "Improper data entry !Empty field not alowed !".
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    'DX validations
    Private Sub procValidateTxtNoEmptyDX(myTextBox As DevExpress.XtraEditors.TextEdit, cancel_event As Boolean)
        ' Only the length is tested, so a single space counts as content and the field passes.
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        ' The text set here is what funIsInvalidField reads later. Setting "" is what marks the
        ' field as valid again.
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Follows the same rule as procValidateTxtNoEmptyDX, applied to the layout combo.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(myCmb As DevExpress.XtraEditors.ComboBoxEdit, cancel_event As Boolean)
        ' The combo's Text is tested, not which list entry is selected, so any non-empty text
        ' passes.
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    ''' <summary>
    ''' Follows the same rule as procValidateTxtNoEmptyDX, applied to the description memo.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(myTextBox As DevExpress.XtraEditors.MemoEdit, cancel_event As Boolean)
        ' Line breaks count toward the length, so a description made only of blank lines passes.
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    'DX validatings
    Private Sub cmbTaskLayoutName_Validating(sender As Object, e As CancelEventArgs) Handles cmbTaskLayoutName.Validating
        ' e.Cancel goes in as the starting flag. The helper then picks the error text from that
        ' flag and from whether the combo is empty.
        procValidateCmbNoEmptyDX(cmbTaskLayoutName, e.Cancel)
    End Sub
    Private Sub txtTaskTitle_Validating(sender As Object, e As CancelEventArgs) Handles txtTaskTitle.Validating
        ' The title follows the same path as the layout combo, through the text-box helper.
        procValidateTxtNoEmptyDX(txtTaskTitle, e.Cancel)
    End Sub
    Private Sub txtTaskDescription_Validating(sender As Object, e As CancelEventArgs) Handles txtTaskDescription.Validating
        procValidateMemoNoEmptyDX(txtTaskDescription, e.Cancel)
    End Sub
    ''' <summary>
    ''' Returns False at the first failing check, with focus left on the control at fault. It
    ''' returns True only when layout, title and description pass and at least one vessel is
    ''' checked.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        Dim cx As Integer
        Dim flagAtLeastOneVesselChecked As Boolean = False
        'Reset error message
        cmbVessels.ErrorText = ""
        ' The title and description errors are cleared before focus moves, so an old error cannot
        ' outlast text typed since then. The layout combo's error is not cleared here; only its
        ' own Validating handler resets it.
        provErrEntry.SetError(txtTaskTitle, "")
        provErrEntry.SetError(txtTaskDescription, "")
        ' Moving focus into each control and then onto btnHelp makes that control raise its
        ' Validating event, so provErrEntry holds a fresh error before funIsInvalidField reads it.
        ' Keep this order of focus calls if the checks are changed.
        cmbTaskLayoutName.Focus()
        btnHelp.Focus()
        ' The three fields are checked in a fixed order: layout, title, description. With the
        ' title and the description both empty, only the title's message appears, and focus stays
        ' on the title.
        If funIsInvalidField(cmbTaskLayoutName) Then
            Return False
        End If
        txtTaskTitle.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtTaskTitle) Then
            Return False
        End If
        txtTaskDescription.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtTaskDescription) Then
            Return False
        End If
        ' Any one checked vessel is enough. An empty vessel list counts as none checked, so the
        ' check fails.
        For cx = 0 To cmbVessels.Properties.Items.Count - 1
            ' The loop does not stop at the first checked entry. It visits every entry, and a
            ' single checked one is enough to set the flag.
            If cmbVessels.Properties.Items(cx).CheckState = CheckState.Checked Then
                flagAtLeastOneVesselChecked = True
            End If
        Next
        If flagAtLeastOneVesselChecked = False Then
            ' The message box blocks until the user closes it. After that, the error mark stays on
            ' the combo through ErrorText.
            XtraMessageBox.Show("Vessel not selected. " & "At list one vessel must be selected.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The same text is kept on the combo, so the mark stays visible while the user picks a
            ' vessel.
            cmbVessels.ErrorText = "Vessel not selected. " & " At list one vessel must be selected."
            Return False
        Else
            ' Success clears any mark left over from an earlier failed check.
            cmbVessels.ErrorText = ""
        End If
        ' Reaching this line means the layout, the title, the description and the vessel selection
        ' all passed.
        Return True
    End Function
    Private Sub cmbTaskLayoutName_TextChanged(sender As Object, e As EventArgs) Handles cmbTaskLayoutName.TextChanged
        Dim cx1 As Integer
        Dim cx As Integer
        Dim TaskKeyValuePair As KeyValuePair(Of String, clsTAHeader)
        ' FormClosed sets flagLoadingData to True, so text changes made while the form is torn
        ' down do not apply a layout. The flag guards text set by code in the same way.
        If flagLoadingData Then Exit Sub
        Select Case flagEditSerie
            Case True
                ' The chosen layout is applied to every task in the series, not only to the
                ' visible one.
                For cx = 0 To TasksEdited.Count - 1
                    TaskKeyValuePair = TasksEdited.ElementAt(cx)
                    ' Every task in TasksEdited gets the combo's text as the layout name. Picking
                    ' a layout named "X", for example, calls ChangeLayoutByName("X") once per
                    ' entry.
                    TaskKeyValuePair.Value.ChangeLayoutByName(cmbTaskLayoutName.Text)
                Next
            Case False
                ' A single task applies the layout only to TaskEdited.
                TaskEdited.ChangeLayoutByName(cmbTaskLayoutName.Text)
        End Select
        ' The False, False refresh differs from the True, True used after the item editor closes.
        ' The buttons are then rebuilt from the keys stored before the change.
        procRefreshData(False, False)
        Select Case flagEditSerie
            Case True
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            Case False
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
        End Select
    End Sub
    Private Sub dbgTaskItems_SelectionChanged(sender As Object, e As EventArgs) Handles dbgTaskItems.SelectionChanged
        ' Selection changes raised while flagLoadingData is True leave the stored keys and the
        ' buttons as they were.
        If flagLoadingData Then
            Exit Sub
        End If
        Dim vdbg As DataGridView
        Select Case flagEditSerie
            Case True
                ' A series keeps its selected keys under the frame "TADLGSerie". A single task
                ' keeps them under "TADLG" plus flagOwnerVesselItemStamp. The key is cleared
                ' first, so it stays empty unless a selected row is found.
                frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey = ""
                ' The sender is the grid that raised the event, so the same handler body reads its
                ' rows.
                vdbg = TryCast(sender, DataGridView)
                ' The two tests together ensure a row really is selected. With no selected row,
                ' the key stays at the "" set just above.
                If vdbg.SelectedRows.Count > 0 AndAlso vdbg.SelectedRows(0).Selected Then
                    ' The row index is kept for procEditRealization, which has no event row to
                    ' read from. Cell 0 of each grid holds the item key.
                    flagSelectedRealizationRow = vdbg.SelectedRows(0).Cells(0).RowIndex
                    ' Whatever cell 0 of the selected row holds, as text, becomes the stored key.
                    ' A row whose first cell shows "A12" stores "A12".
                    frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey = vdbg.SelectedRows(0).Cells(0).Value.ToString
                End If
            Case False
                frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey = ""
                vdbg = TryCast(sender, DataGridView)
                If vdbg.SelectedRows.Count > 0 AndAlso vdbg.SelectedRows(0).Selected Then
                    ' The single-task path keeps the same row index, so procEditRealization works
                    ' in both modes.
                    flagSelectedRealizationRow = vdbg.SelectedRows(0).Cells(0).RowIndex
                    frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey = vdbg.SelectedRows(0).Cells(0).Value.ToString
                End If
        End Select
        ' After the key is updated, the buttons are rebuilt from all three stored keys. Their
        ' state therefore follows the latest selection in every grid, not just this one.
        Select Case flagEditSerie
            Case True
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            Case False
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
        End Select
    End Sub
    Private Sub dbgTaskEnclosures_SelectionChanged(sender As Object, e As EventArgs) Handles dbgTaskEnclosures.SelectionChanged
        If flagLoadingData Then
            Exit Sub
        End If
        Dim vdbg As DataGridView
        Select Case flagEditSerie
            Case True
                ' The enclosures grid uses the same clear-then-store pattern as the items grid. It
                ' keeps no row index, because only the item editor reads one.
                frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey = ""
                vdbg = TryCast(sender, DataGridView)
                If vdbg.SelectedRows.Count > 0 AndAlso vdbg.SelectedRows(0).Selected Then
                    frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey = vdbg.SelectedRows(0).Cells(0).Value.ToString
                End If
            Case False
                frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey = ""
                vdbg = TryCast(sender, DataGridView)
                If vdbg.SelectedRows.Count > 0 AndAlso vdbg.SelectedRows(0).Selected Then
                    frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey = vdbg.SelectedRows(0).Cells(0).Value.ToString
                End If
        End Select
        ' In series mode the buttons are built from the "TADLGSerie" keys, so they match the frame
        ' that was just written.
        Select Case flagEditSerie
            Case True
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            Case False
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
        End Select
    End Sub

    Private Sub dbgTaskDocuments_SelectionChanged(sender As Object, e As EventArgs) Handles dbgTaskDocuments.SelectionChanged
        If flagLoadingData Then
            Exit Sub
        End If
        Dim vdbg As DataGridView
        ' Document selection is always stored under the "TADLG" plus flagOwnerVesselItemStamp
        ' frame, also in series mode.
        frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey = ""
        vdbg = TryCast(sender, DataGridView)
        If vdbg.SelectedRows.Count > 0 AndAlso vdbg.SelectedRows(0).Selected Then
            frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey = vdbg.SelectedRows(0).Cells(0).Value.ToString
        End If
        ' The buttons here read all three keys from the "TADLG" plus flagOwnerVesselItemStamp
        ' frame, so in series mode they use that frame's item and enclosure keys as well.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
    End Sub

    Private Sub dbgTaskItems_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbgTaskItems.CellContentClick
        ' Only a click in column 9 opens the item editor. Clicks on other cells do nothing here.
        If e.ColumnIndex = 9 Then
            ' Each click builds a new editor, so no state is carried over from an earlier editor.
            Dim TaskItemNewEdit As New dlgTaskItemNewEdit
            Select Case flagEditSerie
                Case True
                    ' In a series the first task, taken in sorted key order, decides the location
                    ' and the connection string for every task in the list.
                    Select Case TasksEdited.ElementAt(0).Value.Location
                        Case frmZALVINIA.ZALVINIA.DBSystem
                            ' New, Edit and View are passed on as they are. Any other value leaves
                            ' the item editor's own default mode unchanged.
                            Select Case flagOpenMode
                                Case "New"
                                    TaskItemNewEdit.flagOpenMode = "New"
                                Case "Edit"
                                    TaskItemNewEdit.flagOpenMode = "Edit"
                                Case "View"
                                    TaskItemNewEdit.flagOpenMode = "View"
                            End Select
                            ' The item key comes from the frame that dbgTaskItems_SelectionChanged
                            ' filled, not from e.RowIndex. The row must already have been selected
                            ' for the editor to get its key.
                            TaskItemNewEdit.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey
                            ' The clicked row index is passed as the item count.
                            TaskItemNewEdit.flagTAItemCount = e.RowIndex
                            ' In a series, the first task's connection string is the one given to
                            ' the editor.
                            TaskItemNewEdit.flagVesselsDatabaseConnectionString = TasksEdited.ElementAt(0).Value.VesselsConnectionString
                            ' A series passes this fixed pattern as the number. The single-task
                            ' paths pass TaskEdited.TANumber instead.
                            TaskItemNewEdit.flagTANumber = "******-TA-****"
                            ' The item editor is owned by this dialog. ShowDialog blocks until the
                            ' item editor is closed, and only then does the refresh run.
                            TaskItemNewEdit.Owner = Me
                            ' flagEditSerie is set to True only on the series paths. The
                            ' single-task paths leave the editor's own value unchanged.
                            TaskItemNewEdit.flagEditSerie = True
                            ' The language comes from Vessel, which the Load handler filled from
                            ' flagOwnerVesselItemStamp.
                            TaskItemNewEdit.Language = Vessel.VesselStatus.DBLanguage
                            TaskItemNewEdit.ShowDialog()
                            ' The item editor may have changed items, so the grids are reloaded
                            ' after it closes. The buttons are then rebuilt from the stored keys.
                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                        ' Tasks whose location is not frmZALVINIA.ZALVINIA.DBSystem always open their items
                        ' as "View", whatever flagOpenMode says.
                        Case Is <> frmZALVINIA.ZALVINIA.DBSystem
                            ' The mode is forced to "View", so flagOpenMode is not consulted on
                            ' this path.
                            TaskItemNewEdit.flagOpenMode = "View"
                            TaskItemNewEdit.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey
                            TaskItemNewEdit.flagTAItemCount = e.RowIndex
                            TaskItemNewEdit.flagVesselsDatabaseConnectionString = TasksEdited.ElementAt(0).Value.VesselsConnectionString
                            TaskItemNewEdit.flagTANumber = "******-TA-****"
                            TaskItemNewEdit.Owner = Me
                            TaskItemNewEdit.flagEditSerie = True
                            TaskItemNewEdit.Language = Vessel.VesselStatus.DBLanguage
                            TaskItemNewEdit.ShowDialog()
                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    End Select
                Case False
                    ' A single task decides between editable and view-only access by
                    ' TaskEdited.Location.
                    Select Case TaskEdited.Location
                        Case frmZALVINIA.ZALVINIA.DBSystem
                            Select Case flagOpenMode
                                Case "New"
                                    TaskItemNewEdit.flagOpenMode = "New"
                                Case "Edit"
                                    TaskItemNewEdit.flagOpenMode = "Edit"
                                Case "View"
                                    TaskItemNewEdit.flagOpenMode = "View"
                            End Select
                            TaskItemNewEdit.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey
                            TaskItemNewEdit.flagTAItemCount = e.RowIndex
                            TaskItemNewEdit.flagVesselsDatabaseConnectionString = TaskEdited.VesselsConnectionString
                            ' A single task passes its real number, where a series passes the
                            ' fixed pattern.
                            TaskItemNewEdit.flagTANumber = TaskEdited.TANumber
                            TaskItemNewEdit.Owner = Me
                            TaskItemNewEdit.Language = Vessel.VesselStatus.DBLanguage
                            TaskItemNewEdit.ShowDialog()
                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                        Case Is <> frmZALVINIA.ZALVINIA.DBSystem
                            ' As in series mode, a location other than the current DBSystem always
                            ' opens the item as "View".
                            TaskItemNewEdit.flagOpenMode = "View"
                            TaskItemNewEdit.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey
                            TaskItemNewEdit.flagTAItemCount = e.RowIndex
                            TaskItemNewEdit.flagVesselsDatabaseConnectionString = TaskEdited.VesselsConnectionString
                            TaskItemNewEdit.flagTANumber = TaskEdited.TANumber
                            TaskItemNewEdit.Owner = Me
                            TaskItemNewEdit.Language = Vessel.VesselStatus.DBLanguage
                            TaskItemNewEdit.ShowDialog()
                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    End Select
            End Select
        End If
    End Sub

    Private Sub EditRealization_Click(sender As Object, e As EventArgs) Handles EditRealization.Click
        ' The menu command opens the editor through the same paths as a click in column 9, without
        ' a cell event.
        procEditRealization()
    End Sub
    ''' <summary>
    ''' Works like the column-9 click, but the row index comes from flagSelectedRealizationRow. That
    ''' field holds whatever dbgTaskItems_SelectionChanged last stored, so the row passed can be
    ''' older than the current grid state.
    ''' </summary>
    Private Sub procEditRealization()
        Dim TaskItemNewEdit As New dlgTaskItemNewEdit
        Select Case flagEditSerie
            Case True
                ' As with the click, the first entry of TasksEdited decides whether the series
                ' items open for editing or only for viewing.
                Select Case TasksEdited.ElementAt(0).Value.Location
                    Case frmZALVINIA.ZALVINIA.DBSystem
                        Select Case flagOpenMode
                            Case "New"
                                TaskItemNewEdit.flagOpenMode = "New"
                            Case "Edit"
                                TaskItemNewEdit.flagOpenMode = "Edit"
                            Case "View"
                                TaskItemNewEdit.flagOpenMode = "View"
                        End Select
                        TaskItemNewEdit.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey
                        ' The row remembered by dbgTaskItems_SelectionChanged stands in for the
                        ' clicked row here.
                        TaskItemNewEdit.flagTAItemCount = flagSelectedRealizationRow
                        TaskItemNewEdit.flagVesselsDatabaseConnectionString = TasksEdited.ElementAt(0).Value.VesselsConnectionString
                        TaskItemNewEdit.flagTANumber = "******-TA-****"
                        TaskItemNewEdit.Owner = Me
                        TaskItemNewEdit.flagEditSerie = True
                        TaskItemNewEdit.Language = Vessel.VesselStatus.DBLanguage
                        TaskItemNewEdit.ShowDialog()
                        procRefreshData(True, True)
                        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    Case Is <> frmZALVINIA.ZALVINIA.DBSystem
                        ' Items of a series located elsewhere open as "View", whatever
                        ' flagOpenMode says.
                        TaskItemNewEdit.flagOpenMode = "View"
                        TaskItemNewEdit.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey
                        TaskItemNewEdit.flagTAItemCount = flagSelectedRealizationRow
                        TaskItemNewEdit.flagVesselsDatabaseConnectionString = TasksEdited.ElementAt(0).Value.VesselsConnectionString
                        TaskItemNewEdit.flagTANumber = "******-TA-****"
                        TaskItemNewEdit.Owner = Me
                        TaskItemNewEdit.flagEditSerie = True
                        TaskItemNewEdit.Language = Vessel.VesselStatus.DBLanguage
                        TaskItemNewEdit.ShowDialog()
                        procRefreshData(True, True)
                        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                End Select
            Case False
                Select Case TaskEdited.Location
                    Case frmZALVINIA.ZALVINIA.DBSystem
                        Select Case flagOpenMode
                            Case "New"
                                TaskItemNewEdit.flagOpenMode = "New"
                            Case "Edit"
                                TaskItemNewEdit.flagOpenMode = "Edit"
                            Case "View"
                                TaskItemNewEdit.flagOpenMode = "View"
                        End Select
                        TaskItemNewEdit.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey
                        ' The single-task path also uses the remembered row in place of a clicked
                        ' one.
                        TaskItemNewEdit.flagTAItemCount = flagSelectedRealizationRow
                        TaskItemNewEdit.flagVesselsDatabaseConnectionString = TaskEdited.VesselsConnectionString
                        TaskItemNewEdit.flagTANumber = TaskEdited.TANumber
                        TaskItemNewEdit.Owner = Me
                        TaskItemNewEdit.Language = Vessel.VesselStatus.DBLanguage
                        TaskItemNewEdit.ShowDialog()
                        procRefreshData(True, True)
                        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    Case Is <> frmZALVINIA.ZALVINIA.DBSystem
                        ' Single tasks located elsewhere likewise open their items as "View" only.
                        TaskItemNewEdit.flagOpenMode = "View"
                        TaskItemNewEdit.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey
                        TaskItemNewEdit.flagTAItemCount = flagSelectedRealizationRow
                        TaskItemNewEdit.flagVesselsDatabaseConnectionString = TaskEdited.VesselsConnectionString
                        TaskItemNewEdit.flagTANumber = TaskEdited.TANumber
                        TaskItemNewEdit.Owner = Me
                        TaskItemNewEdit.Language = Vessel.VesselStatus.DBLanguage
                        TaskItemNewEdit.ShowDialog()
                        procRefreshData(True, True)
                        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" + flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                End Select
        End Select

    End Sub
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' Both branches call Close. Close raises FormClosing, which in modes other than View may
        ' show SplashUpdated first. FormClosed then saves the form size and closes the frame.
        If flagRefreshRequired Then
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub

End Class
