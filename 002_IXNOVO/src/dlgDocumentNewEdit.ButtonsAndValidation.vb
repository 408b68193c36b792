' Drives the state and input checks of the document add/edit dialog. procSetUpButtons decides
' which fields can be edited and which version commands are offered, based on the open mode, the
' key of the selected version row and the user's access rights. The version grid's selection
' handler stores that key in the shared frame registry and then calls procSetUpButtons again. The
' three combo loaders and funFindGroupPrefix read lookup tables from the vessels database. The
' validate helpers write messages into provErrEntry during Validating events; funValidateControls
' forces those events and reads the messages back through funIsInvalidField, returning False at
' the first field that carries one.
Imports FATHZIP.NET

Partial Public Class dlgDocumentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets editability from flagOpenMode and SelectedItem, the key of the selected version row (""
    ''' means none). In New and Edit, the date pickers follow their checkboxes and the commands
    ''' follow the selection. Each command still enabled after that is narrowed by an access lookup,
    ''' which can only switch a command off, never on. A mode value other than the three handled
    ''' skips the Select entirely, so only the final block below runs.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)

        ' Case flagValue in the nested Selects matches True, so each date picker simply follows
        ' the checked state of its box.
        Dim flagValue As Boolean = True

        Select Case flagOpenMode

            Case "New"

                txtDocumentName.ReadOnly = False
                txtReferenceNumber.ReadOnly = False
                txtDocumentVersionNumber.ReadOnly = False
                dtpDocumentVersionDate.Enabled = True

                ' The expiry picker is editable only while its box is ticked, as read at the
                ' moment of this call; ticking the box later changes nothing until this method
                ' runs again.
                chkIsExpiryDate.Enabled = True

                Select Case chkIsExpiryDate.Checked

                    Case flagValue

                        dtpExpiryDate.Enabled = True

                    Case Else

                        dtpExpiryDate.Enabled = False

                End Select

                ' The from/to pair is switched together, so the range can never be half editable.
                chkIsActiveInDateRange.Enabled = True

                Select Case chkIsActiveInDateRange.Checked

                    Case flagValue

                        dtpFromDate.Enabled = True
                        dtpToDate.Enabled = True

                    Case Else

                        dtpFromDate.Enabled = False
                        dtpToDate.Enabled = False

                End Select

                cmbDocumentVersionMatrix.Enabled = True
                txtDocumentDescription.ReadOnly = False
                cmbDocumentGroup.Enabled = True
                cmbDocumentLocation.Enabled = True
                cmbUrgency.Enabled = True
                cmbDocumentIncharged.Enabled = True
                txtDocumentKeywords.ReadOnly = False

                ' In New mode the last-version file label and save button start disabled, but the
                ' count check after the Select overrides both for every mode.
                lblDocumentLastVersionFile.Enabled = False
                cbtSaveDocumentFile.Enabled = False

                ' Grid enablement depends on its row count, not on the mode.
                If dbgDocumentVersions.RowCount = 0 Then

                    dbgDocumentVersions.Enabled = False
                Else

                    dbgDocumentVersions.Enabled = True
                End If

                ' With no selected key only adding is offered; any non-empty key enables edit,
                ' delete and view for that row.
                If SelectedItem = "" Then

                    cbtNew.Enabled = True
                    cbtEdit.Enabled = False
                    cbtDelete.Enabled = False

                    NewDocumentVersion.Enabled = True
                    EditDocumentVersion.Enabled = False
                    DeleteDocumentVersion.Enabled = False
                    ViewDocumentVersion.Enabled = False
                Else

                    cbtNew.Enabled = True
                    cbtEdit.Enabled = True
                    cbtDelete.Enabled = True

                    NewDocumentVersion.Enabled = True
                    EditDocumentVersion.Enabled = True
                    DeleteDocumentVersion.Enabled = True
                    ViewDocumentVersion.Enabled = True
                End If

                ' A check runs only for a command switched on above, so a command disabled by the
                ' selection never reaches the database lookup. Example: SelectedItem "" leaves
                ' cbtEdit False, so only cbtNew and the new-version menu item are looked up.
                If cbtNew.Enabled = True Then cbtNew.Enabled = modCom.GetAccessGranted("DialogDocuments", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cbtEdit.Enabled = True Then cbtEdit.Enabled = modCom.GetAccessGranted("DialogDocuments", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cbtDelete.Enabled = True Then cbtDelete.Enabled = modCom.GetAccessGranted("DialogDocuments", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                ' The menu items are checked by looking them up by name in popmnuDocuments, using
                ' the same names as the access keys.
                If popmnuDocuments.Items("NewDocumentVersion").Enabled = True Then popmnuDocuments.Items("NewDocumentVersion").Enabled = modCom.GetAccessGranted("DialogDocuments", "NewDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If popmnuDocuments.Items("EditDocumentVersion").Enabled = True Then popmnuDocuments.Items("EditDocumentVersion").Enabled = modCom.GetAccessGranted("DialogDocuments", "EditDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If popmnuDocuments.Items("DeleteDocumentVersion").Enabled = True Then popmnuDocuments.Items("DeleteDocumentVersion").Enabled = modCom.GetAccessGranted("DialogDocuments", "DeleteDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            ' Edit mode matches New except that the last-version file label and save button start
            ' enabled.
            Case "Edit"

                txtDocumentName.ReadOnly = False
                txtReferenceNumber.ReadOnly = False
                txtDocumentVersionNumber.ReadOnly = False
                dtpDocumentVersionDate.Enabled = True

                chkIsExpiryDate.Enabled = True

                Select Case chkIsExpiryDate.Checked

                    Case flagValue

                        dtpExpiryDate.Enabled = True

                    Case Else

                        dtpExpiryDate.Enabled = False

                End Select

                chkIsActiveInDateRange.Enabled = True

                Select Case chkIsActiveInDateRange.Checked

                    Case flagValue

                        dtpFromDate.Enabled = True
                        dtpToDate.Enabled = True

                    Case Else

                        dtpFromDate.Enabled = False
                        dtpToDate.Enabled = False

                End Select

                cmbDocumentVersionMatrix.Enabled = True
                txtDocumentDescription.ReadOnly = False
                cmbDocumentGroup.Enabled = True
                cmbDocumentLocation.Enabled = True
                cmbUrgency.Enabled = True
                cmbDocumentIncharged.Enabled = True
                txtDocumentKeywords.ReadOnly = False

                lblDocumentLastVersionFile.Enabled = True
                cbtSaveDocumentFile.Enabled = True

                If dbgDocumentVersions.RowCount = 0 Then

                    dbgDocumentVersions.Enabled = False

                Else

                    dbgDocumentVersions.Enabled = True

                End If

                If SelectedItem = "" Then

                    cbtNew.Enabled = True
                    cbtEdit.Enabled = False
                    cbtDelete.Enabled = False

                    NewDocumentVersion.Enabled = True
                    EditDocumentVersion.Enabled = False
                    DeleteDocumentVersion.Enabled = False
                    ViewDocumentVersion.Enabled = False

                Else

                    cbtNew.Enabled = True
                    cbtEdit.Enabled = True
                    cbtDelete.Enabled = True

                    NewDocumentVersion.Enabled = True
                    EditDocumentVersion.Enabled = True
                    DeleteDocumentVersion.Enabled = True
                    ViewDocumentVersion.Enabled = True

                End If

                If cbtNew.Enabled = True Then cbtNew.Enabled = modCom.GetAccessGranted("DialogDocuments", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cbtEdit.Enabled = True Then cbtEdit.Enabled = modCom.GetAccessGranted("DialogDocuments", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cbtDelete.Enabled = True Then cbtDelete.Enabled = modCom.GetAccessGranted("DialogDocuments", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If popmnuDocuments.Items("NewDocumentVersion").Enabled = True Then popmnuDocuments.Items("NewDocumentVersion").Enabled = modCom.GetAccessGranted("DialogDocuments", "NewDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If popmnuDocuments.Items("EditDocumentVersion").Enabled = True Then popmnuDocuments.Items("EditDocumentVersion").Enabled = modCom.GetAccessGranted("DialogDocuments", "EditDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If popmnuDocuments.Items("DeleteDocumentVersion").Enabled = True Then popmnuDocuments.Items("DeleteDocumentVersion").Enabled = modCom.GetAccessGranted("DialogDocuments", "DeleteDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

            ' View mode locks every field and every add, edit and delete command without any
            ' access lookup; only viewing a version still follows the selection.
            Case "View"

                txtDocumentName.ReadOnly = True
                txtReferenceNumber.ReadOnly = True
                txtDocumentVersionNumber.ReadOnly = True
                dtpDocumentVersionDate.Enabled = False

                chkIsExpiryDate.Enabled = False
                dtpExpiryDate.Enabled = False
                chkIsActiveInDateRange.Enabled = False

                dtpFromDate.Enabled = False
                dtpToDate.Enabled = False
                cmbDocumentVersionMatrix.Enabled = False

                txtDocumentDescription.ReadOnly = True
                cmbDocumentGroup.Enabled = False
                cmbDocumentLocation.Enabled = False
                cmbUrgency.Enabled = False
                cmbDocumentIncharged.Enabled = False
                txtDocumentKeywords.ReadOnly = True

                lblDocumentLastVersionFile.Enabled = True
                cbtSaveDocumentFile.Enabled = True

                If dbgDocumentVersions.RowCount = 0 Then

                    dbgDocumentVersions.Enabled = False

                Else

                    dbgDocumentVersions.Enabled = True

                End If

                cbtNew.Enabled = False
                cbtEdit.Enabled = False
                cbtDelete.Enabled = False

                NewDocumentVersion.Enabled = False
                EditDocumentVersion.Enabled = False
                DeleteDocumentVersion.Enabled = False

                If SelectedItem = "" Then

                    ViewDocumentVersion.Enabled = False
                Else

                    ViewDocumentVersion.Enabled = True
                End If

        End Select

        ' Runs for every mode and overrides the per-mode settings of the file label and save
        ' button: both are enabled only when the edited document holds at least one version.
        ' Example: Edit mode with an empty collection ends with both disabled.
        If DocumentEdited.DocumentsVersionsCollection.Count <> 0 Then

            lblDocumentLastVersionFile.Enabled = True
            cbtSaveDocumentFile.Enabled = True
        Else

            lblDocumentLastVersionFile.Enabled = False
            cbtSaveDocumentFile.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Refills the group combo from DocumentsGroups sorted by name; an empty connection string
    ''' returns at once and leaves the existing items untouched.
    ''' </summary>
    Private Sub procReloadCmbGroups()

        If frmZALVINIA.ZALVINIA.VesselsConnectionString = "" Then Exit Sub

        Dim conn As New SqlClient.SqlConnection(frmZALVINIA.ZALVINIA.VesselsConnectionString)

        Dim getDocGroups As String = "SELECT GroupName FROM DocumentsGroups " _
            & "ORDER BY GroupName ASC"

        Dim selectSQLCommand As SqlClient.SqlCommand = _
            New SqlClient.SqlCommand(getDocGroups, conn)

        Try

            conn.Open()

            Dim DocGroupRdr As SqlClient.SqlDataReader = selectSQLCommand.ExecuteReader()

            ' The list is cleared only after the reader has opened, so a failing query keeps the
            ' old items. The leading empty entry lets the user pick no group.
            cmbDocumentGroup.Properties.Items.Clear()

            cmbDocumentGroup.Properties.Items.Add("")

            Do While DocGroupRdr.Read()

                ' Null group names also become empty entries, so the list may hold several blanks.
                If DocGroupRdr("GroupName") Is System.DBNull.Value Then

                    cmbDocumentGroup.Properties.Items.Add("")
                Else

                    cmbDocumentGroup.Properties.Items.Add(DocGroupRdr("GroupName").ToString())
                End If

            Loop

            DocGroupRdr.Close()
            conn.Close()

        Catch ex As Exception

            ' On failure the connection is closed and the message shown; items added before the
            ' error stay in the combo.
            conn.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as the group loader, reading LocationName from DocumentsLocations into the
    ''' location combo.
    ''' </summary>
    Private Sub procReloadCmbLocations()

        If frmZALVINIA.ZALVINIA.VesselsConnectionString = "" Then Exit Sub

        Dim conn As New SqlClient.SqlConnection(frmZALVINIA.ZALVINIA.VesselsConnectionString)

        Dim getDocGroups As String = "SELECT LocationName FROM DocumentsLocations " _
            & "ORDER BY LocationName ASC"

        Dim selectSQLCommand As SqlClient.SqlCommand = _
            New SqlClient.SqlCommand(getDocGroups, conn)

        Try

            conn.Open()

            Dim DocGroupRdr As SqlClient.SqlDataReader = selectSQLCommand.ExecuteReader()

            cmbDocumentLocation.Properties.Items.Clear()

            cmbDocumentLocation.Properties.Items.Add("")

            Do While DocGroupRdr.Read()

                If DocGroupRdr("LocationName") Is System.DBNull.Value Then

                    cmbDocumentLocation.Properties.Items.Add("")
                Else

                    cmbDocumentLocation.Properties.Items.Add(DocGroupRdr("LocationName").ToString())
                End If

            Loop

            DocGroupRdr.Close()
            conn.Close()

        Catch ex As Exception

            conn.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Loads position names into the in-charge combo. The vessel is built from
    ''' flagOwnerVesselItemStamp, and its own connection string and DB language are used instead of
    ''' those on the main form.
    ''' </summary>
    Private Sub procReloadCmbIncharged()

        Dim VesselEdited = New clsVessel(flagOwnerVesselItemStamp, New clsVesselPathCollection())

        If VesselEdited.VesselsConnectionString = "" Then Exit Sub

        Dim conn As New SqlClient.SqlConnection(VesselEdited.VesselsConnectionString)

        Dim getPositions As String = ""

        ' The language picks the Polish or English column. For any other value the query text
        ' stays empty, so ExecuteReader raises and the Catch shows the error.
        Select Case VesselEdited.VesselStatus.DBLanguage

            Case "Polish"

                getPositions = "SELECT PositionPolish FROM Positions " _
                    & "ORDER BY PositionPolish ASC"

            Case "English"

                getPositions = "SELECT PositionEnglish FROM Positions " _
                    & "ORDER BY PositionEnglish ASC"

        End Select

        Dim selectSQLCommand As SqlClient.SqlCommand = _
            New SqlClient.SqlCommand(getPositions, conn)

        Try

            conn.Open()

            Dim DocGroupRdr As SqlClient.SqlDataReader = selectSQLCommand.ExecuteReader()

            cmbDocumentIncharged.Properties.Items.Clear()

            cmbDocumentIncharged.Properties.Items.Add("")

            Do While DocGroupRdr.Read()

                ' The same language switch picks the column to read on each row. Null positions
                ' are skipped here rather than added as blanks, unlike in the group and location
                ' loaders.
                Select Case VesselEdited.VesselStatus.DBLanguage

                    Case "Polish"

                        If DocGroupRdr("PositionPolish") Is System.DBNull.Value Then

                        Else

                            cmbDocumentIncharged.Properties.Items.Add(DocGroupRdr("PositionPolish").ToString())
                        End If

                    Case "English"

                        If DocGroupRdr("PositionEnglish") Is System.DBNull.Value Then

                        Else

                            cmbDocumentIncharged.Properties.Items.Add(DocGroupRdr("PositionEnglish").ToString())
                        End If

                End Select

            Loop

            DocGroupRdr.Close()
            conn.Close()

        Catch ex As Exception

            conn.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the GroupPrefix of the group whose GroupName equals the argument, passed as a
    ''' parameter rather than concatenated into the SQL. Only the first matching row is read. An
    ''' empty connection string, no match, a null prefix or any error all give "". For example, the
    ''' blank first combo entry returns "" unless some group row has an empty name.
    ''' </summary>
    Private Function funFindGroupPrefix(nDocumentGroupName As String) As String

        If frmZALVINIA.ZALVINIA.VesselsConnectionString = "" Then
            Return ""
        End If

        Dim conn As New SqlClient.SqlConnection(frmZALVINIA.ZALVINIA.VesselsConnectionString)

        Dim getDocGroup As String = "SELECT * FROM DocumentsGroups " _
            & "WHERE GroupName=@GroupName"

        Dim selectDocGroupSQLCommand As SqlClient.SqlCommand = _
            New SqlClient.SqlCommand(getDocGroup, conn)

        selectDocGroupSQLCommand.Parameters.AddWithValue("@GroupName", nDocumentGroupName)

        Try

            conn.Open()

            Dim DocGroupRdr As SqlClient.SqlDataReader = selectDocGroupSQLCommand.ExecuteReader()

            If DocGroupRdr.Read() Then

                If DocGroupRdr("GroupPrefix") Is System.DBNull.Value Then
                    Return ""
                Else
                    Return DocGroupRdr("GroupPrefix").ToString
                End If

            Else

                Return ""
            End If

        Catch ex As Exception

            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return ""
        Finally
            ' Finally closes the connection on every path, including the Return statements inside
            ' the Try.
            conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Shows the prefix of the newly chosen group; each selection change costs one database round
    ''' trip.
    ''' </summary>
    Private Sub cmbDocumentGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDocumentGroup.SelectedIndexChanged

        lblDocumentGroupPrefix.Text = funFindGroupPrefix(cmbDocumentGroup.Text)
    End Sub
    ''' <summary>
    ''' Stores the key of the selected version row in this dialog's frame registry entry, named from
    ''' flagOwnerVesselItemStamp, then refreshes the buttons from it. Skipped while flagLoadingData
    ''' is set, so filling the grid does not rewrite the key.
    ''' </summary>
    Private Sub dbgDocumentVersions_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dbgDocumentVersions.SelectionChanged

        If flagLoadingData = True Then Exit Sub

        ' The key is cleared first, so an empty selection leaves "" behind, which procSetUpButtons
        ' treats as nothing selected.
        frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey = ""

        Dim senderGrid = TryCast(sender, DataGridView)

        If senderGrid.SelectedRows.Count > 0 AndAlso senderGrid.SelectedRows(0).Selected = True Then

            ' The first cell of the first selected row is taken as the key; with several rows
            ' selected, only that one counts.
            frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey = senderGrid.SelectedRows(0).Cells(0).Value.ToString()
        End If

        ' The stored registry value, not the local row, is passed on, so other code reading the
        ' registry sees the same key the buttons were set from.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey)

    End Sub
    ''' <summary>
    ''' Reports a field as invalid when provErrEntry holds a non-empty message for it. The message
    ''' is shown after a fixed prefix, focus goes back to the field, and True is returned. The
    ''' field's value is not checked here; only the error already set by a validation handler is
    ''' read.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then

            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()

            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Sets the empty-field error on a DevExpress text box when its text has no characters, or when
    ''' the passed flag is already True, and clears the error otherwise. Whitespace counts as
    ''' content, so a single space passes.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)

        If myTextBox.Text.Length = 0 Then

            cancel_event = True

        End If

        If cancel_event = True Then

            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else

            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub
    ''' <summary>
    ''' Same rule applied to a multi-line memo editor.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)

        If myTextBox.Text.Length = 0 Then

            cancel_event = True

        End If

        If cancel_event = True Then

            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else

            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub
    ''' <summary>
    ''' Same rule for a combo; the blank first entry added by the loaders has length 0 and so fails.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)

        If myCmb.Text.Length = 0 Then

            cancel_event = True

        End If

        If cancel_event = True Then

            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else

            provErrEntry.SetError(myCmb, "")
        End If

    End Sub
    ''' <summary>
    ''' Marks the combo with an improper-selection error when its text equals Content exactly, for
    ''' instance a placeholder entry. Any other text clears the error, including empty text when
    ''' Content is not empty.
    ''' </summary>
    Private Sub procValidateCmbNoContentDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit,
                                           ByVal Content As String,
                                           ByVal cancel_event As Boolean)

        If myCmb.Text = Content Then

            cancel_event = True

        End If

        If cancel_event = True Then

            provErrEntry.SetError(myCmb, "Improper selection !")
        Else

            provErrEntry.SetError(myCmb, "")
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------------------
    ' ACTIONS OF THIS DIALOG 
    '----------------------------------------------------------------------------------------------------------------

    Private Function funValidateControls() As Boolean

        ' Moving focus into each field and then onto btnHelp makes the field lose focus, which
        ' raises its Validating event so the error provider is current before it is read. Fields
        ' are checked in this order and the check stops at the first failing field, which gets the
        ' focus back.
        txtDocumentName.Focus()
        Dim FocusSwitcher As Button = btnHelp
        FocusSwitcher.Focus()
        If funIsInvalidField(txtDocumentName) = True Then Return False

        txtDocumentVersionNumber.Focus()
        FocusSwitcher.Focus()
        If funIsInvalidField(txtDocumentVersionNumber) = True Then Return False

        ' The date pickers are checked the same way; they fail only if an error has been set on
        ' them.
        dtpFromDate.Focus()
        FocusSwitcher.Focus()
        If funIsInvalidField(dtpFromDate) = True Then Return False

        dtpToDate.Focus()
        FocusSwitcher.Focus()
        If funIsInvalidField(dtpToDate) = True Then Return False

        Return True

    End Function
    ''' <summary>
    ''' The helpers receive e.Cancel as their starting flag and mark the field through provErrEntry,
    ''' where funValidateControls later finds the message.
    ''' </summary>
    Private Sub txtDocumentName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDocumentName.Validating

        procValidateTxtNoEmptyDX(txtDocumentName, e.Cancel)
    End Sub
    Private Sub txtDocumentVersionNumber_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDocumentVersionNumber.Validating

        procValidateTxtNoEmptyDX(txtDocumentVersionNumber, e.Cancel)
    End Sub
    ''' <summary>
    ''' Closes the dialog whatever flagRefreshRequired holds.
    ''' </summary>
    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click

        If flagRefreshRequired = True Then

            Me.Close()
        Else

            Me.Close()
        End If

    End Sub

End Class
