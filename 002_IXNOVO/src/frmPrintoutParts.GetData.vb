' Builds the parts list shown in the grid from the form's filter controls, in several variants
' that each read a different subset of those controls. A variant gathers checked items from
' checkbox combos and a from/to part-number range into ArrayLists, copies three enclose checkboxes
' into form-level flags, then constructs a clsMAComponentList with Vessel. It binds that list to
' gridPartsList and refreshes the view. Filters a variant does not read are passed as empty lists
' with flagSetExpiryDate False. procGetDataAllParts and procGetDataDefault first overwrite several
' controls with fixed presets, and procGetDataForComponent uses a second constructor keyed by
' flagComponentNumber. Each variant ends by expanding or collapsing all grid groups according to
' the second custom header button of gboxX.
Partial Public Class frmPrintoutParts
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Writes the all-parts presets into the controls and then builds the list from those controls
    ''' by the same steps as procGetDataAll. The presets are: no expiry or stock filter, all three
    ''' enclose boxes on, device and component type shown, no grouping, and the first location
    ''' option.
    ''' </summary>
    Private Sub procGetDataAllParts()
        Dim flagSetExpiryDate As Boolean = False
        ' The picker's date is taken even when the expiry filter ends up off, so the constructor
        ' always receives a date, paired with flagSetExpiryDate False in that case.
        Dim flagExpiryDate As Date = dtpExpiryDate.DateTime.Date

        Dim flagNonZeroInStock As Boolean = False

        ' Each list starts empty, and one that no step fills is passed to the constructor empty.
        Dim SelectedLocationsList As New ArrayList
        Dim SelectedDevicesList As ArrayList = New ArrayList
        Dim SelectedComponentsTypesList As ArrayList = New ArrayList
        Dim SelectedComponentsNumbersList As ArrayList = New ArrayList

        ' -1 marks a number text that was not found in PartsNumbersArrayList, and the range is
        ' built only when both indexes have moved off -1.
        Dim FromNumberIndex As Integer = -1
        Dim ToNumberIndex As Integer = -1


        '---------- procedure specific adjustments


        chkIsExpiryDate.Checked = False

        ' The checks further down read these same controls, so they see the values preset here
        ' rather than what the user chose before.
        chkNonZeroInStockOnly.Checked = False

        ' Unlike procGetDataDefault, all three enclose boxes are switched on, so
        ' flagShowInStockQuantity, flagShowLocations and flagShowExpiryDate below all come out
        ' True.
        chkInStockEnclose.Checked = True
        chkLocationsEnclose.Checked = True
        chkExpiryDatesEnclose.Checked = True

        ' Both display options are switched on for this variant, while procGetDataDefault switches
        ' them off.
        chkDeviceShow.Checked = True
        chkComponentTypeShow.Checked = True

        ' The group-by combo is reset to its no-grouping text, which must keep exactly this
        ' spelling.
        cmbGroupBy.EditValue = "(no groupping)"

        ' Selecting index 0 here makes the location branch below take its first arm, so no
        ' location list is built.
        rbtgroupLocations.SelectedIndex = 0


        '-----------------

        '---------- Locations for filtering/grouping

        If rbtgroupLocations.SelectedIndex = 0 Then
            ' With the first radio option, SelectedLocationsList stays empty.
            SelectedLocationsList.Clear()
        Else

            ' Using CheckBoxEdit Properties

            SelectedLocationsList.Clear()
            ' Otherwise each checked item of cmbchkSelectedLocations is added by its ToString
            ' text, in the order the items appear in the combo.
            For i = 0 To cmbchkSelectedLocations.Properties.Items.Count - 1
                If cmbchkSelectedLocations.Properties.Items(i).CheckState = CheckState.Checked Then
                    SelectedLocationsList.Add(cmbchkSelectedLocations.Properties.Items(i).ToString)
                End If
            Next


        End If

        '--------- expiry date

        If chkIsExpiryDate.Checked = True Then
            ' .Date drops any time part, so the date passed is the picker's day at midnight.
            flagSetExpiryDate = True
            flagExpiryDate = dtpExpiryDate.DateTime.Date
        Else
            flagSetExpiryDate = False
        End If

        '----------- devices

        ' Using CheckBoxEdit Properties

        SelectedDevicesList.Clear()
        ' Devices are collected like locations but with no radio switch, and an empty list results
        ' when no device is checked.
        For i = 0 To cmbchkDevices.Properties.Items.Count - 1
            If cmbchkDevices.Properties.Items(i).CheckState = CheckState.Checked Then
                SelectedDevicesList.Add(cmbchkDevices.Properties.Items(i).ToString)
            End If
        Next


        '-------------- Component Types

        ' Using CheckBoxEdit Properties

        SelectedComponentsTypesList.Clear()
        ' Component types follow the same pattern: one entry per checked item, in combo order.
        For i = 0 To cmbchkComponentTypes.Properties.Items.Count - 1
            If cmbchkComponentTypes.Properties.Items(i).CheckState = CheckState.Checked Then
                SelectedComponentsTypesList.Add(cmbchkComponentTypes.Properties.Items(i).ToString)
            End If
        Next

        '-------------- numbers

        SelectedComponentsNumbersList.Clear()

        ' Forward scan: FromNumberIndex becomes the first position whose text equals
        ' cmbNumberFrom.Text, compared as whole strings.
        For i = 0 To PartsNumbersArrayList.Count - 1
            If PartsNumbersArrayList(i).ToString = cmbNumberFrom.Text Then
                FromNumberIndex = i
                Exit For

            End If
        Next

        ' Backward scan: ToNumberIndex becomes the last position matching cmbNumberTo.Text, so if
        ' a number appears twice the range reaches its final occurrence.
        For i = PartsNumbersArrayList.Count - 1 To 0 Step -1

            If PartsNumbersArrayList(i).ToString = cmbNumberTo.Text Then
                ToNumberIndex = i
                Exit For
            End If

        Next

        ' Both ends must be found. If either text matches no entry, SelectedComponentsNumbersList
        ' stays empty.
        If (FromNumberIndex <> -1) And (ToNumberIndex <> -1) Then

            ' The range is copied in the direction given. With entries A,B,C,D, From=C (2) and
            ' To=A (0) add C,B,A, while From=B (1) and To=D (3) add B,C,D. Equal indexes go
            ' through this first arm and add one entry.
            If FromNumberIndex >= ToNumberIndex Then
                For i = FromNumberIndex To ToNumberIndex Step -1
                    SelectedComponentsNumbersList.Add(PartsNumbersArrayList(i).ToString)
                Next
            Else
                For i = FromNumberIndex To ToNumberIndex
                    SelectedComponentsNumbersList.Add(PartsNumbersArrayList(i).ToString)
                Next
            End If

        Else
            ' both are inraged; selectedComponentsNumbersList.Count=0 -> empty list
        End If

        '------------- non-zero stock

        If chkNonZeroInStockOnly.Checked = True Then
            flagNonZeroInStock = True
        Else
            flagNonZeroInStock = False
        End If

        '----------- enclosed info

        If chkInStockEnclose.Checked = True Then
            ' These three flags are form-level fields rather than locals and are not passed to
            ' clsMAComponentList, so they keep the values set here after the method returns.
            flagShowInStockQuantity = True
        Else
            flagShowInStockQuantity = False
        End If

        If chkLocationsEnclose.Checked = True Then
            flagShowLocations = True
        Else
            flagShowLocations = False
        End If

        If chkExpiryDatesEnclose.Checked = True Then
            flagShowExpiryDate = True
        Else
            flagShowExpiryDate = False
        End If

        '---------------------------------------------------------------

        PartsList = New clsMAComponentList(flagSetExpiryDate, flagExpiryDate, flagNonZeroInStock, SelectedLocationsList, SelectedDevicesList, SelectedComponentsTypesList, SelectedComponentsNumbersList, Vessel, True, False)

        ' PartsList is a form-level field now holding the newly built list. Binding it as
        ' DataSource and refreshing the main view makes the grid show it.
        gridPartsList.DataSource = PartsList
        gridPartsList.MainView.RefreshData()

        ' Index 1 is the second custom header button of gboxX, used as an expand/collapse switch
        ' applied after the rows are bound. The empty Else leaves the groups as they are in any
        ' other case.
        If gboxX.CustomHeaderButtons(1).IsChecked = True Then
            gviewMainView.ExpandAllGroups()
        ElseIf gboxX.CustomHeaderButtons(1).IsChecked = False Then
            gviewMainView.CollapseAllGroups()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Same steps as procGetDataAllParts, except that the presets leave in-stock quantity out and
    ''' switch device and component type display off.
    ''' </summary>
    Private Sub procGetDataDefault()
        Dim flagSetExpiryDate As Boolean = False
        Dim flagExpiryDate As Date = dtpExpiryDate.DateTime.Date

        Dim flagNonZeroInStock As Boolean = False

        Dim SelectedLocationsList As New ArrayList
        Dim SelectedDevicesList As ArrayList = New ArrayList
        Dim SelectedComponentsTypesList As ArrayList = New ArrayList
        Dim SelectedComponentsNumbersList As ArrayList = New ArrayList

        Dim FromNumberIndex As Integer = -1
        Dim ToNumberIndex As Integer = -1


        '---------- procedure specific adjustments


        chkIsExpiryDate.Checked = False

        chkNonZeroInStockOnly.Checked = False

        ' Clearing this box makes flagShowInStockQuantity below come out False, while locations
        ' and expiry dates stay enclosed.
        chkInStockEnclose.Checked = False
        chkLocationsEnclose.Checked = True
        chkExpiryDatesEnclose.Checked = True

        ' Both display options are off in this variant, the opposite of procGetDataAllParts.
        chkDeviceShow.Checked = False
        chkComponentTypeShow.Checked = False

        cmbGroupBy.EditValue = "(no groupping)"

        ' As in procGetDataAllParts, index 0 sends the location branch to its empty-list arm.
        rbtgroupLocations.SelectedIndex = 0


        '-----------------

        '---------- Locations for filtering/grouping

        If rbtgroupLocations.SelectedIndex = 0 Then
            SelectedLocationsList.Clear()
        Else

            ' Using CheckBoxEdit Properties

            SelectedLocationsList.Clear()
            ' Reached only when a radio option other than the first is selected, which the preset
            ' above rules out unless the control changes it.
            For i = 0 To cmbchkSelectedLocations.Properties.Items.Count - 1
                If cmbchkSelectedLocations.Properties.Items(i).CheckState = CheckState.Checked Then
                    SelectedLocationsList.Add(cmbchkSelectedLocations.Properties.Items(i).ToString)
                End If
            Next


        End If

        '--------- expiry date

        If chkIsExpiryDate.Checked = True Then
            ' The expiry box was cleared by the preset above, so this branch sees it unchecked.
            flagSetExpiryDate = True
            flagExpiryDate = dtpExpiryDate.DateTime.Date
        Else
            flagSetExpiryDate = False
        End If

        '----------- devices

        ' Using CheckBoxEdit Properties

        SelectedDevicesList.Clear()
        ' Checked devices are collected by ToString text, in combo order.
        For i = 0 To cmbchkDevices.Properties.Items.Count - 1
            If cmbchkDevices.Properties.Items(i).CheckState = CheckState.Checked Then
                SelectedDevicesList.Add(cmbchkDevices.Properties.Items(i).ToString)
            End If
        Next


        '-------------- Component Types

        ' Using CheckBoxEdit Properties

        SelectedComponentsTypesList.Clear()
        For i = 0 To cmbchkComponentTypes.Properties.Items.Count - 1
            If cmbchkComponentTypes.Properties.Items(i).CheckState = CheckState.Checked Then
                SelectedComponentsTypesList.Add(cmbchkComponentTypes.Properties.Items(i).ToString)
            End If
        Next

        '-------------- numbers

        SelectedComponentsNumbersList.Clear()

        ' FromNumberIndex takes the first match of cmbNumberFrom.Text and ToNumberIndex the last
        ' match of cmbNumberTo.Text, as in procGetDataAllParts.
        For i = 0 To PartsNumbersArrayList.Count - 1
            If PartsNumbersArrayList(i).ToString = cmbNumberFrom.Text Then
                FromNumberIndex = i
                Exit For

            End If
        Next

        For i = PartsNumbersArrayList.Count - 1 To 0 Step -1

            If PartsNumbersArrayList(i).ToString = cmbNumberTo.Text Then
                ToNumberIndex = i
                Exit For
            End If

        Next

        If (FromNumberIndex <> -1) And (ToNumberIndex <> -1) Then

            ' A descending pair of indexes walks backward, so the list keeps the order From then
            ' To.
            If FromNumberIndex >= ToNumberIndex Then
                For i = FromNumberIndex To ToNumberIndex Step -1
                    SelectedComponentsNumbersList.Add(PartsNumbersArrayList(i).ToString)
                Next
            Else
                For i = FromNumberIndex To ToNumberIndex
                    SelectedComponentsNumbersList.Add(PartsNumbersArrayList(i).ToString)
                Next
            End If

        Else
            ' both are inraged; selectedComponentsNumbersList.Count=0 -> empty list
        End If

        '------------- non-zero stock

        If chkNonZeroInStockOnly.Checked = True Then
            flagNonZeroInStock = True
        Else
            flagNonZeroInStock = False
        End If

        '----------- enclosed info

        If chkInStockEnclose.Checked = True Then
            ' Because of the preset above, this flag comes out False in this variant.
            flagShowInStockQuantity = True
        Else
            flagShowInStockQuantity = False
        End If

        If chkLocationsEnclose.Checked = True Then
            flagShowLocations = True
        Else
            flagShowLocations = False
        End If

        If chkExpiryDatesEnclose.Checked = True Then
            flagShowExpiryDate = True
        Else
            flagShowExpiryDate = False
        End If

        '---------------------------------------------------------------

        PartsList = New clsMAComponentList(flagSetExpiryDate, flagExpiryDate, flagNonZeroInStock, SelectedLocationsList, SelectedDevicesList, SelectedComponentsTypesList, SelectedComponentsNumbersList, Vessel, True, False)

        ' Binding the new list replaces whatever the grid showed before.
        gridPartsList.DataSource = PartsList
        gridPartsList.MainView.RefreshData()

        ' Group expansion follows the header button's current state, not any preset.
        If gboxX.CustomHeaderButtons(1).IsChecked = True Then
            gviewMainView.ExpandAllGroups()
        ElseIf gboxX.CustomHeaderButtons(1).IsChecked = False Then
            gviewMainView.CollapseAllGroups()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Filters by component type only. Every other list goes to the constructor empty and
    ''' flagSetExpiryDate stays False, while the stock and enclose boxes are read as the user left
    ''' them, with no presets.
    ''' </summary>
    Private Sub procGetDataComponentTypes()
        Dim flagSetExpiryDate As Boolean = False
        ' The picker's date is still passed, paired with flagSetExpiryDate False.
        Dim flagExpiryDate As Date = dtpExpiryDate.DateTime.Date

        Dim flagNonZeroInStock As Boolean = False

        Dim SelectedLocationsList As New ArrayList
        Dim SelectedDevicesList As ArrayList = New ArrayList
        Dim SelectedComponentsTypesList As ArrayList = New ArrayList
        Dim SelectedComponentsNumbersList As ArrayList = New ArrayList

        '-------------- Component Types

        ' Using CheckBoxEdit Properties

        SelectedComponentsTypesList.Clear()
        ' The only filter collected here: one entry per checked component type, by ToString text.
        For i = 0 To cmbchkComponentTypes.Properties.Items.Count - 1
            If cmbchkComponentTypes.Properties.Items(i).CheckState = CheckState.Checked Then
                SelectedComponentsTypesList.Add(cmbchkComponentTypes.Properties.Items(i).ToString)
            End If
        Next

        '------------- non-zero stock

        If chkNonZeroInStockOnly.Checked = True Then
            ' Non-zero stock is honoured in every variant that builds a filter, including this
            ' one.
            flagNonZeroInStock = True
        Else
            flagNonZeroInStock = False
        End If

        '----------- enclosed info

        If chkInStockEnclose.Checked = True Then
            ' The enclose flags are read from the boxes as they stand, since this variant writes
            ' no presets.
            flagShowInStockQuantity = True
        Else
            flagShowInStockQuantity = False
        End If

        If chkLocationsEnclose.Checked = True Then
            flagShowLocations = True
        Else
            flagShowLocations = False
        End If

        If chkExpiryDatesEnclose.Checked = True Then
            flagShowExpiryDate = True
        Else
            flagShowExpiryDate = False
        End If

        '---------------------------------------------------------------

        PartsList = New clsMAComponentList(flagSetExpiryDate, flagExpiryDate, flagNonZeroInStock, SelectedLocationsList, SelectedDevicesList, SelectedComponentsTypesList, SelectedComponentsNumbersList, Vessel, True, False)

        ' The list built from the component-type filter replaces the grid's data source.
        gridPartsList.DataSource = PartsList
        gridPartsList.MainView.RefreshData()

        If gboxX.CustomHeaderButtons(1).IsChecked = True Then
            gviewMainView.ExpandAllGroups()
        ElseIf gboxX.CustomHeaderButtons(1).IsChecked = False Then
            gviewMainView.CollapseAllGroups()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Filters by device only. Locations, types and numbers go to the constructor empty, and the
    ''' expiry filter stays off whatever chkIsExpiryDate shows.
    ''' </summary>
    Private Sub procGetDataDevice()
        Dim flagSetExpiryDate As Boolean = False
        Dim flagExpiryDate As Date = dtpExpiryDate.DateTime.Date

        Dim flagNonZeroInStock As Boolean = False

        Dim SelectedLocationsList As New ArrayList
        Dim SelectedDevicesList As ArrayList = New ArrayList
        Dim SelectedComponentsTypesList As ArrayList = New ArrayList
        Dim SelectedComponentsNumbersList As ArrayList = New ArrayList

        '----------- devices

        ' Using CheckBoxEdit Properties

        SelectedDevicesList.Clear()
        ' With no device checked, SelectedDevicesList is passed empty.
        For i = 0 To cmbchkDevices.Properties.Items.Count - 1
            If cmbchkDevices.Properties.Items(i).CheckState = CheckState.Checked Then
                SelectedDevicesList.Add(cmbchkDevices.Properties.Items(i).ToString)
            End If
        Next

        '------------- non-zero stock

        If chkNonZeroInStockOnly.Checked = True Then
            ' Stock and enclose boxes are read without presets, as in procGetDataComponentTypes.
            flagNonZeroInStock = True
        Else
            flagNonZeroInStock = False
        End If

        '----------- enclosed info

        If chkInStockEnclose.Checked = True Then
            flagShowInStockQuantity = True
        Else
            flagShowInStockQuantity = False
        End If

        If chkLocationsEnclose.Checked = True Then
            flagShowLocations = True
        Else
            flagShowLocations = False
        End If

        If chkExpiryDatesEnclose.Checked = True Then
            flagShowExpiryDate = True
        Else
            flagShowExpiryDate = False
        End If

        '---------------------------------------------------------------

        PartsList = New clsMAComponentList(flagSetExpiryDate, flagExpiryDate, flagNonZeroInStock, SelectedLocationsList, SelectedDevicesList, SelectedComponentsTypesList, SelectedComponentsNumbersList, Vessel, True, False)

        ' The grid is rebound and refreshed exactly as in the other variants.
        gridPartsList.DataSource = PartsList
        gridPartsList.MainView.RefreshData()

        If gboxX.CustomHeaderButtons(1).IsChecked = True Then
            gviewMainView.ExpandAllGroups()
        ElseIf gboxX.CustomHeaderButtons(1).IsChecked = False Then
            gviewMainView.CollapseAllGroups()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Filters by part-number range only, with the range taken from cmbNumberFrom and cmbNumberTo
    ''' against PartsNumbersArrayList.
    ''' </summary>
    Private Sub procGetDataNumbers()
        Dim flagSetExpiryDate As Boolean = False
        Dim flagExpiryDate As Date = dtpExpiryDate.DateTime.Date

        Dim flagNonZeroInStock As Boolean = False

        Dim SelectedLocationsList As New ArrayList
        Dim SelectedDevicesList As ArrayList = New ArrayList
        Dim SelectedComponentsTypesList As ArrayList = New ArrayList
        Dim SelectedComponentsNumbersList As ArrayList = New ArrayList

        Dim FromNumberIndex As Integer = -1
        Dim ToNumberIndex As Integer = -1

        '-------------- numbers

        SelectedComponentsNumbersList.Clear()

        ' First match of the From text; if that text is not in the list, FromNumberIndex stays -1
        ' and no numbers are passed.
        For i = 0 To PartsNumbersArrayList.Count - 1
            If PartsNumbersArrayList(i).ToString = cmbNumberFrom.Text Then
                FromNumberIndex = i
                Exit For

            End If
        Next

        ' Last match of the To text, scanning from the end.
        For i = PartsNumbersArrayList.Count - 1 To 0 Step -1

            If PartsNumbersArrayList(i).ToString = cmbNumberTo.Text Then
                ToNumberIndex = i
                Exit For
            End If

        Next

        If (FromNumberIndex <> -1) And (ToNumberIndex <> -1) Then

            ' With entries A,B,C, From=C (2) and To=A (0) pass C,B,A, while From=A (0) and To=B
            ' (1) pass A,B.
            If FromNumberIndex >= ToNumberIndex Then
                For i = FromNumberIndex To ToNumberIndex Step -1
                    SelectedComponentsNumbersList.Add(PartsNumbersArrayList(i).ToString)
                Next
            Else
                For i = FromNumberIndex To ToNumberIndex
                    SelectedComponentsNumbersList.Add(PartsNumbersArrayList(i).ToString)
                Next
            End If

        Else
            ' both are inraged; selectedComponentsNumbersList.Count=0 -> empty list
        End If

        '------------- non-zero stock

        If chkNonZeroInStockOnly.Checked = True Then
            ' No preset precedes this, so the user's own choice on the stock box applies.
            flagNonZeroInStock = True
        Else
            flagNonZeroInStock = False
        End If

        '----------- enclosed info

        If chkInStockEnclose.Checked = True Then
            flagShowInStockQuantity = True
        Else
            flagShowInStockQuantity = False
        End If

        If chkLocationsEnclose.Checked = True Then
            flagShowLocations = True
        Else
            flagShowLocations = False
        End If

        If chkExpiryDatesEnclose.Checked = True Then
            flagShowExpiryDate = True
        Else
            flagShowExpiryDate = False
        End If

        '---------------------------------------------------------------

        PartsList = New clsMAComponentList(flagSetExpiryDate, flagExpiryDate, flagNonZeroInStock, SelectedLocationsList, SelectedDevicesList, SelectedComponentsTypesList, SelectedComponentsNumbersList, Vessel, True, False)

        ' The grid now shows the list filtered by number range.
        gridPartsList.DataSource = PartsList
        gridPartsList.MainView.RefreshData()

        If gboxX.CustomHeaderButtons(1).IsChecked = True Then
            gviewMainView.ExpandAllGroups()
        ElseIf gboxX.CustomHeaderButtons(1).IsChecked = False Then
            gviewMainView.CollapseAllGroups()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Filters by expiry date only. All four lists go to the constructor empty.
    ''' </summary>
    Private Sub procGetDataExpiry()
        Dim flagSetExpiryDate As Boolean = False
        Dim flagExpiryDate As Date = dtpExpiryDate.DateTime.Date

        Dim flagNonZeroInStock As Boolean = False

        Dim SelectedLocationsList As New ArrayList
        Dim SelectedDevicesList As ArrayList = New ArrayList
        Dim SelectedComponentsTypesList As ArrayList = New ArrayList
        Dim SelectedComponentsNumbersList As ArrayList = New ArrayList


        '--------- expiry date

        If chkIsExpiryDate.Checked = True Then
            ' The expiry filter applies only when chkIsExpiryDate is checked, and then the
            ' picker's date is taken again with its time part removed.
            flagSetExpiryDate = True
            flagExpiryDate = dtpExpiryDate.DateTime.Date
        Else
            flagSetExpiryDate = False
        End If

        '------------- non-zero stock

        If chkNonZeroInStockOnly.Checked = True Then
            ' The stock box is read as left by the user.
            flagNonZeroInStock = True
        Else
            flagNonZeroInStock = False
        End If

        '----------- enclosed info

        If chkInStockEnclose.Checked = True Then
            ' Enclose flags are copied into the form-level fields before the list is built.
            flagShowInStockQuantity = True
        Else
            flagShowInStockQuantity = False
        End If

        If chkLocationsEnclose.Checked = True Then
            flagShowLocations = True
        Else
            flagShowLocations = False
        End If

        If chkExpiryDatesEnclose.Checked = True Then
            flagShowExpiryDate = True
        Else
            flagShowExpiryDate = False
        End If

        '---------------------------------------------------------------

        PartsList = New clsMAComponentList(flagSetExpiryDate, flagExpiryDate, flagNonZeroInStock, SelectedLocationsList, SelectedDevicesList, SelectedComponentsTypesList, SelectedComponentsNumbersList, Vessel, True, False)

        ' The list is rebound and the view refreshed.
        gridPartsList.DataSource = PartsList
        gridPartsList.MainView.RefreshData()

        If gboxX.CustomHeaderButtons(1).IsChecked = True Then
            gviewMainView.ExpandAllGroups()
        ElseIf gboxX.CustomHeaderButtons(1).IsChecked = False Then
            gviewMainView.CollapseAllGroups()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Filters by location only. Devices, types and numbers go to the constructor empty, and
    ''' flagSetExpiryDate stays False.
    ''' </summary>
    Private Sub procGetDataLocations()
        Dim flagSetExpiryDate As Boolean = False
        Dim flagExpiryDate As Date = dtpExpiryDate.DateTime.Date

        Dim flagNonZeroInStock As Boolean = False

        Dim SelectedLocationsList As New ArrayList
        Dim SelectedDevicesList As ArrayList = New ArrayList
        Dim SelectedComponentsTypesList As ArrayList = New ArrayList
        Dim SelectedComponentsNumbersList As ArrayList = New ArrayList

        '---------- Locations for filtering/grouping

        If rbtgroupLocations.SelectedIndex = 0 Then
            ' With the first radio option, no location list is built, so this variant then filters
            ' by nothing but the stock box.
            SelectedLocationsList.Clear()
        Else

            ' Using CheckBoxEdit Properties

            SelectedLocationsList.Clear()
            For i = 0 To cmbchkSelectedLocations.Properties.Items.Count - 1
                If cmbchkSelectedLocations.Properties.Items(i).CheckState = CheckState.Checked Then
                    ' This variant adds each checked item's Value converted to text, where the
                    ' other variants add the item's own ToString. The passed strings therefore
                    ' differ between variants wherever an item's display text differs from its
                    ' Value.
                    SelectedLocationsList.Add(cmbchkSelectedLocations.Properties.Items(i).Value.ToString)
                End If
            Next


        End If

        '------------- non-zero stock

        If chkNonZeroInStockOnly.Checked = True Then
            ' Non-zero stock is read from the box without a preset.
            flagNonZeroInStock = True
        Else
            flagNonZeroInStock = False
        End If

        '----------- enclosed info

        If chkInStockEnclose.Checked = True Then
            flagShowInStockQuantity = True
        Else
            flagShowInStockQuantity = False
        End If

        If chkLocationsEnclose.Checked = True Then
            flagShowLocations = True
        Else
            flagShowLocations = False
        End If

        If chkExpiryDatesEnclose.Checked = True Then
            flagShowExpiryDate = True
        Else
            flagShowExpiryDate = False
        End If

        '---------------------------------------------------------------

        PartsList = New clsMAComponentList(flagSetExpiryDate, flagExpiryDate, flagNonZeroInStock, SelectedLocationsList, SelectedDevicesList, SelectedComponentsTypesList, SelectedComponentsNumbersList, Vessel, True, False)

        ' The grid is bound to the location-filtered list.
        gridPartsList.DataSource = PartsList
        gridPartsList.MainView.RefreshData()

        If gboxX.CustomHeaderButtons(1).IsChecked = True Then
            gviewMainView.ExpandAllGroups()
        ElseIf gboxX.CustomHeaderButtons(1).IsChecked = False Then
            gviewMainView.CollapseAllGroups()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Loads the parts of the single component numbered flagComponentNumber through the other
    ''' clsMAComponentList constructor, which takes the vessel's database and vessels connection
    ''' strings and its database language instead of filter lists. No filter control is read, and
    ''' the enclose flags keep whatever values they already had.
    ''' </summary>
    Private Sub procGetDataForComponent()
        PartsList = New clsMAComponentList(True, flagComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)

        ' Binding and refresh match the other variants, so the group toggle below behaves the
        ' same.
        gridPartsList.DataSource = PartsList
        gridPartsList.MainView.RefreshData()

        If gboxX.CustomHeaderButtons(1).IsChecked = True Then
            gviewMainView.ExpandAllGroups()
        ElseIf gboxX.CustomHeaderButtons(1).IsChecked = False Then
            gviewMainView.CollapseAllGroups()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Reads every filter control as the user left them, with no presets. Its steps are those of
    ''' procGetDataAllParts after that method's presets.
    ''' </summary>
    Private Sub procGetDataAll()
        Dim flagSetExpiryDate As Boolean = False
        Dim flagExpiryDate As Date = dtpExpiryDate.DateTime.Date

        Dim flagNonZeroInStock As Boolean = False

        Dim SelectedLocationsList As New ArrayList
        Dim SelectedDevicesList As ArrayList = New ArrayList
        Dim SelectedComponentsTypesList As ArrayList = New ArrayList
        Dim SelectedComponentsNumbersList As ArrayList = New ArrayList

        Dim FromNumberIndex As Integer = -1
        Dim ToNumberIndex As Integer = -1

        '---------- Locations for filtering/grouping

        If rbtgroupLocations.SelectedIndex = 0 Then
            SelectedLocationsList.Clear()
        Else

            ' Using CheckBoxEdit Properties

            SelectedLocationsList.Clear()
            For i = 0 To cmbchkSelectedLocations.Properties.Items.Count - 1
                If cmbchkSelectedLocations.Properties.Items(i).CheckState = CheckState.Checked Then
                    SelectedLocationsList.Add(cmbchkSelectedLocations.Properties.Items(i).ToString)
                End If
            Next


        End If

        '--------- expiry date

        If chkIsExpiryDate.Checked = True Then
            flagSetExpiryDate = True
            flagExpiryDate = dtpExpiryDate.DateTime.Date
        Else
            flagSetExpiryDate = False
        End If

        '----------- devices

        ' Using CheckBoxEdit Properties

        SelectedDevicesList.Clear()
        For i = 0 To cmbchkDevices.Properties.Items.Count - 1
            If cmbchkDevices.Properties.Items(i).CheckState = CheckState.Checked Then
                SelectedDevicesList.Add(cmbchkDevices.Properties.Items(i).ToString)
            End If
        Next


        '-------------- Component Types

        ' Using CheckBoxEdit Properties

        SelectedComponentsTypesList.Clear()
        For i = 0 To cmbchkComponentTypes.Properties.Items.Count - 1
            If cmbchkComponentTypes.Properties.Items(i).CheckState = CheckState.Checked Then
                SelectedComponentsTypesList.Add(cmbchkComponentTypes.Properties.Items(i).ToString)
            End If
        Next

        '-------------- numbers

        SelectedComponentsNumbersList.Clear()

        ' FromNumberIndex finds the first match and ToNumberIndex the last, so an unmatched text
        ' on either side leaves the numbers list empty.
        For i = 0 To PartsNumbersArrayList.Count - 1
            If PartsNumbersArrayList(i).ToString = cmbNumberFrom.Text Then
                FromNumberIndex = i
                Exit For

            End If
        Next

        For i = PartsNumbersArrayList.Count - 1 To 0 Step -1

            If PartsNumbersArrayList(i).ToString = cmbNumberTo.Text Then
                ToNumberIndex = i
                Exit For
            End If

        Next

        If (FromNumberIndex <> -1) And (ToNumberIndex <> -1) Then

            ' Range order follows the From and To positions, forward or backward.
            If FromNumberIndex >= ToNumberIndex Then
                For i = FromNumberIndex To ToNumberIndex Step -1
                    SelectedComponentsNumbersList.Add(PartsNumbersArrayList(i).ToString)
                Next
            Else
                For i = FromNumberIndex To ToNumberIndex
                    SelectedComponentsNumbersList.Add(PartsNumbersArrayList(i).ToString)
                Next
            End If

        Else
            ' both are inraged; selectedComponentsNumbersList.Count=0 -> empty list
        End If

        '------------- non-zero stock

        If chkNonZeroInStockOnly.Checked = True Then
            ' The stock filter follows the box as the user left it.
            flagNonZeroInStock = True
        Else
            flagNonZeroInStock = False
        End If

        '----------- enclosed info

        If chkInStockEnclose.Checked = True Then
            ' The three enclose flags are read without presets and stored in the form fields.
            flagShowInStockQuantity = True
        Else
            flagShowInStockQuantity = False
        End If

        If chkLocationsEnclose.Checked = True Then
            flagShowLocations = True
        Else
            flagShowLocations = False
        End If

        If chkExpiryDatesEnclose.Checked = True Then
            flagShowExpiryDate = True
        Else
            flagShowExpiryDate = False
        End If

        '---------------------------------------------------------------

        PartsList = New clsMAComponentList(flagSetExpiryDate, flagExpiryDate, flagNonZeroInStock, SelectedLocationsList, SelectedDevicesList, SelectedComponentsTypesList, SelectedComponentsNumbersList, Vessel, True, False)

        ' The fully filtered list replaces the grid's data source.
        gridPartsList.DataSource = PartsList
        gridPartsList.MainView.RefreshData()

        ' Groups are expanded or collapsed to match the header button, as in every variant.
        If gboxX.CustomHeaderButtons(1).IsChecked = True Then
            gviewMainView.ExpandAllGroups()
        ElseIf gboxX.CustomHeaderButtons(1).IsChecked = False Then
            gviewMainView.CollapseAllGroups()
        Else
        End If
    End Sub

End Class
