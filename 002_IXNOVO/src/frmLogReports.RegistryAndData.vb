' Keeps the log-report form's filter choices in a registry key for each user, fills the report
' grid and its lookup lists from the vessel database, and controls which report is selected and
' which commands are enabled. procGetData binds JobReportsList to the grid, then reloads the date
' limits, users, positions and devices, and records the focused row. GetDataReports and
' RefreshData rebuild or patch JobReportsList, rebind the grid, refocus the report through
' RemoteSelectJobReport and finish with procSetUpButtons. The methods share JobReportsList,
' SelectedReportItemStamp, SelectedReportOwner and the frame's "gridLR" selected key. The registry
' date presets count back from the pickers' MaxValue, so they depend on procRefreshDateRange
' having set that limit.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports Microsoft.Win32
Imports System.Data.SqlClient

Partial Public Class frmLogReports
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Called from Register -Save"
	''' <summary>
	''' Restores the signed-in user's last filter settings from HKCU into the filter controls. When
	''' the key does not exist, it creates the key and seeds default values first. Both branches
	''' then load the values in the same way.
	''' </summary>
	Private Sub procRegistryLoad()

		Dim HistoryRegKey As RegistryKey
		Dim SelectedValue As String

		'''''''''' LOAD
		RegistryCheck()
		' The user signature is appended straight onto "LogReports" with no separator, so each
		' signature gets its own sibling key. OpenSubKey returns Nothing when the key is absent,
		' which selects the create branch below.
		HistoryRegKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\LogReports" & frmZALVINIA.ZALVINIA.User.UserSignature)
		' Key doesn't exist yet. Create it.
		If IsNothing(HistoryRegKey) Then
			' create it
			HistoryRegKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\LogReports" & frmZALVINIA.ZALVINIA.User.UserSignature)
			' Each default is written only when its value is missing, so a new key gets all seven:
			' empty text fields, critical-only off, the "Last week" preset and all positions.
			If HistoryRegKey.GetValue("JobNumber") Is Nothing Then HistoryRegKey.SetValue("JobNumber", "")
			If HistoryRegKey.GetValue("ComponentNumber") Is Nothing Then HistoryRegKey.SetValue("ComponentNumber", "")
			If HistoryRegKey.GetValue("CriticalEquipmentOnly") Is Nothing Then HistoryRegKey.SetValue("CriticalEquipmentOnly", 0)
			If HistoryRegKey.GetValue("PredefinedDateRange") Is Nothing Then HistoryRegKey.SetValue("PredefinedDateRange", "Last week")
			If HistoryRegKey.GetValue("Device") Is Nothing Then HistoryRegKey.SetValue("Device", "")
			If HistoryRegKey.GetValue("Position") Is Nothing Then HistoryRegKey.SetValue("Position", "AllPositions")
			If HistoryRegKey.GetValue("PositionValue") Is Nothing Then HistoryRegKey.SetValue("PositionValue", "")

			'''''''''' LOAD

			txtJobNumber.Text = HistoryRegKey.GetValue("JobNumber", "")
			txtComponentNumber.Text = HistoryRegKey.GetValue("ComponentNumber", "")
			' The stored value is either the seeded integer 0 or the Boolean text written by
			' procRegistrySave, and late-bound conversion turns either into a check state.
			chkCriticalEquipment.Checked = HistoryRegKey.GetValue("CriticalEquipmentOnly", False)
			cmbPredefindDateRange.Text = HistoryRegKey.GetValue("PredefinedDateRange", "")
			' Presets count back from the pickers' MaxValue. For example, a MaxValue of day 20
			' with "Last week" gives From day 13 and To day 20, while "Last month" subtracts one
			' calendar month. Any other text leaves both pickers unchanged.
			Select Case cmbPredefindDateRange.Text
				Case "Last 3 days"
					dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddDays(-3)
					dtpToDate.EditValue = dtpToDate.Properties.MaxValue
				Case "Last week"
					dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddDays(-7)
					dtpToDate.EditValue = dtpToDate.Properties.MaxValue
				Case "Last 2 weeks"
					dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddDays(-14)
					dtpToDate.EditValue = dtpToDate.Properties.MaxValue
				Case "Last month"
					dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddMonths(-1)
					dtpToDate.EditValue = dtpToDate.Properties.MaxValue
			End Select
			cmbSelectedDevice.Text = HistoryRegKey.GetValue("Device", "")

			SelectedValue = HistoryRegKey.GetValue("Position", "AllPositions")
			' "AllPositions" disables and empties the position combo, and "SelectedPosition"
			' enables it and restores the saved text. Any other value leaves the radio group and
			' the combo unchanged.
			Select Case SelectedValue
				Case "AllPositions"
					rbtgroupPositions.SelectedIndex = 0
					cmbSelectedPosition.Enabled = False
					cmbSelectedPosition.Text = ""
				Case "SelectedPosition"
					rbtgroupPositions.SelectedIndex = 1
					cmbSelectedPosition.Enabled = True
					cmbSelectedPosition.Text = HistoryRegKey.GetValue("PositionValue", "")
			End Select
			' Return skips the second loading block, which handles a key that already existed.
			HistoryRegKey.Close()
			Return
		End If

		'''''''''' LOAD

		txtJobNumber.Text = HistoryRegKey.GetValue("JobNumber", "")
		txtComponentNumber.Text = HistoryRegKey.GetValue("ComponentNumber", "")
		chkCriticalEquipment.Checked = HistoryRegKey.GetValue("CriticalEquipmentOnly", False)
		cmbPredefindDateRange.Text = HistoryRegKey.GetValue("PredefinedDateRange", "")
		Select Case cmbPredefindDateRange.Text
			Case "Last 3 days"
				dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddDays(-3)
				dtpToDate.EditValue = dtpToDate.Properties.MaxValue
			Case "Last week"
				dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddDays(-7)
				dtpToDate.EditValue = dtpToDate.Properties.MaxValue
			Case "Last 2 weeks"
				dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddDays(-14)
				dtpToDate.EditValue = dtpToDate.Properties.MaxValue
			Case "Last month"
				dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddMonths(-1)
				dtpToDate.EditValue = dtpToDate.Properties.MaxValue
		End Select
		cmbSelectedDevice.Text = HistoryRegKey.GetValue("Device", "")

		SelectedValue = HistoryRegKey.GetValue("Position", "AllPositions")

		Select Case SelectedValue
			Case "AllPositions"
				rbtgroupPositions.SelectedIndex = 0
				cmbSelectedPosition.Enabled = False
				cmbSelectedPosition.Text = ""
			Case "SelectedPosition"
				rbtgroupPositions.SelectedIndex = 1
				cmbSelectedPosition.Enabled = True
				cmbSelectedPosition.Text = HistoryRegKey.GetValue("PositionValue", "")
		End Select
		HistoryRegKey.Close()


	End Sub

	''' <summary>
	''' Writes the current filter controls to the same per-user key that procRegistryLoad reads.
	''' CreateSubKey opens the key if it exists and creates it otherwise.
	''' </summary>
	Private Sub procRegistrySave()

		Dim HistoryRegKey As RegistryKey

		'''''''''' SAVE
		HistoryRegKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\LogReports" & frmZALVINIA.ZALVINIA.User.UserSignature)

		HistoryRegKey.SetValue("JobNumber", txtJobNumber.Text)
		HistoryRegKey.SetValue("ComponentNumber", txtComponentNumber.Text)
		' The Boolean is stored as text, and procRegistryLoad converts it back into the check
		' state.
		HistoryRegKey.SetValue("CriticalEquipmentOnly", chkCriticalEquipment.Checked)
		HistoryRegKey.SetValue("PredefinedDateRange", cmbPredefindDateRange.Text)
		HistoryRegKey.SetValue("Device", cmbSelectedDevice.Text)
		' PositionValue is written only in the selected-position case, so choosing all positions
		' keeps the earlier saved position text for later.
		If rbtgroupPositions.SelectedIndex = 0 Then
			HistoryRegKey.SetValue("Position", "AllPositions")
		Else
			HistoryRegKey.SetValue("Position", "SelectedPosition")
			HistoryRegKey.SetValue("PositionValue", cmbSelectedPosition.Text)
		End If
		HistoryRegKey.Close()

	End Sub
#End Region

#Region "Get Data"
	''' <summary>
	''' Rebinds the grid, reloads the date limits and the user, position and device lists, and then
	''' takes the focused row as the selection. procRefreshDateRange resets both pickers to the full
	''' stored range, so it replaces any preset applied before this call.
	''' </summary>
	Private Sub procGetData()

		gridJobReports.DataSource = JobReportsList

		' to refresh things 
		gridJobReports.MainView.RefreshData()
		procRefreshDateRange()
		procRefreshUsers()
		procRefreshPositions()
		procReloadCmbDevices()
		' Integer.MinValue is the grid's invalid row handle, meaning no row has focus. In that
		' case the selection fields keep their earlier values.
		If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
			Try
				' Any error while reading the focused item or setting the frame's "gridLR" key is
				' swallowed, and the fields keep whatever had been assigned before it.
				SelectedReportItemStamp = JobReportsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
				SelectedReportOwner = JobReportsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).LogUserName
				frmZALVINIA.ZALVINIA.Frames("LOGREP" + Vessel.ItemStamp).ItemSelectedKeys("gridLR").ItemKey = SelectedReportItemStamp
			Catch ex As Exception
			End Try
		End If
	End Sub

	''' <summary>
	''' Limits both pickers to the span of MAR_DateTime in MALogReports, then sets From to the
	''' oldest and To to the newest time. A NULL bound or no row falls back to today. Nothing
	''' happens when the vessel has no database connection string.
	''' </summary>
	Private Sub procRefreshDateRange()

		Dim DatabaseConnectionString As String
		Dim DatabaseConnection As SqlConnection
		Dim sqlstatement As String
		Dim SQLCommand As SqlCommand
		Dim SQLReader As SqlDataReader

		' Connect here 
		If Not Vessel.DatabaseConnectionString = "" Then

			DatabaseConnectionString = Vessel.DatabaseConnectionString
			DatabaseConnection = New SqlConnection(DatabaseConnectionString)
			sqlstatement = "SELECT MAX(MAR_DateTime) AS MaxDate, MIN(MAR_DateTime) AS MinDate FROM MALogReports"
			SQLCommand = New SqlCommand(sqlstatement, DatabaseConnection)

			Try

				DatabaseConnection.Open()
				' The aggregate query yields at most one row, so a single Read is enough.
				SQLReader = SQLCommand.ExecuteReader()

				If SQLReader.Read Then

					' Make sure the Max value is not System.DBNull
					If Not SQLReader("MinDate") Is System.DBNull.Value Then
						dtpFromDate.Properties.MinValue = CDate(SQLReader("MinDate"))
						dtpToDate.Properties.MinValue = CDate(SQLReader("MinDate"))

					Else
						dtpFromDate.Properties.MinValue = Date.Today
						dtpToDate.Properties.MinValue = Date.Today
					End If

					If Not SQLReader("MaxDate") Is System.DBNull.Value Then
						dtpFromDate.Properties.MaxValue = CDate(SQLReader("MaxDate"))
						dtpToDate.Properties.MaxValue = CDate(SQLReader("MaxDate"))
					Else
						dtpFromDate.Properties.MaxValue = Date.Today
						dtpToDate.Properties.MaxValue = Date.Today
					End If

					' EditValue is set only after both limits are in place, so the selected range
					' lies within MinValue and MaxValue.
					dtpFromDate.EditValue = dtpFromDate.Properties.MinValue
					dtpToDate.EditValue = dtpToDate.Properties.MaxValue
				Else
					dtpFromDate.Properties.MinValue = Date.Today
					dtpToDate.Properties.MinValue = Date.Today

					dtpFromDate.Properties.MaxValue = Date.Today
					dtpToDate.Properties.MaxValue = Date.Today

					dtpFromDate.EditValue = Date.Today
					dtpToDate.EditValue = Date.Today
				End If

				SQLReader.Close()
				DatabaseConnection.Close()

			Catch exdb As Exception
				' On any error the connection is closed if it is open and the message is shown.
				' The pickers keep any limits that were set before the failure.
				If DatabaseConnection.State = ConnectionState.Open Then
					DatabaseConnection.Close()
				End If
				XtraMessageBox.Show(exdb.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If

	End Sub

	''' <summary>
	''' Fills the user checklist with each distinct MAR_LogUserName in ascending order. The list is
	''' cleared first, so it stays empty when there is no connection string.
	''' </summary>
	Private Sub procRefreshUsers()

		Dim DatabaseConnectionString As String
		Dim DatabaseConnection As SqlConnection
		Dim sqlstatement As String
		Dim SQLCommand As SqlCommand
		Dim SQLReader As SqlDataReader

		cmbchkUsers.Properties.Items.Clear()

		' Connect here 
		If Not Vessel.DatabaseConnectionString = "" Then
			DatabaseConnectionString = Vessel.DatabaseConnectionString
			DatabaseConnection = New SqlConnection(DatabaseConnectionString)
			sqlstatement = "SELECT DISTINCT MAR_LogUserName FROM MALogReports ORDER BY MAR_LogUserName ASC"
			SQLCommand = New SqlCommand(sqlstatement, DatabaseConnection)
			Try

				DatabaseConnection.Open()
				SQLReader = SQLCommand.ExecuteReader()

				Do While SQLReader.Read
					' ToString turns each value, including a NULL, into text for the checklist.
					cmbchkUsers.Properties.Items.Add(SQLReader("MAR_LogUserName").ToString())
				Loop

				SQLReader.Close()
				DatabaseConnection.Close()

			Catch exdb As Exception
				If DatabaseConnection.State = ConnectionState.Open Then
					DatabaseConnection.Close()
				End If
				XtraMessageBox.Show(exdb.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If

	End Sub

	Private Sub procRefreshPositions()

		Dim DatabaseConnectionString As String
		Dim DatabaseConnection As SqlConnection
		Dim sqlstatement As String
		Dim SQLCommand As SqlCommand
		Dim SQLReader As SqlDataReader

		' The blank first entry lets the combo show no position, because a blank is not among the
		' values read from the table.
		cmbSelectedPosition.Properties.Items.Clear()
		cmbSelectedPosition.Properties.Items.Add("") 'Fixed Position is needed here as it is not a data defined postion

		' Connect here

		If Not Vessel.DatabaseConnectionString = "" Then
			DatabaseConnectionString = Vessel.DatabaseConnectionString
			DatabaseConnection = New SqlConnection(DatabaseConnectionString)
			' Distinct positions follow the blank entry in ascending order.
			sqlstatement = "SELECT DISTINCT MAR_LogUserPosition FROM MALogReports ORDER BY MAR_LogUserPosition ASC"
			SQLCommand = New SqlCommand(sqlstatement, DatabaseConnection)
			Try

				DatabaseConnection.Open()
				SQLReader = SQLCommand.ExecuteReader()

				Do While SQLReader.Read
					cmbSelectedPosition.Properties.Items.Add(SQLReader("MAR_LogUserPosition").ToString())
				Loop

				SQLReader.Close()
				DatabaseConnection.Close()

			Catch exdb As Exception
				If DatabaseConnection.State = ConnectionState.Open Then
					DatabaseConnection.Close()
				End If
				XtraMessageBox.Show(exdb.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If

	End Sub
#End Region

#Region "Called on Form Load"
	'' called on Form Load
	Private Sub procReloadCmbDevices()

		' Loads devices only when both the vessel database and vessels connection strings are set.
		' The combo receives a blank entry and then each device title in list order.
		Dim DeviceList As clsMADeviceList
		Dim iIndex As Integer

		If Not Vessel.VesselsConnectionString = "" And Not Vessel.DatabaseConnectionString = "" Then

			DeviceList = New clsMADeviceList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)

			cmbSelectedDevice.Properties.Items.Add("")
			For iIndex = 0 To (DeviceList.Count - 1)
				cmbSelectedDevice.Properties.Items.Add(DeviceList.Item(iIndex).DeviceTitle)
			Next iIndex
		End If

	End Sub
#End Region

#Region "Get Data"

	''' <summary>
	''' Reads every filter control, builds a new JobReportsList through clsMALogReportItemList,
	''' rebinds the grid, refocuses the previously selected report and resets the commands.
	''' </summary>
	Public Sub GetDataReports()
		Dim CriticalEquipmentOnly As Boolean = False
		Dim JobNumber As String = ""
		Dim ComponentNumber As String = ""
		Dim FromDate As Date = Date.Today
		Dim ToDate As Date = Date.Today
		Dim PositionOfRespDetailValue As String = ""
		Dim DeviceDetailValue As String = ""

		Dim TestResultsListDevices As ArrayList = New ArrayList()
		Dim TestResultsListUsers As ArrayList = New ArrayList()


		' get all the values from form
		CriticalEquipmentOnly = chkCriticalEquipment.Checked
		JobNumber = txtJobNumber.Text
		ComponentNumber = txtComponentNumber.Text
		' The dates are put in ascending order whichever picker holds the earlier one. For
		' example, From day 15 and To day 10 give FromDate day 10 and ToDate day 15.
		If CDate(dtpFromDate.EditValue) <= CDate(dtpToDate.EditValue) Then
			FromDate = CDate(dtpFromDate.EditValue)
			ToDate = CDate(dtpToDate.EditValue)
		Else
			FromDate = CDate(dtpToDate.EditValue)
			ToDate = CDate(dtpFromDate.EditValue)
		End If

		' get Results checkedlistbox
		If rbtgroupAutomation.SelectedIndex = 0 Then
			TestResultsListDevices.Clear()
		Else
			TestResultsListDevices.Clear()
			For index As Integer = 0 To cmbchkTestResults.Properties.Items.Count - 1
				If cmbchkTestResults.Properties.Items(index).CheckState = CheckState.Checked Then
					TestResultsListDevices.Add(cmbchkTestResults.Properties.Items(index).ToString())
				End If
			Next index
		End If

		'' get Users checkedlistbox
		If rbtgroupUsers.SelectedIndex = 0 Then
			TestResultsListUsers.Clear()
		Else
			TestResultsListUsers.Clear()
			For index As Integer = 0 To cmbchkUsers.Properties.Items.Count - 1
				If cmbchkUsers.Properties.Items(index).CheckState = CheckState.Checked Then
					TestResultsListUsers.Add(cmbchkUsers.Properties.Items(index).ToString())
				End If
			Next index
		End If

		'' Get Position
		If rbtgroupPositions.SelectedIndex = 0 Then
			cmbSelectedPosition.Text = ""
		Else
			PositionOfRespDetailValue = cmbSelectedPosition.Text
		End If

		'' Get Device
		DeviceDetailValue = cmbSelectedDevice.Text

		''' Now filter the data
		Select Case flagLastFilter
			Case "All"
				JobReportsList = New clsMALogReportItemList(Vessel, True)
			Case "Device"
				JobReportsList = New clsMALogReportItemList(flagLastFilter, JobNumber, CriticalEquipmentOnly, ComponentNumber, PositionOfRespDetailValue, DeviceDetailValue, FromDate, ToDate, TestResultsListDevices, TestResultsListUsers, Vessel)
			Case Else
				JobReportsList = New clsMALogReportItemList(flagLastFilter, JobNumber, CriticalEquipmentOnly, ComponentNumber, PositionOfRespDetailValue, DeviceDetailValue, FromDate, ToDate, TestResultsListDevices, TestResultsListUsers, Vessel)
		End Select

		' The grid is rebound to the new list object, so the old bound list is no longer shown.
		gridJobReports.DataSource = JobReportsList

		' to refresh things 
		gridJobReports.MainView.RefreshData()

		'Store the Item Stamp of Selected Job Reort for Reporting Purposes
		frmZALVINIA.ZALVINIA.Frames("LOGREP" + Vessel.ItemStamp).ItemSelectedKeys("gridLR").ItemKey = SelectedReportItemStamp

		' The selection from before the reload is looked up in the new list, and the buttons then
		' follow SelectedReportItemStamp.
		RemoteSelectJobReport(SelectedReportItemStamp)
		procSetUpButtons()

	End Sub
