' Saves the dialog's edits into the component object held in ComponentEdited, and fills the form's
' lookup lists and fields from the database and from that object. cbtOK_Click is the save path. It
' validates the controls, settles the component number according to flagOpenMode, and copies
' control values into ComponentEdited. It then compares the object with ComponentEditedGhost to
' set three change flags, writes the record, and refreshes an open components manager window.
' procGetComponentData goes the other way, filling controls from ComponentEdited, and the
' procReloadCmb routines and ReloadCmbDrawings rebuild the lookup lists the user picks from.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports System.IO
Imports DevExpress.XtraRichEdit.API.Native

Partial Public Class dlgComponentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Branches on flagOpenMode ("View", "New", "Edit" and, set inside this method, "Undelete").
    ''' flagCanClose is set True only just before Close on the success paths, so every early Return
    ''' leaves the dialog open with the user's entries.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' View mode changes nothing, so it closes at once without validating the controls.
        If flagOpenMode = "View" Then
            flagCanClose = True
            Me.Close()
            Return
        End If

        ' Only this failure clears flagCanClose explicitly; the later Returns leave it at whatever
        ' value it already had.
        If funValidateControls() = False Then
            flagCanClose = False
            Return
        End If

        With ComponentEdited
            Select Case flagOpenMode
                Case "New"
                    ' The new number is the prefix text followed by the spin value's ToString,
                    ' e.g. prefix "P" and a value of 12 with no decimals give "P12". It is kept
                    ' only if IsFreeNumber accepts it.
                    If .IsFreeNumber(txtComponentNumberPrefix.Text & spinComponentNumberSufix.Value.ToString) = True Then
                        .ComponentNumber = txtComponentNumberPrefix.Text & spinComponentNumberSufix.Value.ToString
                    Else
                        ' Only access levels "8" and "9" may look into an occupied number. Here
                        ' the level is compared as a string, while procGetComponentData converts
                        ' it to Integer.
                        If frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Or frmZALVINIA.ZALVINIA.User.AccessLevel = "8" Then
                            ' The existing record is loaded into ComponentEdited so its IsDeleted
                            ' flag can be checked. If the user retrieves it, the control values
                            ' copied below are applied to this loaded object.
                            ComponentEdited.LoadByNumber(txtComponentNumberPrefix.Text & spinComponentNumberSufix.Value.ToString)
                            If ComponentEdited.IsDeleted = True Then
                                If XtraMessageBox.Show("Number occupied. Component deleted - retrieve?",
                                                       "Retrieve component",
                                                       MessageBoxButtons.YesNo,
                                                       MessageBoxIcon.Information) = DialogResult.Yes Then
                                    ' After UpdateUnDelete has run, the mode becomes "Undelete".
                                    ' The save Select further down then takes the branch that only
                                    ' refreshes the manager and calls neither UpdateNew nor
                                    ' UpdateEdit.
                                    ComponentEdited.UpdateUnDelete(False, "")
                                    flagOpenMode = "Undelete"
                                    XtraMessageBox.Show("Componenent retrieved.", "Retrieve component", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    ' Declining the retrieval stops the save, and the dialog stays
                                    ' open.
                                    XtraMessageBox.Show("Number already in use. Can't add new.",
                                                    "New component",
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Information)
                                    Return
                                End If
                            Else
                                XtraMessageBox.Show("Number already in use. Can't add new.",
                                                    "New component",
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Information)
                                Return
                            End If
                        Else
                            XtraMessageBox.Show("Number already in use. Can't add new.",
                                                    "New component",
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Information)
                            Return
                        End If

                    End If
                Case "Edit"
                    ' In Edit mode procGetComponentData puts the full ComponentNumber in the
                    ' prefix box, so any difference in that text is a renumbering. The new number
                    ' must be free, or the save stops before any field is copied.
                    If .ComponentNumber <> txtComponentNumberPrefix.Text Then
                        If .IsFreeNumber(txtComponentNumberPrefix.Text) = True Then
                            .ComponentNumber = txtComponentNumberPrefix.Text
                        Else
                            XtraMessageBox.Show("Number already in use. Can't update.",
                                                "Edit component",
                                                MessageBoxButtons.OK,
                                                MessageBoxIcon.Information)
                            Return
                        End If
                    End If
            End Select

            ' ComponentEditedGhost is the baseline for comparison. The number, device and
            ' critical-equipment flags computed against it are passed to RefreshComponentsTree and
            ' also drive the device propagation in Edit mode.
            If .ComponentNumber <> ComponentEditedGhost.ComponentNumber Then
                flagComponentNumberChanged = True
            Else
                flagComponentNumberChanged = False
            End If

            ' Run hours, code numbers, both titles and both rich-text fields are copied for every
            ' component. The stock and catalogue fields below are copied only for parts, and
            ' InStock is shown by procGetComponentData but never read back here.
            .RunHours = spinRunHours.Value
            .CodeNumber = txtCodeNumber.Text
            .OwnerCodeNumber = txtOwnerNumber.Text
            .ComponentTitleUni = memoComponentTitleUni.Text
            .ComponentTitleEng = memoComponentTitleEng.Text
            ' RtfText stores formatted text, while procGetComponentData also accepts plain text in
            ' these two fields when loading.
            .Remarks = richTechnicalDescription.RtfText
            .Notes = richNotes.RtfText

            ' DeviceTitle is not taken from cmbDevice in this method, so the flag reflects
            ' whatever value ComponentEdited.DeviceTitle already holds when OK is pressed.
            If .DeviceTitle <> ComponentEditedGhost.DeviceTitle Then
                flagDeviceChanged = True
            Else
                flagDeviceChanged = False
            End If

            If flagIsPart = True Then
                .MinInStock = spinMinInStock.Value
                .MaxInStock = spinMaxInStock.Value
                ' With the expiry box unchecked, ExpiryDate keeps its current value rather than
                ' being cleared. .Date drops the time of day from the picked value.
                If chkExpiry.Checked Then
                    .ExpiryDate = dtpExpiry.DateTime.Date
                End If
                .CatalogNumber = txtCatalogueNumber.Text
                .CatalogPrice = spinCataloguePrice.Value
                .CatalogPartDetails = memoCatalogueDetails.Text
            End If

            ' IsCriticalEquipment is likewise not read from chkCriticalEquipment here, so this
            ' compares the object's current flag with the baseline.
            If .IsCriticalEquipment <> ComponentEditedGhost.IsCriticalEquipment Then
                flagCriticalEquipmentStatusChanged = True
            Else
                flagCriticalEquipmentStatusChanged = False
            End If

            ' A failed save in New or Edit shows a message and returns, so the dialog stays open
            ' with the user's entries; flagCanClose is set after this block only on success.
            Select Case flagOpenMode
                Case "New"
                    ' Only a return value of 1 counts as success. Any other result shows the "not
                    ' added" message and returns, so nothing is refreshed and the dialog stays
                    ' open.
                    If .UpdateNew(False, "") = 1 Then
                        Select Case flagOpenFrom
                            Case "ComponentsManager"
                                ' Frames entries are keyed "COMP" plus the vessel's ItemStamp.
                                ' Setting the treelistComponents key first means the
                                ' RefreshComponentsTree call below reads back and receives the new
                                ' ComponentNumber.
                                frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("treelistComponents").ItemKey = .ComponentNumber
                                ' The manager window is found by its caption, the vessel name
                                ' followed by " - components manager". Only the first match is
                                ' refreshed, and if no such window is open nothing is refreshed.
                                For u = 0 To Application.OpenForms.Count - 1
                                    If Application.OpenForms(u).Text = Vessel.VesselName & " - components manager" Then
                                        ' Parts refresh the parts grid using the gridParts key,
                                        ' which this method never changes. Other components
                                        ' refresh the tree along with the three change flags.
                                        If ComponentEdited.IsPart Then
                                            DirectCast(Application.OpenForms(u), frmComponentsManager).RefreshDataParts(frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridParts").ItemKey, "New")
                                        Else
                                            DirectCast(Application.OpenForms(u), frmComponentsManager).RefreshComponentsTree(frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("treelistComponents").ItemKey, "New", flagDeviceChanged, flagComponentNumberChanged, flagCriticalEquipmentStatusChanged)
                                        End If

                                        ' After either refresh the manager reloads the single
                                        ' component view, called with False.
                                        DirectCast(Application.OpenForms(u), frmComponentsManager).GetDataComponentSingle(False)

                                        Exit For
                                    End If
                                Next u

                        End Select
                    Else
                        ' The message wording follows IsPart, and Return skips the close.
                        If ComponentEdited.IsPart = True Then
                            XtraMessageBox.Show("Part not added.",
                                                            "Info",
                                                            MessageBoxButtons.OK,
                                                            MessageBoxIcon.Information)
                        Else
                            XtraMessageBox.Show("Component not added.",
                                                            "Info",
                                                            MessageBoxButtons.OK,
                                                            MessageBoxIcon.Information)
                        End If
                        Return
                    End If


                ' The record was already restored by UpdateUnDelete above, so this branch only
                ' refreshes the manager. It passes "New" as the refresh mode, the same as a newly
                ' added component.
                Case "Undelete"
                    Select Case flagOpenFrom
                        Case "ComponentsManager"
                            frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("treelistComponents").ItemKey = ComponentEdited.ComponentNumber
                            For u = 0 To Application.OpenForms.Count - 1
                                If Application.OpenForms(u).Text = Vessel.VesselName & " - components manager" Then

                                    If ComponentEdited.IsPart Then
                                        DirectCast(Application.OpenForms(u), frmComponentsManager).RefreshDataParts(frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridParts").ItemKey, "New")
                                    Else
                                        DirectCast(Application.OpenForms(u), frmComponentsManager).RefreshComponentsTree(frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("treelistComponents").ItemKey,
                                                                                                                         "New",
                                                                                                                         flagDeviceChanged,
                                                                                                                         flagComponentNumberChanged,
                                                                                                                         flagCriticalEquipmentStatusChanged)
                                    End If
                                    DirectCast(Application.OpenForms(u), frmComponentsManager).GetDataComponentSingle(False)
                                    Exit For
                                End If
                            Next u
                    End Select

                Case "Edit"
                    ' Any result other than 1 is reported as not updated, and Return skips the
                    ' propagation, the refresh and the close.
                    If ComponentEdited.UpdateEdit(False, "") <> 1 Then
                        If ComponentEdited.IsPart = True Then
                            XtraMessageBox.Show("Part not updated.",
                                                    "Info",
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Information)
                        Else
                            XtraMessageBox.Show("Component not updated.",
                                                    "Info",
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Information)
                        End If
                        Return
                    End If
                    ' A changed device title is pushed down to the components in
                    ' clsMAComponentList and the jobs in clsMAJobList built for this component
                    ' number. Each item is saved one by one with UpdateEdit.
                    If flagDeviceChanged Then
                        Dim ComponentList = New clsMAComponentList(ComponentEdited.ComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False, False)
                        For i = 0 To ComponentList.Count - 1
                            ComponentList(i).DeviceTitle = ComponentEdited.DeviceTitle

                            ComponentList(i).UpdateEdit(False, "")
                        Next
                        Dim JobList = New clsMAJobList(ComponentEdited.ComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True)

                        For i = 0 To JobList.Count - 1
                            ' An empty new title is written to every job. A non-empty title is
                            ' written only to jobs with an empty DeviceTitle, so jobs that already
                            ' carry a device title keep it.
                            Select Case ComponentEdited.DeviceTitle
                                Case ""
                                    JobList(i).DeviceTitle = ComponentEdited.DeviceTitle
                                    JobList(i).UpdateEdit(False, "", False, False, False)
                                Case Else
                                    If JobList(i).DeviceTitle = "" Then
                                        JobList(i).DeviceTitle = ComponentEdited.DeviceTitle
                                        JobList(i).UpdateEdit(False, "", False, False, False)
                                    End If
                            End Select
                        Next
                    End If

                    ' The refresh matches the New branch but passes "Edit" as the mode. The tree
                    ' key is set to ComponentNumber, which may have just changed through
                    ' renumbering.
                    Select Case flagOpenFrom
                        Case "ComponentsManager"
                            frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("treelistComponents").ItemKey = ComponentEdited.ComponentNumber
                            For u = 0 To Application.OpenForms.Count - 1
                                If Application.OpenForms(u).Text = Vessel.VesselName & " - components manager" Then
                                    If ComponentEdited.IsPart Then
                                        DirectCast(Application.OpenForms(u), frmComponentsManager).RefreshDataParts(frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridParts").ItemKey, "Edit")
                                    Else
                                        DirectCast(Application.OpenForms(u), frmComponentsManager).RefreshComponentsTree(frmZALVINIA.ZALVINIA.Frames.Item("COMP" & Vessel.ItemStamp).ItemSelectedKeys.Item("treelistComponents").ItemKey,
                                                                                                                         "Edit",
                                                                                                                         flagDeviceChanged,
                                                                                                                         flagComponentNumberChanged,
                                                                                                                         flagCriticalEquipmentStatusChanged)
                                    End If
                                    DirectCast(Application.OpenForms(u), frmComponentsManager).GetDataComponentSingle(False)
                                    Exit For
                                End If
                            Next u
                    End Select

            End Select

        End With

        ' Reached only after a successful save, or after the Undelete refresh.
        flagCanClose = True
        Me.Close()
    End Sub


    ''' <summary>
    ''' Rebuilds the manufacturer list from non-deleted address rows flagged as manufacturers, using
    ''' DatabaseConnectionString and sorted by title. With an empty connection string it returns and
    ''' leaves the list untouched.
    ''' </summary>
    Private Sub procReloadCmbManufacturers()
        If Vessel.DatabaseConnectionString = "" Then Return
        Dim VesselDBCon As New SqlConnection(Vessel.DatabaseConnectionString)
        Dim SqlString = "SELECT MAA_AddressTitle FROM MAAddresses WHERE MAA_IsManufacturer='True' AND MAA_IsDeleted='False' ORDER BY MAA_AddressTitle ASC"
        Dim VesselDBSqlCommand As New SqlCommand(SqlString, VesselDBCon)

        Try
            VesselDBCon.Open()
            ' The list is cleared only after ExecuteReader succeeds, so a failed connection or
            ' query leaves the previous items in place.
            Dim VesselDBDataReader As SqlDataReader = VesselDBSqlCommand.ExecuteReader
            cmbManufacturer.Properties.Items.Clear()
            ' A blank first item keeps an empty selection available in the list; rows whose title
            ' is DBNull are skipped.
            cmbManufacturer.Properties.Items.Add("")
            Do While VesselDBDataReader.Read
                If VesselDBDataReader.Item("MAA_AddressTitle") IsNot DBNull.Value Then cmbManufacturer.Properties.Items.Add(VesselDBDataReader.Item("MAA_AddressTitle").ToString)
            Loop

            VesselDBDataReader.Close()
            VesselDBCon.Close()
        Catch ex As Exception
            ' On any error the connection is closed and the message is shown. Items added before
            ' the failure stay in the list.
            VesselDBCon.Close()
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads non-deleted device titles through VesselsConnectionString rather than
    ''' DatabaseConnectionString. It follows the same steps: clear after the query opens, add a
    ''' blank item, then add the sorted titles.
    ''' </summary>
    Private Sub procReloadCmbDevices()
        If Vessel.VesselsConnectionString = "" Then Return
        Dim VesselDBCon As New SqlConnection(Vessel.VesselsConnectionString)
        Dim SqlString = "SELECT MAV_DeviceTitle FROM MADevices WHERE MAV_IsDeleted='False' ORDER BY MAV_DeviceTitle ASC"
        Dim VesselDBSqlCommand As New SqlCommand(SqlString, VesselDBCon)

        Try
            VesselDBCon.Open()
            Dim VesselDBDataReader As SqlDataReader = VesselDBSqlCommand.ExecuteReader
            cmbDevice.Properties.Items.Clear()
            cmbDevice.Properties.Items.Add("")
            Do While VesselDBDataReader.Read
                If VesselDBDataReader.Item("MAV_DeviceTitle") IsNot DBNull.Value Then cmbDevice.Properties.Items.Add(VesselDBDataReader.Item("MAV_DeviceTitle").ToString)
            Loop

            VesselDBDataReader.Close()
            VesselDBCon.Close()
        Catch ex As Exception
            VesselDBCon.Close()
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Component types are read without a deleted filter, so every row with a non-null title is
    ''' listed.
    ''' </summary>
    Private Sub procReloadCmbComponentTypes()
        If Vessel.VesselsConnectionString = "" Then Return
        Dim VesselDBCon As New SqlConnection(Vessel.VesselsConnectionString)
        Dim SqlString = "SELECT MAY_ComponentTypeTitle FROM MAComponentTypes ORDER BY MAY_ComponentTypeTitle ASC"
        Dim VesselDBSqlCommand As New SqlCommand(SqlString, VesselDBCon)

        Try
            VesselDBCon.Open()
            Dim VesselDBDataReader As SqlDataReader = VesselDBSqlCommand.ExecuteReader
            cmbComponentType.Properties.Items.Clear()
            cmbComponentType.Properties.Items.Add("")
            Do While VesselDBDataReader.Read
                If VesselDBDataReader.Item("MAY_ComponentTypeTitle") IsNot DBNull.Value Then cmbComponentType.Properties.Items.Add(VesselDBDataReader.Item("MAY_ComponentTypeTitle").ToString)
            Loop

            VesselDBDataReader.Close()
            VesselDBCon.Close()
        Catch ex As Exception
            VesselDBCon.Close()
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The column depends on DBLanguage: "Polish" reads MAU_UnitTitle and "English" reads
    ''' MAU_UnitTitleEng. The read loop must switch on the same value so that it reads the column
    ''' that was selected.
    ''' </summary>
    Private Sub procReloadCmbUnits()
        If Vessel.VesselsConnectionString = "" Then Return
        Dim VesselDBCon As New SqlConnection(Vessel.VesselsConnectionString)
        ' Any other DBLanguage leaves SqlString empty. ExecuteReader then throws, and the Catch
        ' shows the message while the list stays as it was.
        Dim SqlString = ""
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                SqlString = "SELECT MAU_UnitTitle FROM MAUnits WHERE MAU_IsDeleted='False' ORDER BY MAU_UnitTitle ASC"
            Case "English"
                SqlString = "SELECT MAU_UnitTitleEng FROM MAUnits WHERE MAU_IsDeleted='False' ORDER BY MAU_UnitTitleEng ASC"
        End Select
        Dim VesselDBSqlCommand As New SqlCommand(SqlString, VesselDBCon)

        Try
            VesselDBCon.Open()
            Dim VesselDBDataReader As SqlDataReader = VesselDBSqlCommand.ExecuteReader
            cmbUnit.Properties.Items.Clear()
            cmbUnit.Properties.Items.Add("")
            Do While VesselDBDataReader.Read
                Select Case Vessel.VesselStatus.DBLanguage
                    Case "Polish"
                        If VesselDBDataReader.Item("MAU_UnitTitle") IsNot DBNull.Value Then cmbUnit.Properties.Items.Add(VesselDBDataReader.Item("MAU_UnitTitle").ToString)
                    Case "English"
                        If VesselDBDataReader.Item("MAU_UnitTitleEng") IsNot DBNull.Value Then cmbUnit.Properties.Items.Add(VesselDBDataReader.Item("MAU_UnitTitleEng").ToString)
                End Select
            Loop

            VesselDBDataReader.Close()
            VesselDBCon.Close()
        Catch ex As Exception
            VesselDBCon.Close()
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Locations come from DatabaseConnectionString, so they are read from the same database as
    ''' manufacturers rather than devices, types and units.
    ''' </summary>
    Private Sub procReloadCmbLocations()
        If Vessel.DatabaseConnectionString = "" Then Return
        Dim VesselDBCon As New SqlConnection(Vessel.DatabaseConnectionString)
        Dim SqlString = "SELECT MAL_LocationTitle FROM MALocations WHERE MAL_IsDeleted='False' ORDER BY MAL_LocationTitle ASC"
        Dim VesselDBSqlCommand As New SqlCommand(SqlString, VesselDBCon)

        Try
            VesselDBCon.Open()
            Dim VesselDBDataReader As SqlDataReader = VesselDBSqlCommand.ExecuteReader
            cmbLocation.Properties.Items.Clear()
            cmbLocation.Properties.Items.Add("")
            Do While VesselDBDataReader.Read
                If VesselDBDataReader.Item("MAL_LocationTitle") IsNot DBNull.Value Then cmbLocation.Properties.Items.Add(VesselDBDataReader.Item("MAL_LocationTitle").ToString)
            Loop

            VesselDBDataReader.Close()
            VesselDBCon.Close()
        Catch ex As Exception
            VesselDBCon.Close()
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the component's drawing list, binds it to the lookup and ensures DrawingItemStamp
    ''' is either empty or the stamp of a listed drawing. It then loads the preview. flagLoadingData
    ''' is True while the lookup and picture are changed and is reset at the end.
    ''' </summary>
    Sub ReloadCmbDrawings()
        With ComponentEdited
            flagLoadingData = True
            ' The list is built from the component's own ItemStamp and ConnectionString and
            ' replaces the previous Drawings object before it is bound.
            .Drawings = New clsMADrawingList(.ItemStamp, .ConnectionString)
            CType(cmbDrawing.Properties, RepositoryItemLookUpEdit).DataSource = .Drawings
            If .Drawings.Count = 0 Then
                .DrawingItemStamp = ""
                .DrawingDefault.LoadByItemStamp(.DrawingItemStamp)
            Else
                Dim flaganything As Boolean = False
                ' The loop checks every drawing and does not stop at a match. A stamp found
                ' nowhere in the list is cleared, and DrawingDefault is reloaded for the cleared
                ' stamp.
                For i = 0 To .Drawings.Count - 1
                    If .Drawings(i).ItemStamp = .DrawingItemStamp Then
                        flaganything = True
                    End If
                Next

                If flaganything = False Then
                    .DrawingItemStamp = ""
                    .DrawingDefault.LoadByItemStamp(.DrawingItemStamp)
                End If
            End If
            ' By this point the stamp is empty or listed. An empty stamp shows a blank lookup, and
            ' a listed one reloads DrawingDefault so its file name matches the selection.
            If .DrawingItemStamp = "" Then
                cmbDrawing.EditValue = ""
            Else
                .DrawingDefault.LoadByItemStamp(.DrawingItemStamp)
                cmbDrawing.EditValue = .DrawingItemStamp
            End If

            ' The preview path is the Path of entry index 2 in VesselPathCollection, joined to
            ' DrawingFileName with +. No separator is added, so that Path must end with one. A
            ' missing file clears the picture, and LoadAsync loads an existing file without
            ' blocking the form.
            If (New FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path + ComponentEdited.DrawingDefault.DrawingFileName)).Exists Then
                picDrawing.LoadAsync(Vessel.VesselPaths.VesselPathCollection(2).Path + ComponentEdited.DrawingDefault.DrawingFileName)
            Else
                picDrawing.Image = Nothing
            End If
            flagLoadingData = False
        End With
    End Sub


    ''' <summary>
    ''' Fills the controls from ComponentEdited; cbtOK_Click copies back only some of them.
    ''' </summary>
    Private Sub procGetComponentData()
        With ComponentEdited
            Select Case flagOpenMode
                Case "New"
                    ' In New mode the number is split into an editable prefix and a numeric suffix
                    ' by the two helper functions, which also receive IsPart. cbtOK_Click joins
                    ' the two back together as text.
                    txtComponentNumberPrefix.Text = funGetComponentNumberPrefix(.ComponentNumber, .IsPart)
                    spinComponentNumberSufix.Value = funGetComponentNumberSufix(.ComponentNumber, .IsPart)
                Case Else
                    ' Edit and View show the whole number in the prefix box, which is what the
                    ' Edit check in cbtOK_Click compares against.
                    txtComponentNumberPrefix.Text = .ComponentNumber
            End Select

            chkIsRunHours.Checked = .IsRunHours
            spinRunHours.Value = .RunHours
            txtCodeNumber.Text = .CodeNumber
            txtOwnerNumber.Text = .OwnerCodeNumber
            ' Remarks may be stored as RTF or as plain text. RtfText is tried first, and when that
            ' leaves the editor empty, a value not starting with "{\rtf" is assigned to Text
            ' instead.
            richTechnicalDescription.RtfText = .Remarks
            If richTechnicalDescription.Text.Length = 0 Then
                ' The length check skips empty values; any other plain value is shown as typed.
                If .Remarks.Length > 0 Then
                    If Not .Remarks.StartsWith("{\rtf", StringComparison.Ordinal) Then
                        richTechnicalDescription.Text = .Remarks
                    End If
                End If
            End If
            cmbManufacturer.Text = .Manufacturer.AddressTitle
            cmbDevice.Text = .DeviceTitle
            cmbComponentType.Text = .ComponentType
            ' Notes get the same RTF-or-plain-text fallback as Remarks.
            richNotes.RtfText = .Notes
            If richNotes.Text.Length = 0 Then
                If .Notes.Length > 0 Then
                    If Not .Notes.StartsWith("{\rtf", StringComparison.Ordinal) Then
                        richNotes.Text = .Notes
                    End If
                End If
            End If

            chkCriticalEquipment.Checked = .IsCriticalEquipment
            chkIsSpareComponent.Checked = .IsSpareComponent

            ' Parts fill the stock, unit, location and catalogue controls as well as the titles.
            ' Other components get their titles from the mode-dependent branch below.
            If flagIsPart = True Then
                memoComponentTitleUni.Text = .ComponentTitleUni
                memoComponentTitleEng.Text = .ComponentTitleEng
                spinInStock.Value = .InStock
                spinMinInStock.Value = .MinInStock
                spinMaxInStock.Value = .MaxInStock
                ' An unchecked expiry box also clears the date editor's text, so no stale date is
                ' shown.
                If .IsExpiryDate Then
                    chkExpiry.Checked = True
                    dtpExpiry.DateTime = .ExpiryDate
                Else
                    chkExpiry.Checked = False
                    dtpExpiry.Text = ""
                End If
                ' The unit title is picked by DBLanguage to match the column procReloadCmbUnits
                ' listed. Any other language leaves cmbUnit unchanged.
                Select Case Vessel.VesselStatus.DBLanguage
                    Case "Polish"
                        cmbUnit.Text = .Unit.UnitTitle
                    Case "English"
                        cmbUnit.Text = .Unit.UnitTitleEng
                End Select
                cmbLocation.Text = .Location.LocationTitle
                txtCatalogueNumber.Text = .CatalogNumber
                spinCataloguePrice.Value = .CatalogPrice
                ' The price label shows the application's default currency in brackets.
                spinCataloguePrice.Properties.AdvancedModeOptions.Label = "Price [" & frmZALVINIA.ZALVINIA.DefaultCurrency & "]"
                memoCatalogueDetails.Text = .CatalogPartDetails
            Else
                Select Case flagOpenMode
                    Case "New"
                        ' For a new non-part component, users below access level 9 get both titles
                        ' prefilled from OwnerComponent followed by ", ", so an owner title "Pump"
                        ' becomes "Pump, ". Level 9 sees ComponentEdited's own titles. CType
                        ' throws if AccessLevel is not numeric.
                        If CType(frmZALVINIA.ZALVINIA.User.AccessLevel, Integer) < 9 Then
                            memoComponentTitleUni.Text = OwnerComponent.ComponentTitleUni & ", "
                            memoComponentTitleEng.Text = OwnerComponent.ComponentTitleEng & ", "
                        Else
                            memoComponentTitleUni.Text = .ComponentTitleUni
                            memoComponentTitleEng.Text = .ComponentTitleEng
                        End If
                    Case Else
                        memoComponentTitleUni.Text = .ComponentTitleUni
                        memoComponentTitleEng.Text = .ComponentTitleEng
                End Select

                ' Non-part components also show the expiry state, although cbtOK_Click writes
                ' ExpiryDate back only for parts.
                If .IsExpiryDate Then
                    chkExpiry.Checked = True
                    dtpExpiry.DateTime = .ExpiryDate
                Else
                    chkExpiry.Checked = False
                    dtpExpiry.Text = ""
                End If
            End If
        End With
    End Sub


End Class
