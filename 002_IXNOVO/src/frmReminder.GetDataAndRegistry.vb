' Builds the reminder form's jobs, tasks, documents and report grids from its filter controls, and
' saves and restores those filter settings per user in the registry. GetDataJobsTasksDocuments
' turns the period radio group into PlannedType and the three checked combos into name lists,
' builds each list object, binds it to its grid and records the focused row's ItemStamp in the
' ZALVINIA frame keyed "REMIND" plus the vessel's ItemStamp. The report routines follow the same
' bind-then-record pattern. The procRefreshCmb routines fill the checked combos, and
' procRegistryLoad must run after them because it checks saved items by their text.
' procRegistrySave writes the same values under the same key, so both routines must agree on value
' names and strings.
Imports DevExpress.XtraEditors.Controls
Imports Microsoft.Win32

Partial Public Class frmReminder
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the jobs list always, and the tasks and documents lists only when
    ''' AutoMegaReportsOnly is False; in the True case the task and document lists come from
    ''' parameterless constructors and their grids are not rebound here.
    ''' </summary>
    Public Sub GetDataJobsTasksDocuments(AutoMegaReportsOnly As Boolean)

        'redef JOBS list
        Dim UsersArrayList As New ArrayList
        Dim JobTypeArrayList As New ArrayList
        Dim DevicesArrayList As New ArrayList

        ' Index 0 to 4 maps to "Days", "Weeks", "Months", "Years", "Date"; any other index leaves
        ' PlannedType at whatever the form last held.
        Select Case rbtgroupFilter.SelectedIndex
            Case 0
                PlannedType = "Days"
            Case 1
                PlannedType = "Weeks"
            Case 2
                PlannedType = "Months"
            Case 3
                PlannedType = "Years"
            Case 4
                PlannedType = "Date"
        End Select

        ' With index 0 the list stays empty; otherwise it collects the text of every checked item,
        ' for example "Master" and "Bosun" when those two positions are ticked.
        If rbtgroupUsers.SelectedIndex = 0 Then
            UsersArrayList.Clear()
        Else
            UsersArrayList.Clear()

            For j As Integer = 0 To cmbchkUsers.Properties.Items.Count - 1
                If cmbchkUsers.Properties.Items(j).CheckState = CheckState.Checked Then
                    ' ToString gives the item's text, which matches its value because the refresh
                    ' routines create items with the same string for both.
                    UsersArrayList.Add(cmbchkUsers.Properties.Items(j).ToString)
                End If
            Next

        End If

        If rbtgroupJobs.SelectedIndex = 0 Then
            JobTypeArrayList.Clear()
        Else
            JobTypeArrayList.Clear()

            For j As Integer = 0 To cmbchkJobTypes.Properties.Items.Count - 1
                If cmbchkJobTypes.Properties.Items(j).CheckState = CheckState.Checked Then
                    JobTypeArrayList.Add(cmbchkJobTypes.Properties.Items(j).ToString)
                End If
            Next

        End If

        If rbtgroupDevices.SelectedIndex = 0 Then
            DevicesArrayList.Clear()
        Else
            DevicesArrayList.Clear()

            For j As Integer = 0 To cmbchkDevices.Properties.Items.Count - 1
                If cmbchkDevices.Properties.Items(j).CheckState = CheckState.Checked Then
                    DevicesArrayList.Add(cmbchkDevices.Properties.Items(j).ToString)
                End If
            Next

        End If

        ' JobsNumbersArrayList is the form's field and is not built by this method. CInt rounds
        ' the spin value, and .Date drops the time part so the picker's date is compared as a
        ' whole day.
        JobsList = New clsMAJobList(chkOverdueJobs.Checked, chkTodayJobs.Checked, chkPlannedJobs.Checked, chkCriticalEquipment.Checked, PlannedType, CInt(spinValueAhead.Value), dtpDateAhead.DateTime.Date, UsersArrayList, JobTypeArrayList, JobsNumbersArrayList, DevicesArrayList, txtComponentNumber.Text, txtCriticalEquipmentNumber.Text, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

        gridJobs.DataSource = JobsList
        gridJobs.MainView.RefreshData()
        ' Integer.MinValue is the grid's invalid row handle, so the stamp is only read when a row
        ' has focus; any failure reading the row or the frame entry is swallowed and the previous
        ' stored key stays as it was.
        If gviewMainViewJobs.FocusedRowHandle <> Integer.MinValue Then
            Try
                SelectedJobItemStamp = gviewMainViewJobs.GetFocusedDataRow().Item("ItemStamp").ToString
                frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
            Catch ex As Exception

            End Try
        End If

        'redef TASKS list
        If AutoMegaReportsOnly = False Then

            ' The task list takes only the period filters, the logged-in user and the vessel; the
            ' user, job-type and device selections do not affect it.
            TasksList = New clsTAHeaderList(chkOverdueJobs.Checked, chkTodayJobs.Checked, chkPlannedJobs.Checked, PlannedType, CInt(spinValueAhead.Value), dtpDateAhead.DateTime.Date, frmZALVINIA.ZALVINIA.User, Vessel)
            gridTasks.DataSource = TasksList
            gridTasks.MainView.RefreshData()
            If gviewMainViewTasks.FocusedRowHandle <> Integer.MinValue Then
                Try
                    SelectedTaskItemStamp = gviewMainViewTasks.GetFocusedDataRow().Item("ItemStamp").ToString
                    frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridTasks").ItemKey = SelectedTaskItemStamp
                Catch ex As Exception

                End Try
            End If

            'redef DOCUMENTS list

            DocumentsList = New clsDocumentList(chkOverdueJobs.Checked, chkTodayJobs.Checked, chkPlannedJobs.Checked, PlannedType, CInt(spinValueAhead.Value), dtpDateAhead.DateTime.Date, UsersArrayList, Vessel)
            ' The document list built above uses the period filters and the same user list as the
            ' jobs, but not the job-type or device selections.
            gridDocuments.DataSource = DocumentsList
            gridDocuments.MainView.RefreshData()
            If gviewMainViewDocuments.FocusedRowHandle <> Integer.MinValue Then
                Try
                    SelectedDocumentItemStamp = gviewMainViewDocuments.GetFocusedDataRow().Item("ItemStamp").ToString
                    frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridDocuments").ItemKey = SelectedDocumentItemStamp
                Catch ex As Exception

                End Try
            End If
        Else
            ' In this path the task and document grids keep the DataSource they had before, while
            ' the TasksList and DocumentsList fields now point to new objects.
            TasksList = New clsTAHeaderList
            DocumentsList = New clsDocumentList
        End If


        ' Runs on both branches, after every list field has been replaced.
        procSetTabImages()

    End Sub

    ''' <summary>
    ''' On a "Ship" database the report log is limited to the current user's position; on "Office"
    ''' an empty position is passed. For any other DBSystem value ReportsList keeps its previous
    ''' object, which is then rebound.
    ''' </summary>
    Public Sub GetDataReports()

        'redef REPORTS LOG list
        Select Case frmZALVINIA.ZALVINIA.DBSystem
            Case "Ship"
                ReportsList = New clsMALogReportItemList(frmZALVINIA.ZALVINIA.User.Position, Vessel)
            Case "Office"
                ReportsList = New clsMALogReportItemList("", Vessel)
        End Select


        gridJobReports.DataSource = ReportsList
        gridJobReports.MainView.RefreshData()
        ' Same focused-row handling as the jobs grid, stored under the "gridReports" key.
        If gviewMainViewReports.FocusedRowHandle <> Integer.MinValue Then
            Try
                SelectedReportItemStamp = gviewMainViewReports.GetFocusedDataRow().Item("ItemStamp").ToString
                frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridReports").ItemKey = SelectedReportItemStamp
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Always passes an empty position, which gives the same list the "Office" branch of
    ''' GetDataReports builds, whatever DBSystem is.
    ''' </summary>
    Public Sub GetDataReportsAll()

        'redef REPORTS LOG list
        ReportsList = New clsMALogReportItemList("", Vessel)
        gridJobReports.DataSource = ReportsList
        gridJobReports.MainView.RefreshData()
        If gviewMainViewReports.FocusedRowHandle <> Integer.MinValue Then
            Try
                SelectedReportItemStamp = gviewMainViewReports.GetFocusedDataRow().Item("ItemStamp").ToString
                frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridReports").ItemKey = SelectedReportItemStamp
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Item text and value are both the localized position name, so the saved ValueUsers string
    ''' depends on the language. For a language other than Polish or English the combo is left
    ''' empty.
    ''' </summary>
    Private Sub procRefreshCmbPositions()


        Dim PositionsList = New clsPositionList(Vessel.VesselsConnectionString)

        cmbchkUsers.Properties.Items.Clear()

        Select Case Vessel.VesselStatus.DBLanguage

            Case "Polish"
                For i As Integer = 0 To PositionsList.Count - 1
                    cmbchkUsers.Properties.Items.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem(PositionsList.Item(i).PositionPolish, PositionsList.Item(i).PositionPolish))
                Next

            Case "English"
                For i As Integer = 0 To PositionsList.Count - 1
                    cmbchkUsers.Properties.Items.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem(PositionsList.Item(i).PositionEnglish, PositionsList.Item(i).PositionEnglish))
                Next

        End Select

    End Sub

    ''' <summary>
    ''' A fixed set of eight job types; the saved ValueJobs string holds these exact names separated
    ''' by "#".
    ''' </summary>
    Private Sub procRefreshCmbJobTypes()


        'Job Types ComboBox 
        Dim CmbItemColection As DevExpress.XtraEditors.Controls.CheckedListBoxItemCollection = cmbchkJobTypes.Properties.Items
        CmbItemColection.Clear()


        CmbItemColection.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Automation", "Automation"))
        CmbItemColection.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Checking", "Checking"))
        CmbItemColection.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Inspection", "Inspection"))
        CmbItemColection.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Megatest", "Megatest"))
        CmbItemColection.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Overhaul", "Overhaul"))
        CmbItemColection.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Renewal", "Renewal"))
        CmbItemColection.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Training", "Training"))
        CmbItemColection.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Survey", "Survey"))


    End Sub

    ''' <summary>
    ''' Device titles serve as both text and value, matching how GetDataJobsTasksDocuments reads
    ''' checked items by their text.
    ''' </summary>
    Private Sub procRefreshCmbDevices()

        'Devices ComboBox 
        Dim DeviceList = New clsMADeviceList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
        cmbchkDevices.Properties.Items.Clear()
        For i As Integer = 0 To DeviceList.Count - 1
            cmbchkDevices.Properties.Items.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem(DeviceList.Item(i).DeviceTitle, DeviceList.Item(i).DeviceTitle))
        Next

    End Sub

    ''' <summary>
    ''' Restores filter settings from HKCU\Software\ZALVINIA\Reminder&lt;UserSignature&gt;, with the
    ''' signature appended to "Reminder" without a separator. The combos must already be filled,
    ''' because saved selections are matched to items by name.
    ''' </summary>
    Private Sub procRegistryLoad()

        ' Called before the user key is opened.
        RegistryCheck()

        Dim permKey As RegistryKey

        'Sprawdzenie konkretnych wpisów domyślnych dla użytkownika
        permKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\Reminder" & frmZALVINIA.ZALVINIA.User.UserSignature)

        ' When the key is missing it is created and every default is written; because the key is
        ' new, each GetValue check returns Nothing, so all nine values are seeded.
        If IsNothing(permKey) Then

            permKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Reminder" & frmZALVINIA.ZALVINIA.User.UserSignature)

            If permKey.GetValue("OverdueJobs") Is Nothing Then
                permKey.SetValue("OverdueJobs", 1)
            End If
            If permKey.GetValue("TodayJobs") Is Nothing Then
                permKey.SetValue("TodayJobs", 0)
            End If
            If permKey.GetValue("PlannedJobs") Is Nothing Then
                permKey.SetValue("PlannedJobs", 0)
            End If
            If permKey.GetValue("TypeAhead") Is Nothing Then
                permKey.SetValue("TypeAhead", "DaysAhead")
            End If
            If permKey.GetValue("ValueAhead") Is Nothing Then
                permKey.SetValue("ValueAhead", 1)
            End If
            If permKey.GetValue("TypeUsers") Is Nothing Then
                permKey.SetValue("TypeUsers", "AllUsers")
            End If
            If permKey.GetValue("ValueUsers") Is Nothing Then
                permKey.SetValue("ValueUsers", "")
            End If
            If permKey.GetValue("TypeJobs") Is Nothing Then
                permKey.SetValue("TypeJobs", "AllJobs")
            End If
            If permKey.GetValue("ValueJobs") Is Nothing Then
                permKey.SetValue("ValueJobs", "")
            End If


            'LOAD
            chkOverdueJobs.Checked = permKey.GetValue("OverdueJobs", True)
            ' Defaults seeded as 1 or 0 and values saved later as Boolean text ("True"/"False")
            ' both convert to the checkbox state through the implicit conversion here.
            chkTodayJobs.Checked = permKey.GetValue("TodayJobs", False)
            chkPlannedJobs.Checked = permKey.GetValue("PlannedJobs", False)

            ' An unrecognised TypeAhead string leaves the radio group's current selection
            ' unchanged.
            Select Case CStr(permKey.GetValue("TypeAhead", "DaysAhead"))
                Case "DaysAhead"
                    rbtgroupFilter.SelectedIndex = 0
                Case "WeeksAhead"
                    rbtgroupFilter.SelectedIndex = 1
                Case "MonthsAhead"
                    rbtgroupFilter.SelectedIndex = 2
                Case "YearsAhead"
                    rbtgroupFilter.SelectedIndex = 3
                Case "DateAhead"
                    rbtgroupFilter.SelectedIndex = 4
            End Select

            ' The date is not persisted; each load resets it to today and forbids earlier dates,
            ' and the picker is editable only for the "DateAhead" option.
            dtpDateAhead.Properties.MinValue = Date.Today
            dtpDateAhead.DateTime = Date.Today
            If rbtgroupFilter.SelectedIndex = 4 Then
                dtpDateAhead.Enabled = True
            Else
                dtpDateAhead.Enabled = False
            End If

            ' For example TypeAhead "WeeksAhead" with ValueAhead 3 restores index 1 and a spin
            ' value of 3, which later becomes PlannedType "Weeks" with 3.
            spinValueAhead.Value = permKey.GetValue("ValueAhead", 1)


            Select Case CStr(permKey.GetValue("TypeUsers", "AllUsers"))
                Case "AllUsers"
                    rbtgroupUsers.SelectedIndex = 0
                    cmbchkUsers.Enabled = False

                    For j As Integer = 0 To cmbchkUsers.Properties.Items.Count - 1
                        cmbchkUsers.Properties.Items(j).CheckState = CheckState.Unchecked
                    Next

                Case "SelectedUser"
                    rbtgroupUsers.SelectedIndex = 1
                    cmbchkUsers.Enabled = True

                    For j As Integer = 0 To cmbchkUsers.Properties.Items.Count - 1
                        cmbchkUsers.Properties.Items(j).CheckState = CheckState.Unchecked
                    Next
                    Dim SelectedValues As New ArrayList
                    ' ValueUsers holds names each followed by "#", such as "Master#Bosun#". Items
                    ' are looked up by the saved name rather than position, which is why
                    ' cmbchkUsers must already be filled. In this new-key branch TypeUsers was
                    ' just seeded as "AllUsers", so this case is only reached if the value existed
                    ' before.
                    SelectedValues = ParseStringToArray(permKey.GetValue("ValueUsers", ""), "#")
                    For j As Integer = 0 To SelectedValues.Count - 1
                        cmbchkUsers.Properties.Items.Item(SelectedValues.Item(j).ToString).CheckState = CheckState.Checked
                    Next

            End Select


            Select Case CStr(permKey.GetValue("TypeJobs", "AllJobs"))
                Case "AllJobs"
                    rbtgroupJobs.SelectedIndex = 0
                    cmbchkJobTypes.Enabled = False
                    cmbchkJobTypes.Text = ""

                Case "SelectedJobs"
                    rbtgroupJobs.SelectedIndex = 1
                    cmbchkJobTypes.Enabled = True
                    Dim SelectedValues As New ArrayList
                    ' Unlike the users combo, job items are not unchecked first, so any already
                    ' checked item stays checked alongside the saved ones.
                    SelectedValues = ParseStringToArray(permKey.GetValue("ValueJobs", ""), "#")

                    For j As Integer = 0 To SelectedValues.Count - 1
                        cmbchkJobTypes.Properties.Items.Item(SelectedValues.Item(j).ToString).CheckState = CheckState.Checked
                    Next

            End Select

        Else

            ' Existing key: the same loading steps as above, except that checking saved names is
            ' wrapped in Try so a name no longer in the combo (for example after a language change
            ' or a removed position) is skipped instead of ending the load.
            chkOverdueJobs.Checked = permKey.GetValue("OverdueJobs", True)
            chkTodayJobs.Checked = permKey.GetValue("TodayJobs", False)
            chkPlannedJobs.Checked = permKey.GetValue("PlannedJobs", False)

            Select Case CStr(permKey.GetValue("TypeAhead", "DaysAhead"))
                Case "DaysAhead"
                    rbtgroupFilter.SelectedIndex = 0
                Case "WeeksAhead"
                    rbtgroupFilter.SelectedIndex = 1
                Case "MonthsAhead"
                    rbtgroupFilter.SelectedIndex = 2
                Case "YearsAhead"
                    rbtgroupFilter.SelectedIndex = 3
                Case "DateAhead"
                    rbtgroupFilter.SelectedIndex = 4
            End Select


            dtpDateAhead.Properties.MinValue = Date.Today
            dtpDateAhead.DateTime = Date.Today
            If rbtgroupFilter.SelectedIndex = 4 Then
                dtpDateAhead.Enabled = True
            Else
                dtpDateAhead.Enabled = False
            End If

            spinValueAhead.Value = permKey.GetValue("ValueAhead", 1)

            Select Case CStr(permKey.GetValue("TypeUsers", "AllUsers"))
                Case "AllUsers"
                    rbtgroupUsers.SelectedIndex = 0
                    cmbchkUsers.Enabled = False

                    For j As Integer = 0 To cmbchkUsers.Properties.Items.Count - 1
                        cmbchkUsers.Properties.Items(j).CheckState = CheckState.Unchecked
                    Next

                Case "SelectedUser"
                    rbtgroupUsers.SelectedIndex = 1
                    cmbchkUsers.Enabled = True

                    For j As Integer = 0 To cmbchkUsers.Properties.Items.Count - 1
                        cmbchkUsers.Properties.Items(j).CheckState = CheckState.Unchecked
                    Next
                    Dim SelectedValues As New ArrayList
                    SelectedValues = ParseStringToArray(permKey.GetValue("ValueUsers", ""), "#")
                    For j As Integer = 0 To SelectedValues.Count - 1
                        Try
                            ' A missing name raises here and is ignored; the remaining names are
                            ' still processed.
                            cmbchkUsers.Properties.Items.Item(SelectedValues.Item(j).ToString).CheckState = CheckState.Checked
                        Catch ex As Exception

                        End Try

                    Next

            End Select


            Select Case CStr(permKey.GetValue("TypeJobs", "AllJobs"))
                Case "AllJobs"
                    rbtgroupJobs.SelectedIndex = 0
                    cmbchkJobTypes.Enabled = False
                    cmbchkJobTypes.Text = ""

                Case "SelectedJobs"
                    rbtgroupJobs.SelectedIndex = 1
                    cmbchkJobTypes.Enabled = True
                    Dim SelectedValues As New ArrayList
                    SelectedValues = ParseStringToArray(permKey.GetValue("ValueJobs", ""), "#")
                    For j As Integer = 0 To SelectedValues.Count - 1
                        Try
                            ' Same skip-on-failure rule for saved job types.
                            cmbchkJobTypes.Properties.Items.Item(SelectedValues.Item(j).ToString).CheckState = CheckState.Checked
                        Catch ex As Exception

                        End Try

                    Next

            End Select

        End If


        ' The key is closed on both branches before the device filter is set.
        permKey.Close()

        ' The device filter is never saved, so every load starts with all devices and the device
        ' combo disabled.
        rbtgroupDevices.SelectedIndex = 0
        cmbchkDevices.Enabled = False

    End Sub

    ''' <summary>
    ''' CreateSubKey opens the key if it exists or creates it, so saving works on first use as well.
    ''' </summary>
    Private Sub procRegistrySave()

        Dim permKey As RegistryKey
        Dim ValString As String
        'Zapis ustawień w rejestrze
        permKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Reminder" & frmZALVINIA.ZALVINIA.User.UserSignature)

        ' Booleans are stored as their text form, which procRegistryLoad converts back when
        ' assigning Checked.
        permKey.SetValue("OverdueJobs", chkOverdueJobs.Checked)
        permKey.SetValue("TodayJobs", chkTodayJobs.Checked)
        permKey.SetValue("PlannedJobs", chkPlannedJobs.Checked)


        ' Exactly one of these conditions matches for indexes 0 to 4; any other index leaves the
        ' stored TypeAhead unchanged.
        If rbtgroupFilter.SelectedIndex = 0 Then
            permKey.SetValue("TypeAhead", "DaysAhead")
        End If
        If rbtgroupFilter.SelectedIndex = 1 Then
            permKey.SetValue("TypeAhead", "WeeksAhead")
        End If
        If rbtgroupFilter.SelectedIndex = 2 Then
            permKey.SetValue("TypeAhead", "MonthsAhead")
        End If
        If rbtgroupFilter.SelectedIndex = 3 Then
            permKey.SetValue("TypeAhead", "YearsAhead")
        End If
        If rbtgroupFilter.SelectedIndex = 4 Then
            permKey.SetValue("TypeAhead", "DateAhead")
        End If

        ' The spin value is a Decimal and is stored as text, for example "3".
        permKey.SetValue("ValueAhead", spinValueAhead.Value)

        ' With "all users" ValueUsers is left as previously saved; the load routine ignores it in
        ' that case.
        If rbtgroupUsers.SelectedIndex = 0 Then
            permKey.SetValue("TypeUsers", "AllUsers")
        Else
            permKey.SetValue("TypeUsers", "SelectedUser")
            ValString = ""
            For j As Integer = 0 To cmbchkUsers.Properties.Items.Count - 1
                If cmbchkUsers.Properties.Items(j).CheckState = CheckState.Checked Then
                    ' Each checked name is followed by "#", so Master and Bosun checked give
                    ' "Master#Bosun#", the format ParseStringToArray reads back on load.
                    ValString = ValString & cmbchkUsers.Properties.Items(j).ToString & "#"
                End If
            Next
            permKey.SetValue("ValueUsers", ValString)
        End If



        ' Mirrors the users block: index 0 leaves ValueJobs untouched, index 1 rewrites it from
        ' the checked job types, and any other index writes nothing for jobs.
        Select Case rbtgroupJobs.SelectedIndex
            Case 0
                permKey.SetValue("TypeJobs", "AllJobs")
            Case 1
                permKey.SetValue("TypeJobs", "SelectedJobs")
                Dim SelectedJobsTypes As String = ""
                For j As Integer = 0 To cmbchkJobTypes.Properties.Items.Count - 1
                    If cmbchkJobTypes.Properties.Items(j).CheckState = CheckState.Checked Then
                        SelectedJobsTypes = SelectedJobsTypes & cmbchkJobTypes.Properties.Items(j).ToString & "#"
                    End If
                Next
                permKey.SetValue("ValueJobs", SelectedJobsTypes)
        End Select
        ' Closing flushes the handle; values written above are not read back until the next
        ' procRegistryLoad.
        permKey.Close()
    End Sub

End Class