#End Region

	''' <summary>
	''' Updates JobReportsList in one of three ways. "New" reloads the whole list, "Edit" reloads
	''' the matching item in place, and "Delete" removes it. Any other mode leaves the list as it is
	''' before the grid is rebound.
	''' </summary>
	Public Sub RefreshData(ByVal SelectedJobReport As String, ByVal RefreshMode As String)

		'' Use RefreshMode - > "New" For a new Record
		'' IF New, it will create a new list of all records
		'' Use RefreshMode - > "Edit" For an Existing Record
		'''    IF Edit, it will refresh the Selected record from the Corresponding List
		' This sub is Called on the Edit/New Form after OK is clicked
		Select Case RefreshMode
			Case "New"
				JobReportsList = New clsMALogReportItemList(Vessel, True)
			Case "Edit"
				' Only the first item with a matching ItemStamp is reloaded, and with no match the
				' list is unchanged.
				For index As Integer = 0 To (JobReportsList.Count - 1)
					If JobReportsList.Item(index).ItemStamp = SelectedJobReport Then
						JobReportsList.Item(index).LoadByItemStamp(JobReportsList.Item(index).ItemStamp)
						Exit For
					End If
				Next index

			Case "Delete"
				For index As Integer = 0 To (JobReportsList.Count - 1)
					If JobReportsList(index).ItemStamp = SelectedJobReport Then
						' Exit For is needed after RemoveAt, because the loop bound was fixed at
						' the old count and going on would index past the shortened list.
						JobReportsList.RemoveAt(index)
						Exit For
					End If
				Next index
		End Select


		gridJobReports.DataSource = JobReportsList

		' to refresh things 
		gridJobReports.MainView.RefreshData()

		' The passed stamp becomes the selection, is stored in the frame key and is focused in the
		' grid if a row shows it.
		SelectedReportItemStamp = SelectedJobReport
		frmZALVINIA.ZALVINIA.Frames("LOGREP" + Vessel.ItemStamp).ItemSelectedKeys("gridLR").ItemKey = SelectedReportItemStamp
		RemoteSelectJobReport(SelectedReportItemStamp)
		procSetUpButtons()

	End Sub

    '' ########################################################### START: TO SELECT ROW FROM Remote Command 

    Public Sub RemoteSelectJobReport(ByVal SelectedJobReport As String)
        Dim RowNumber As Integer = 0
        ' The search matches the ItemStamp column's display text, starting from row 0, so that
        ' column must exist in the view.
        Dim column As GridColumn = gviewMainView.Columns("ItemStamp")

        'Searching - Start By Item Stamp
        Try
            SelectedReportItemStamp = SelectedJobReport
            ' LocateByDisplayText returns Integer.MinValue when no row matches, which leaves the
            ' focus where it was. If the call throws, RowNumber stays 0.
            RowNumber = gviewMainView.LocateByDisplayText(0, column, SelectedReportItemStamp)
        Catch ex As Exception
        End Try

        'Select 
        If RowNumber = Integer.MinValue Then
            ' The item is not found
        Else
            gviewMainView.FocusedRowHandle = RowNumber
        End If
    End Sub

	'' ########################################################### END:  TO SELECT ROW FROM Remote Command 

	'' ########################################################### START: CONTEXTUAL MENU BUTTONS MANAGEMENT
	Private Sub procSetUpButtons()
        'Status of ReportList Control Bar
        If SelectedReportItemStamp = "" Then
            ' With no selection only New stays enabled in the bar and the menu. With a selection
            ' all four commands start enabled and are narrowed below.
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False
            popmnuJobReports.Items.Item("NewJobReport").Enabled = True
            popmnuJobReports.Items.Item("EditJobReport").Enabled = False
            popmnuJobReports.Items.Item("DeleteJobReport").Enabled = False
            popmnuJobReports.Items.Item("ViewJobReport").Enabled = False
        Else
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtView.Enabled = True
            popmnuJobReports.Items.Item("NewJobReport").Enabled = True
            popmnuJobReports.Items.Item("EditJobReport").Enabled = True
            popmnuJobReports.Items.Item("DeleteJobReport").Enabled = True
            popmnuJobReports.Items.Item("ViewJobReport").Enabled = True
        End If

        ' Set Button availability based on Security permissions
        If cbtEdit.Enabled Then cbtEdit.Enabled = GetAccessGranted("JobReportsManager", "EditJobReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        ' Edit and Delete are checked with GetAccessGranted only while they are enabled, so a
        ' command disabled for lack of a selection stays off. View and New get no permission
        ' check.
        If cbtDelete.Enabled Then cbtDelete.Enabled = GetAccessGranted("JobReportsManager", "DeleteJobReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        'Status of Context Menu
        If popmnuJobReports.Items.Item("EditJobReport").Enabled Then popmnuJobReports.Items.Item("EditJobReport").Enabled = GetAccessGranted("JobReportsManager", "EditJobReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        ' The context menu gets the same permission checks as the bar buttons, done item by item.
        If popmnuJobReports.Items.Item("DeleteJobReport").Enabled Then popmnuJobReports.Items.Item("DeleteJobReport").Enabled = GetAccessGranted("JobReportsManager", "DeleteJobReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' Checking the PREVIOUS BUTTON AVAILABILITY AND CHECKING FOR OWNER OF THE LOG     
        If Not cbtEdit.Enabled And SelectedReportItemStamp <> "" Then
            ' User can EDIT the report if he is its owner
            If SelectedReportOwner = frmZALVINIA.ZALVINIA.User.UserSignature Then cbtEdit.Enabled = True
        End If
        ' The owner rule runs after the permission checks so that it can turn Edit back on, in the
        ' bar above and in the menu here, when SelectedReportOwner equals the user's signature.
        ' Delete has no such rule.
        If Not popmnuJobReports.Items.Item("EditJobReport").Enabled And SelectedReportItemStamp <> "" Then
            ' User can EDIT the report if he is its owner
            If SelectedReportOwner = frmZALVINIA.ZALVINIA.User.UserSignature Then popmnuJobReports.Items.Item("EditJobReport").Enabled = True
        End If

    End Sub

	''' <summary>
	''' Takes the focused row as the selection and asks ManageFrame whether another "JREPDLG" window
	''' may open for this vessel. If so, it shows a modeless View dialog owned by this form.
	''' </summary>
	Private Sub procViewJobReport()

		If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
			SelectedReportItemStamp = JobReportsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
			SelectedReportOwner = JobReportsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).LogUserName
		Else
			SelectedReportItemStamp = ""
			SelectedReportOwner = ""
		End If

		If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" & Vessel.ItemStamp, 2, "View") Then
			Dim DlgJobReportNewEdit As dlgJobReportNewEdit
			Dim JobReportShowItem As clsMALogReportItem

			' The item is loaded again by ItemStamp instead of being taken from JobReportsList, so
			' the dialog gets its own copy of the stored record.
			JobReportShowItem = New clsMALogReportItem(Vessel)
			JobReportShowItem.LoadByItemStamp(SelectedReportItemStamp)

			DlgJobReportNewEdit = New dlgJobReportNewEdit(JobReportShowItem, Vessel, "View", "LogReports")
			DlgJobReportNewEdit.Owner = Me
			DlgJobReportNewEdit.Show()
		Else
			XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If
	End Sub

	''' <summary>
	''' Follows the same steps as procViewJobReport, with "Edit" passed to both ManageFrame and the
	''' dialog. Because the dialog is modeless, this method returns as soon as it is shown.
	''' </summary>
	Private Sub procEditJobReport()

        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
			SelectedReportItemStamp = JobReportsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
			SelectedReportOwner = JobReportsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).LogUserName
		Else
			SelectedReportItemStamp = ""
			SelectedReportOwner = ""
		End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" & Vessel.ItemStamp, 2, "Edit") Then
            Dim DlgJobReportNewEdit As dlgJobReportNewEdit
            Dim JobReportEditItem As clsMALogReportItem

            JobReportEditItem = New clsMALogReportItem(Vessel)
            JobReportEditItem.LoadByItemStamp(SelectedReportItemStamp)

            DlgJobReportNewEdit = New dlgJobReportNewEdit(JobReportEditItem, Vessel, "Edit", "LogReports")
            DlgJobReportNewEdit.Owner = Me
            DlgJobReportNewEdit.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
	'' ########################################################### END: CONTEXTUAL MENU BUTTONS MANAGEMENT

End Class
