' Loads maintenance jobs from the MAJobs table into a bindable list, with one constructor per
' selection: all jobs, by component, layout or advanced report, by job numbers, or by the due-date
' dashboard filters. Each row becomes a new clsMAJob stored in the shared myJob field, and the
' private helpers then enrich that object in a fixed order: component data, layout template, last
' report, advanced report, and finally SetDueDatesHours, which derives the due point, due window
' and PercentGone. Errors show a message box and leave the jobs added so far. Find and the
' position converters work outside this loading path.
Imports System.Data.SqlClient

''' <summary>
''' A BindingList of clsMAJob, so every Me.Add in the constructors raises ListChanged and a bound
''' grid sees jobs as they arrive. The class keeps no connection of its own; each query opens and
''' closes its own SqlConnection.
''' </summary>
Public Class clsMAJobList
	Inherits System.ComponentModel.BindingList(Of clsMAJob)
	Implements System.IDisposable

	''' <summary>
	''' The job currently being filled. Each constructor loop assigns a new clsMAJob here before
	''' calling the helpers, which read and write this field instead of taking a parameter. After
	''' construction it still points at the last job loaded, so calling GetLayoutDataByItemStamp,
	''' SetDueDatesHours or IsExemptedWeekDay from outside acts on that job.
	''' </summary>
	Private myJob As clsMAJob
	Private disposedValue As Boolean = False	' Detect Redundant Calls

	''' <summary>
	''' Builds an empty list with no database access, for callers that add jobs themselves.
	''' </summary>
	Public Sub New()

	End Sub
	''' <summary>
	''' Loads every job not flagged deleted, active or not, ordered by job number. If either
	''' connection string is empty (a Nothing string compares equal to "" in VB), no query runs and
	''' the list stays empty.
	''' </summary>
	Public Sub New(ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String, Optional ByVal UploadData As Boolean = True)
		If DatabaseConnectionString <> "" And VesselsConnectionString <> "" Then
			Dim cnSQL As New SqlConnection(DatabaseConnectionString)
			Dim strSQL As String = "SELECT * FROM MAJobs WHERE MAJ_IsDeleted='False' ORDER BY MAJ_JobNumber ASC"
			Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				Do While rdrSQL.Read
					' Each row gets a fresh clsMAJob built with both connection strings and two
					' False flags; it is assigned to the shared field so the helper calls below
					' operate on it.
					myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

					With myJob
						' Text columns go through ToString, so a NULL becomes an empty string. The
						' CBool, CInt, CSng and CDate conversions below throw on NULL, which jumps
						' to the Catch, shows the message and stops loading the remaining rows.
						.ItemStamp = rdrSQL("MAJ_ItemStamp").ToString
						.IsDeleted = CBool(rdrSQL("MAJ_IsDeleted"))
						.IsActive = CBool(rdrSQL("MAJ_IsActive"))
						.IsReported = CBool(rdrSQL("MAJ_IsReported"))
						.IsCriticalEquipment = CBool(rdrSQL("MAJ_IsCriticalEquipment"))
						.IsConfirmRequired = CBool(rdrSQL("MAJ_IsConfirmRequired"))
						.Count = CInt(rdrSQL("MAJ_Count"))
						.JobNumber = rdrSQL("MAJ_JobNumber").ToString
						.JobTitle = rdrSQL("MAJ_JobTitle").ToString
						.JobType = rdrSQL("MAJ_JobType").ToString
						.SurveyNumber = rdrSQL("MAJ_SurveyNumber").ToString
						.CriticalEquipmentNumber = rdrSQL("MAJ_CriticalEquipmentNumber").ToString
						.ComponentItemStamp = rdrSQL("MAJ_ComponentItemStamp").ToString
						.LayoutItemStamp = rdrSQL("MAJ_LayoutItemStamp").ToString
						.Department = rdrSQL("MAJ_Department").ToString
						.Incharged = rdrSQL("MAJ_Incharged").ToString
						.ConfirmPosition = rdrSQL("MAJ_ConfirmPosition").ToString
						.Description = rdrSQL("MAJ_Description").ToString
						.Notes = rdrSQL("MAJ_Notes").ToString
						.PeriodType = rdrSQL("MAJ_PeriodType").ToString
						.Period = CInt(rdrSQL("MAJ_Period"))
						.DueDate = CDate(rdrSQL("MAJ_DueDate"))
						.DueRunHours = CInt(rdrSQL("MAJ_DueRunHours"))
						.AdvanceDiffer = CInt(rdrSQL("MAJ_AdvanceDiffer"))
						.RunHoursAlert = CInt(rdrSQL("MAJ_RunHoursAlert"))
						.AdvancedReportItemStamp = rdrSQL("MAJ_AdvancedReportItemStamp").ToString
						.MultireportMasterJob = rdrSQL("MAJ_MultireportMasterJob").ToString
						.APNCode = rdrSQL("MAJ_APNCode").ToString
						.APNUnit = rdrSQL("MAJ_APNUnit").ToString
						.APNRangeL = CSng(rdrSQL("MAJ_APNRangeL"))
						.APNRangeH = CSng(rdrSQL("MAJ_APNRangeH"))
						.APNLocation = rdrSQL("MAJ_APNLocation").ToString
						.APNNumber = rdrSQL("MAJ_APNNumber").ToString
						.APNFunction = rdrSQL("MAJ_APNFunction").ToString
						.DeviceTitle = rdrSQL("MAJ_DeviceTitle").ToString
						.IsDueWindow = CBool(rdrSQL("MAJ_IsDueWindow"))
						.DueWindowType = rdrSQL("MAJ_DueWindowType").ToString
						.DueWindowValue = CInt(rdrSQL("MAJ_DueWindowValue"))
						.DueWindowDate = CDate(rdrSQL("MAJ_DueWindowDate"))
						.IsWeekDayReportingExempted = CBool(rdrSQL("MAJ_IsWeekDayReportingExempted"))
						.MondayExempted = CBool(rdrSQL("MAJ_MondayExempted"))
						.TuesdayExempted = CBool(rdrSQL("MAJ_TuesdayExempted"))
						.WednesdayExempted = CBool(rdrSQL("MAJ_WednesdayExempted"))
						.ThursdayExempted = CBool(rdrSQL("MAJ_ThursdayExempted"))
						.FridayExempted = CBool(rdrSQL("MAJ_FridayExempted"))
						.SaturdayExempted = CBool(rdrSQL("MAJ_SaturdayExempted"))
						.SundayExempted = CBool(rdrSQL("MAJ_SundayExempted"))
						' The order matters: component data supplies ActualRunHours for
						' PercentGone; the layout may overwrite Period, PeriodType, RunHoursAlert
						' and the due-window settings; procGetLastReportData then uses those to
						' set IsReported and the last-report values; SetDueDatesHours comes last
						' because it reads everything the earlier calls set.
						procGetComponentDataByItemStamp()
						' The stamp is passed back in although it is already on the job; when a
						' layout row is found, several job columns read just above are replaced
						' with the layout's values.
						GetLayoutDataByItemStamp(.LayoutItemStamp)
						procGetLastReportData()
						' GetLayoutDataByItemStamp already loads the advanced report when a layout
						' is found, so this extra query runs only when a report stamp is set and
						' no title arrived that way. For example, a job with a report stamp but no
						' layout gets its title here.
						If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
						SetDueDatesHours()
					End With

					' The job is added only after all enrichment, so it enters the list with its
					' due values and PercentGone already computed.
					Me.Add(myJob)
				Loop
				rdrSQL.Close()
				cnSQL.Close()

			Catch ex As Exception
				' Any failure (opening, querying, or a conversion on one row) shows the message
				' with the class name as caption; jobs added before the failure stay in the list
				' and the constructor returns normally.
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub

	''' <summary>
	''' Loads active jobs grouped by component: first the stamps of every non-deleted component that
	''' is not a part, then each component's active, non-deleted jobs by job number. The list order
	''' therefore follows component order first and job number second.
	''' </summary>
	Public Sub New(ByVal UploadData As Boolean, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
		' Holds the component ItemStamps as plain strings from the first query, read back by index
		' in the loop below.
		Dim MAComponentsList As New ArrayList

		If DatabaseConnectionString <> "" And VesselsConnectionString <> "" Then
			Dim cnSQL As New SqlConnection(DatabaseConnectionString)
			' Parts are excluded, so jobs attached directly to a part never load through this
			' constructor; the ordering by owner number and tree number fixes the order of jobs in
			' the list.
			Dim strSQL As String = "SELECT MAC_ItemStamp FROM MAComponents WHERE MAC_IsDeleted='False' AND MAC_IsPart='False' ORDER BY MAC_ComponentNumberOwner ASC, MAC_ComponentTreeNumber ASC"
			Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				Do While rdrSQL.Read
					MAComponentsList.Add(rdrSQL("MAC_ItemStamp").ToString)
				Loop
				rdrSQL.Close()
				cnSQL.Close()

			Catch ex As Exception
				' A failed component query shows a message and ends with no components, so no jobs
				' load.
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try

			If MAComponentsList.Count <> 0 Then
				For it = 0 To MAComponentsList.Count - 1
					' Each component gets its own connection and query; a failure on one shows a
					' message and the loop moves on to the next component, so a bad row loses only
					' the rest of that component's jobs.
					Dim cnSQL2 As New SqlConnection(DatabaseConnectionString)
					' Unlike the all-jobs query, this one requires MAJ_IsActive='True', so
					' inactive jobs never appear here.
					Dim strSQL2 As String = "SELECT * FROM MAJobs WHERE MAJ_IsDeleted='False' AND MAJ_IsActive='True' AND MAJ_ComponentItemStamp=@ComponentItemStamp ORDER BY MAJ_JobNumber ASC"
					Dim cmdSQL2 As New SqlCommand(strSQL2, cnSQL2)

					' The stamp is bound as a parameter, not concatenated into the SQL text.
					cmdSQL2.Parameters.AddWithValue("@ComponentItemStamp", MAComponentsList.Item(it).ToString)

					Try
						cnSQL2.Open()
						Dim rdrSQL2 As SqlDataReader = cmdSQL2.ExecuteReader
						Do While rdrSQL2.Read
							' Same column-to-property mapping and enrichment sequence as the
							' all-jobs constructor; a change to the MAJobs columns has to be
							' repeated in each of these loops.
							myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

							With myJob
								.ItemStamp = rdrSQL2("MAJ_ItemStamp").ToString
								.IsDeleted = CBool(rdrSQL2("MAJ_IsDeleted"))
								.IsActive = CBool(rdrSQL2("MAJ_IsActive"))
								.IsReported = CBool(rdrSQL2("MAJ_IsReported"))
								.IsCriticalEquipment = CBool(rdrSQL2("MAJ_IsCriticalEquipment"))
								.IsConfirmRequired = CBool(rdrSQL2("MAJ_IsConfirmRequired"))
								.Count = CInt(rdrSQL2("MAJ_Count"))
								.JobNumber = rdrSQL2("MAJ_JobNumber").ToString
								.JobTitle = rdrSQL2("MAJ_JobTitle").ToString
								.JobType = rdrSQL2("MAJ_JobType").ToString
								.SurveyNumber = rdrSQL2("MAJ_SurveyNumber").ToString
								.CriticalEquipmentNumber = rdrSQL2("MAJ_CriticalEquipmentNumber").ToString
								.ComponentItemStamp = rdrSQL2("MAJ_ComponentItemStamp").ToString
								.LayoutItemStamp = rdrSQL2("MAJ_LayoutItemStamp").ToString
								.Department = rdrSQL2("MAJ_Department").ToString
								.Incharged = rdrSQL2("MAJ_Incharged").ToString
								.ConfirmPosition = rdrSQL2("MAJ_ConfirmPosition").ToString
								.Description = rdrSQL2("MAJ_Description").ToString
								.Notes = rdrSQL2("MAJ_Notes").ToString
								.PeriodType = rdrSQL2("MAJ_PeriodType").ToString
								.Period = CInt(rdrSQL2("MAJ_Period"))
								.DueDate = CDate(rdrSQL2("MAJ_DueDate"))
								.DueRunHours = CInt(rdrSQL2("MAJ_DueRunHours"))
								.AdvanceDiffer = CInt(rdrSQL2("MAJ_AdvanceDiffer"))
								.RunHoursAlert = CInt(rdrSQL2("MAJ_RunHoursAlert"))
								.AdvancedReportItemStamp = rdrSQL2("MAJ_AdvancedReportItemStamp").ToString
								.MultireportMasterJob = rdrSQL2("MAJ_MultireportMasterJob").ToString
								.APNCode = rdrSQL2("MAJ_APNCode").ToString
								.APNUnit = rdrSQL2("MAJ_APNUnit").ToString
								.APNRangeL = CSng(rdrSQL2("MAJ_APNRangeL"))
								.APNRangeH = CSng(rdrSQL2("MAJ_APNRangeH"))
								.APNLocation = rdrSQL2("MAJ_APNLocation").ToString
								.APNNumber = rdrSQL2("MAJ_APNNumber").ToString
								.APNFunction = rdrSQL2("MAJ_APNFunction").ToString
								.DeviceTitle = rdrSQL2("MAJ_DeviceTitle").ToString
								.IsDueWindow = CBool(rdrSQL2("MAJ_IsDueWindow"))
								.DueWindowType = rdrSQL2("MAJ_DueWindowType").ToString
								.DueWindowValue = CInt(rdrSQL2("MAJ_DueWindowValue"))
								.DueWindowDate = CDate(rdrSQL2("MAJ_DueWindowDate"))
								.IsWeekDayReportingExempted = CBool(rdrSQL2("MAJ_IsWeekDayReportingExempted"))
								.MondayExempted = CBool(rdrSQL2("MAJ_MondayExempted"))
								.TuesdayExempted = CBool(rdrSQL2("MAJ_TuesdayExempted"))
								.WednesdayExempted = CBool(rdrSQL2("MAJ_WednesdayExempted"))
								.ThursdayExempted = CBool(rdrSQL2("MAJ_ThursdayExempted"))
								.FridayExempted = CBool(rdrSQL2("MAJ_FridayExempted"))
								.SaturdayExempted = CBool(rdrSQL2("MAJ_SaturdayExempted"))
								.SundayExempted = CBool(rdrSQL2("MAJ_SundayExempted"))
								procGetComponentDataByItemStamp()
								GetLayoutDataByItemStamp(.LayoutItemStamp)
								procGetLastReportData()
								If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
								SetDueDatesHours()
							End With

							Me.Add(myJob)
						Loop
						rdrSQL2.Close()
						cnSQL2.Close()

					Catch ex As Exception
						cnSQL2.Close()
						DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try
				Next
			End If
		End If
	End Sub
	''' <summary>
	''' Loads the jobs of one component by its ItemStamp, ordered by job number.
	''' DisplayInactiveJobas True drops the MAJ_IsActive filter so inactive jobs are included; False
	''' returns active ones only. An empty stamp or connection string leaves the list empty.
	''' </summary>
	Public Sub New(ByVal ComponentItemStamp As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String, ByVal DisplayInactiveJobas As Boolean)
		If ComponentItemStamp <> "" And DatabaseConnectionString <> "" And VesselsConnectionString <> "" Then
			Dim cnSQL As New SqlConnection(DatabaseConnectionString)
			Dim strSQL As String = ""
			' strSQL starts empty, and both Boolean cases assign it, so a query text is always set
			' before the command is built.
			Select Case DisplayInactiveJobas
				Case False
					strSQL = "SELECT * FROM MAJobs WHERE MAJ_IsDeleted='False' AND MAJ_IsActive='True' AND MAJ_ComponentItemStamp=@ComponentItemStamp ORDER BY MAJ_JobNumber ASC"
				Case True
					strSQL = "SELECT * FROM MAJobs WHERE MAJ_IsDeleted='False' AND MAJ_ComponentItemStamp=@ComponentItemStamp ORDER BY MAJ_JobNumber ASC"
			End Select
			Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

			cmdSQL.Parameters.AddWithValue("@ComponentItemStamp", ComponentItemStamp)

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				Do While rdrSQL.Read
					myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

					With myJob
						.ItemStamp = rdrSQL("MAJ_ItemStamp").ToString
						.IsDeleted = CBool(rdrSQL("MAJ_IsDeleted"))
						.IsActive = CBool(rdrSQL("MAJ_IsActive"))
						.IsReported = CBool(rdrSQL("MAJ_IsReported"))
						.IsCriticalEquipment = CBool(rdrSQL("MAJ_IsCriticalEquipment"))
						.IsConfirmRequired = CBool(rdrSQL("MAJ_IsConfirmRequired"))
						.Count = CInt(rdrSQL("MAJ_Count"))
						.JobNumber = rdrSQL("MAJ_JobNumber").ToString
						.JobTitle = rdrSQL("MAJ_JobTitle").ToString
						.JobType = rdrSQL("MAJ_JobType").ToString
						.SurveyNumber = rdrSQL("MAJ_SurveyNumber").ToString
						.CriticalEquipmentNumber = rdrSQL("MAJ_CriticalEquipmentNumber").ToString
						.ComponentItemStamp = rdrSQL("MAJ_ComponentItemStamp").ToString
						.LayoutItemStamp = rdrSQL("MAJ_LayoutItemStamp").ToString
						.Department = rdrSQL("MAJ_Department").ToString
						.Incharged = rdrSQL("MAJ_Incharged").ToString
						.ConfirmPosition = rdrSQL("MAJ_ConfirmPosition").ToString
						.Description = rdrSQL("MAJ_Description").ToString
						.Notes = rdrSQL("MAJ_Notes").ToString
						.PeriodType = rdrSQL("MAJ_PeriodType").ToString
						.Period = CInt(rdrSQL("MAJ_Period"))
						.DueDate = CDate(rdrSQL("MAJ_DueDate"))
						.DueRunHours = CInt(rdrSQL("MAJ_DueRunHours"))
						.AdvanceDiffer = CInt(rdrSQL("MAJ_AdvanceDiffer"))
						.RunHoursAlert = CInt(rdrSQL("MAJ_RunHoursAlert"))
						.AdvancedReportItemStamp = rdrSQL("MAJ_AdvancedReportItemStamp").ToString
						.MultireportMasterJob = rdrSQL("MAJ_MultireportMasterJob").ToString
						.APNCode = rdrSQL("MAJ_APNCode").ToString
						.APNUnit = rdrSQL("MAJ_APNUnit").ToString
						.APNRangeL = CSng(rdrSQL("MAJ_APNRangeL"))
						.APNRangeH = CSng(rdrSQL("MAJ_APNRangeH"))
						.APNLocation = rdrSQL("MAJ_APNLocation").ToString
						.APNNumber = rdrSQL("MAJ_APNNumber").ToString
						.APNFunction = rdrSQL("MAJ_APNFunction").ToString
						.DeviceTitle = rdrSQL("MAJ_DeviceTitle").ToString
						.IsDueWindow = CBool(rdrSQL("MAJ_IsDueWindow"))
						.DueWindowType = rdrSQL("MAJ_DueWindowType").ToString
						.DueWindowValue = CInt(rdrSQL("MAJ_DueWindowValue"))
						.DueWindowDate = CDate(rdrSQL("MAJ_DueWindowDate"))
						.IsWeekDayReportingExempted = CBool(rdrSQL("MAJ_IsWeekDayReportingExempted"))
						.MondayExempted = CBool(rdrSQL("MAJ_MondayExempted"))
						.TuesdayExempted = CBool(rdrSQL("MAJ_TuesdayExempted"))
						.WednesdayExempted = CBool(rdrSQL("MAJ_WednesdayExempted"))
						.ThursdayExempted = CBool(rdrSQL("MAJ_ThursdayExempted"))
						.FridayExempted = CBool(rdrSQL("MAJ_FridayExempted"))
						.SaturdayExempted = CBool(rdrSQL("MAJ_SaturdayExempted"))
						.SundayExempted = CBool(rdrSQL("MAJ_SundayExempted"))
						procGetComponentDataByItemStamp()
						GetLayoutDataByItemStamp(.LayoutItemStamp)
						procGetLastReportData()
						If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
						SetDueDatesHours()
					End With

					Me.Add(myJob)
				Loop
				rdrSQL.Close()
				cnSQL.Close()

			Catch ex As Exception
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub
	''' <summary>
	''' Loads active, non-deleted jobs linked to the given layout ItemStamp, ordered by job number.
	''' Each job still passes through GetLayoutDataByItemStamp, so all of them receive that layout's
	''' description, period and due-window values.
	''' </summary>
	Public Sub New(ByVal LayoutItemStamp As String, ByVal SameLayouts As Boolean, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
		If LayoutItemStamp <> "" And DatabaseConnectionString <> "" And VesselsConnectionString <> "" Then
			Dim cnSQL As New SqlConnection(DatabaseConnectionString)
			Dim strSQL As String = "SELECT * FROM MAJobs WHERE MAJ_IsDeleted='False' AND MAJ_IsActive='True' AND MAJ_LayoutItemStamp=@LayoutItemStamp ORDER BY MAJ_JobNumber ASC"
			Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

			cmdSQL.Parameters.AddWithValue("@LayoutItemStamp", LayoutItemStamp)

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				Do While rdrSQL.Read
					myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

					With myJob
						.ItemStamp = rdrSQL("MAJ_ItemStamp").ToString
						.IsDeleted = CBool(rdrSQL("MAJ_IsDeleted"))
						.IsActive = CBool(rdrSQL("MAJ_IsActive"))
						.IsReported = CBool(rdrSQL("MAJ_IsReported"))
						.IsCriticalEquipment = CBool(rdrSQL("MAJ_IsCriticalEquipment"))
						.IsConfirmRequired = CBool(rdrSQL("MAJ_IsConfirmRequired"))
						.Count = CInt(rdrSQL("MAJ_Count"))
						.JobNumber = rdrSQL("MAJ_JobNumber").ToString
						.JobTitle = rdrSQL("MAJ_JobTitle").ToString
						.JobType = rdrSQL("MAJ_JobType").ToString
						.SurveyNumber = rdrSQL("MAJ_SurveyNumber").ToString
						.CriticalEquipmentNumber = rdrSQL("MAJ_CriticalEquipmentNumber").ToString
						.ComponentItemStamp = rdrSQL("MAJ_ComponentItemStamp").ToString
						.LayoutItemStamp = rdrSQL("MAJ_LayoutItemStamp").ToString
						.Department = rdrSQL("MAJ_Department").ToString
						.Incharged = rdrSQL("MAJ_Incharged").ToString
						.ConfirmPosition = rdrSQL("MAJ_ConfirmPosition").ToString
						.Description = rdrSQL("MAJ_Description").ToString
						.Notes = rdrSQL("MAJ_Notes").ToString
						.PeriodType = rdrSQL("MAJ_PeriodType").ToString
						.Period = CInt(rdrSQL("MAJ_Period"))
						.DueDate = CDate(rdrSQL("MAJ_DueDate"))
						.DueRunHours = CInt(rdrSQL("MAJ_DueRunHours"))
						.AdvanceDiffer = CInt(rdrSQL("MAJ_AdvanceDiffer"))
						.RunHoursAlert = CInt(rdrSQL("MAJ_RunHoursAlert"))
						.AdvancedReportItemStamp = rdrSQL("MAJ_AdvancedReportItemStamp").ToString
						.MultireportMasterJob = rdrSQL("MAJ_MultireportMasterJob").ToString
						.APNCode = rdrSQL("MAJ_APNCode").ToString
						.APNUnit = rdrSQL("MAJ_APNUnit").ToString
						.APNRangeL = CSng(rdrSQL("MAJ_APNRangeL"))
						.APNRangeH = CSng(rdrSQL("MAJ_APNRangeH"))
						.APNLocation = rdrSQL("MAJ_APNLocation").ToString
						.APNNumber = rdrSQL("MAJ_APNNumber").ToString
						.APNFunction = rdrSQL("MAJ_APNFunction").ToString
						.DeviceTitle = rdrSQL("MAJ_DeviceTitle").ToString
						.IsDueWindow = CBool(rdrSQL("MAJ_IsDueWindow"))
						.DueWindowType = rdrSQL("MAJ_DueWindowType").ToString
						.DueWindowValue = CInt(rdrSQL("MAJ_DueWindowValue"))
						.DueWindowDate = CDate(rdrSQL("MAJ_DueWindowDate"))
						.IsWeekDayReportingExempted = CBool(rdrSQL("MAJ_IsWeekDayReportingExempted"))
						.MondayExempted = CBool(rdrSQL("MAJ_MondayExempted"))
						.TuesdayExempted = CBool(rdrSQL("MAJ_TuesdayExempted"))
						.WednesdayExempted = CBool(rdrSQL("MAJ_WednesdayExempted"))
						.ThursdayExempted = CBool(rdrSQL("MAJ_ThursdayExempted"))
						.FridayExempted = CBool(rdrSQL("MAJ_FridayExempted"))
						.SaturdayExempted = CBool(rdrSQL("MAJ_SaturdayExempted"))
						.SundayExempted = CBool(rdrSQL("MAJ_SundayExempted"))
						procGetComponentDataByItemStamp()
						GetLayoutDataByItemStamp(.LayoutItemStamp)
						procGetLastReportData()
						If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
						SetDueDatesHours()
					End With

					Me.Add(myJob)
				Loop
				rdrSQL.Close()
				cnSQL.Close()

			Catch ex As Exception
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub
	''' <summary>
	''' Loads active, non-deleted jobs that point at one advanced report ItemStamp. The layout step
	''' can replace a job's AdvancedReportItemStamp, so a loaded job may end up carrying a different
	''' report stamp than the one it was selected by.
	''' </summary>
	Public Sub New(ByVal AdvancedReportItemStamp As String, ByVal DatabaseConnectionString As String, ByVal TheSameAdvancedReports As Boolean, ByVal VesselsConnectionString As String)
		If AdvancedReportItemStamp <> "" And DatabaseConnectionString <> "" And VesselsConnectionString <> "" Then
			Dim cnSQL As New SqlConnection(DatabaseConnectionString)
			Dim strSQL As String = "SELECT * FROM MAJobs WHERE MAJ_IsDeleted='False' AND MAJ_IsActive='True' AND MAJ_AdvancedReportItemStamp=@MAJ_AdvancedReportItemStamp ORDER BY MAJ_JobNumber ASC"
			Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

			cmdSQL.Parameters.AddWithValue("@MAJ_AdvancedReportItemStamp", AdvancedReportItemStamp)

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				Do While rdrSQL.Read
					myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

					With myJob
						.ItemStamp = rdrSQL("MAJ_ItemStamp").ToString
						.IsDeleted = CBool(rdrSQL("MAJ_IsDeleted"))
						.IsActive = CBool(rdrSQL("MAJ_IsActive"))
						.IsReported = CBool(rdrSQL("MAJ_IsReported"))
						.IsCriticalEquipment = CBool(rdrSQL("MAJ_IsCriticalEquipment"))
						.IsConfirmRequired = CBool(rdrSQL("MAJ_IsConfirmRequired"))
						.Count = CInt(rdrSQL("MAJ_Count"))
						.JobNumber = rdrSQL("MAJ_JobNumber").ToString
						.JobTitle = rdrSQL("MAJ_JobTitle").ToString
						.JobType = rdrSQL("MAJ_JobType").ToString
						.SurveyNumber = rdrSQL("MAJ_SurveyNumber").ToString
						.CriticalEquipmentNumber = rdrSQL("MAJ_CriticalEquipmentNumber").ToString
						.ComponentItemStamp = rdrSQL("MAJ_ComponentItemStamp").ToString
						.LayoutItemStamp = rdrSQL("MAJ_LayoutItemStamp").ToString
						.Department = rdrSQL("MAJ_Department").ToString
						.Incharged = rdrSQL("MAJ_Incharged").ToString
						.ConfirmPosition = rdrSQL("MAJ_ConfirmPosition").ToString
						.Description = rdrSQL("MAJ_Description").ToString
						.Notes = rdrSQL("MAJ_Notes").ToString
						.PeriodType = rdrSQL("MAJ_PeriodType").ToString
						.Period = CInt(rdrSQL("MAJ_Period"))
						.DueDate = CDate(rdrSQL("MAJ_DueDate"))
						.DueRunHours = CInt(rdrSQL("MAJ_DueRunHours"))
						.AdvanceDiffer = CInt(rdrSQL("MAJ_AdvanceDiffer"))
						.RunHoursAlert = CInt(rdrSQL("MAJ_RunHoursAlert"))
						.AdvancedReportItemStamp = rdrSQL("MAJ_AdvancedReportItemStamp").ToString
						.MultireportMasterJob = rdrSQL("MAJ_MultireportMasterJob").ToString
						.APNCode = rdrSQL("MAJ_APNCode").ToString
						.APNUnit = rdrSQL("MAJ_APNUnit").ToString
						.APNRangeL = CSng(rdrSQL("MAJ_APNRangeL"))
						.APNRangeH = CSng(rdrSQL("MAJ_APNRangeH"))
						.APNLocation = rdrSQL("MAJ_APNLocation").ToString
						.APNNumber = rdrSQL("MAJ_APNNumber").ToString
						.APNFunction = rdrSQL("MAJ_APNFunction").ToString
						.DeviceTitle = rdrSQL("MAJ_DeviceTitle").ToString
						.IsDueWindow = CBool(rdrSQL("MAJ_IsDueWindow"))
						.DueWindowType = rdrSQL("MAJ_DueWindowType").ToString
						.DueWindowValue = CInt(rdrSQL("MAJ_DueWindowValue"))
						.DueWindowDate = CDate(rdrSQL("MAJ_DueWindowDate"))
						.IsWeekDayReportingExempted = CBool(rdrSQL("MAJ_IsWeekDayReportingExempted"))
						.MondayExempted = CBool(rdrSQL("MAJ_MondayExempted"))
						.TuesdayExempted = CBool(rdrSQL("MAJ_TuesdayExempted"))
						.WednesdayExempted = CBool(rdrSQL("MAJ_WednesdayExempted"))
						.ThursdayExempted = CBool(rdrSQL("MAJ_ThursdayExempted"))
						.FridayExempted = CBool(rdrSQL("MAJ_FridayExempted"))
						.SaturdayExempted = CBool(rdrSQL("MAJ_SaturdayExempted"))
						.SundayExempted = CBool(rdrSQL("MAJ_SundayExempted"))
						procGetComponentDataByItemStamp()
						GetLayoutDataByItemStamp(.LayoutItemStamp)
						procGetLastReportData()
						If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
						SetDueDatesHours()
					End With

					Me.Add(myJob)
				Loop
				rdrSQL.Close()
				cnSQL.Close()

			Catch ex As Exception
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub
	''' <summary>
	''' Loads active jobs for a component given by its number rather than its stamp. The number is
	''' resolved to a clsMAComponent whose ItemStamp drives the first query; with WithSubcomponents
	''' set, the jobs of every entry in the component list built from the same number are appended
	''' afterwards, one query per entry.
	''' </summary>
	Public Sub New(ByVal ComponentNumber As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String, ByVal Language As String, ByVal WithSubcomponents As Boolean)
		If ComponentNumber <> "" And DatabaseConnectionString <> "" And VesselsConnectionString <> "" Then
			Dim SubcomponentList As New clsMAComponentList(ComponentNumber, DatabaseConnectionString, VesselsConnectionString, Language, True, False)

			' Only the ItemStamp of this lookup is used, as the parameter of the first jobs query.
			Dim ComponentNOearlyUNI As New clsMAComponent(ComponentNumber, DatabaseConnectionString, False, VesselsConnectionString, Language, False, False)
			Dim cnSQL1 As New SqlConnection(DatabaseConnectionString)
			Dim strSQL1 As String = "SELECT * FROM MAJobs WHERE MAJ_IsDeleted='False' AND MAJ_IsActive='True' AND MAJ_ComponentItemStamp=@ComponentItemStamp ORDER BY MAJ_JobNumber ASC"
			Dim cmdSQL1 As New SqlCommand(strSQL1, cnSQL1)

			cmdSQL1.Parameters.AddWithValue("@ComponentItemStamp", ComponentNOearlyUNI.ItemStamp)

			Try
				cnSQL1.Open()
				Dim rdrSQL1 As SqlDataReader = cmdSQL1.ExecuteReader
				Do While rdrSQL1.Read
					myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

					With myJob
						.ItemStamp = rdrSQL1("MAJ_ItemStamp").ToString
						.IsDeleted = CBool(rdrSQL1("MAJ_IsDeleted"))
						.IsActive = CBool(rdrSQL1("MAJ_IsActive"))
						.IsReported = CBool(rdrSQL1("MAJ_IsReported"))
						.IsCriticalEquipment = CBool(rdrSQL1("MAJ_IsCriticalEquipment"))
						.IsConfirmRequired = CBool(rdrSQL1("MAJ_IsConfirmRequired"))
						.Count = CInt(rdrSQL1("MAJ_Count"))
						.JobNumber = rdrSQL1("MAJ_JobNumber").ToString
						.JobTitle = rdrSQL1("MAJ_JobTitle").ToString
						.JobType = rdrSQL1("MAJ_JobType").ToString
						.SurveyNumber = rdrSQL1("MAJ_SurveyNumber").ToString
						.CriticalEquipmentNumber = rdrSQL1("MAJ_CriticalEquipmentNumber").ToString
						.ComponentItemStamp = rdrSQL1("MAJ_ComponentItemStamp").ToString
						.LayoutItemStamp = rdrSQL1("MAJ_LayoutItemStamp").ToString
						.Department = rdrSQL1("MAJ_Department").ToString
						.Incharged = rdrSQL1("MAJ_Incharged").ToString
						.ConfirmPosition = rdrSQL1("MAJ_ConfirmPosition").ToString
						.Description = rdrSQL1("MAJ_Description").ToString
						.Notes = rdrSQL1("MAJ_Notes").ToString
						.PeriodType = rdrSQL1("MAJ_PeriodType").ToString
						.Period = CInt(rdrSQL1("MAJ_Period"))
						.DueDate = CDate(rdrSQL1("MAJ_DueDate"))
						.DueRunHours = CInt(rdrSQL1("MAJ_DueRunHours"))
						.AdvanceDiffer = CInt(rdrSQL1("MAJ_AdvanceDiffer"))
						.RunHoursAlert = CInt(rdrSQL1("MAJ_RunHoursAlert"))
						.AdvancedReportItemStamp = rdrSQL1("MAJ_AdvancedReportItemStamp").ToString
						.MultireportMasterJob = rdrSQL1("MAJ_MultireportMasterJob").ToString
						.APNCode = rdrSQL1("MAJ_APNCode").ToString
						.APNUnit = rdrSQL1("MAJ_APNUnit").ToString
						.APNRangeL = CSng(rdrSQL1("MAJ_APNRangeL"))
						.APNRangeH = CSng(rdrSQL1("MAJ_APNRangeH"))
						.APNLocation = rdrSQL1("MAJ_APNLocation").ToString
						.APNNumber = rdrSQL1("MAJ_APNNumber").ToString
						.APNFunction = rdrSQL1("MAJ_APNFunction").ToString
						.DeviceTitle = rdrSQL1("MAJ_DeviceTitle").ToString
						.IsDueWindow = CBool(rdrSQL1("MAJ_IsDueWindow"))
						.DueWindowType = rdrSQL1("MAJ_DueWindowType").ToString
						.DueWindowValue = CInt(rdrSQL1("MAJ_DueWindowValue"))
						.DueWindowDate = CDate(rdrSQL1("MAJ_DueWindowDate"))
						.IsWeekDayReportingExempted = CBool(rdrSQL1("MAJ_IsWeekDayReportingExempted"))
						.MondayExempted = CBool(rdrSQL1("MAJ_MondayExempted"))
						.TuesdayExempted = CBool(rdrSQL1("MAJ_TuesdayExempted"))
						.WednesdayExempted = CBool(rdrSQL1("MAJ_WednesdayExempted"))
						.ThursdayExempted = CBool(rdrSQL1("MAJ_ThursdayExempted"))
						.FridayExempted = CBool(rdrSQL1("MAJ_FridayExempted"))
						.SaturdayExempted = CBool(rdrSQL1("MAJ_SaturdayExempted"))
						.SundayExempted = CBool(rdrSQL1("MAJ_SundayExempted"))
						procGetComponentDataByItemStamp()
						GetLayoutDataByItemStamp(.LayoutItemStamp)
						procGetLastReportData()
						If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
						SetDueDatesHours()
					End With

					Me.Add(myJob)
				Loop
				rdrSQL1.Close()
				cnSQL1.Close()
			Catch ex As Exception
				cnSQL1.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try

			' The main component's jobs are already in the list, so these always follow them in
			' list order; a failure in one entry's query is reported and the loop continues with
			' the next entry.
			If WithSubcomponents Then
				For i = 0 To SubcomponentList.Count - 1
					Dim cnSQL As New SqlConnection(DatabaseConnectionString)
					Dim strSQL As String = "SELECT * FROM MAJobs WHERE MAJ_IsDeleted='False' AND MAJ_IsActive='True' AND MAJ_ComponentItemStamp=@ComponentItemStamp ORDER BY MAJ_JobNumber ASC"
					Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

					cmdSQL.Parameters.AddWithValue("@ComponentItemStamp", SubcomponentList(i).ItemStamp)

					Try
						cnSQL.Open()
						Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
						Do While rdrSQL.Read
							myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

							With myJob
								.ItemStamp = rdrSQL("MAJ_ItemStamp").ToString
								.IsDeleted = CBool(rdrSQL("MAJ_IsDeleted"))
								.IsActive = CBool(rdrSQL("MAJ_IsActive"))
								.IsReported = CBool(rdrSQL("MAJ_IsReported"))
								.IsCriticalEquipment = CBool(rdrSQL("MAJ_IsCriticalEquipment"))
								.IsConfirmRequired = CBool(rdrSQL("MAJ_IsConfirmRequired"))
								.Count = CInt(rdrSQL("MAJ_Count"))
								.JobNumber = rdrSQL("MAJ_JobNumber").ToString
								.JobTitle = rdrSQL("MAJ_JobTitle").ToString
								.JobType = rdrSQL("MAJ_JobType").ToString
								.SurveyNumber = rdrSQL("MAJ_SurveyNumber").ToString
								.CriticalEquipmentNumber = rdrSQL("MAJ_CriticalEquipmentNumber").ToString
								.ComponentItemStamp = rdrSQL("MAJ_ComponentItemStamp").ToString
								.LayoutItemStamp = rdrSQL("MAJ_LayoutItemStamp").ToString
								.Department = rdrSQL("MAJ_Department").ToString
								.Incharged = rdrSQL("MAJ_Incharged").ToString
								.ConfirmPosition = rdrSQL("MAJ_ConfirmPosition").ToString
								.Description = rdrSQL("MAJ_Description").ToString
								.Notes = rdrSQL("MAJ_Notes").ToString
								.PeriodType = rdrSQL("MAJ_PeriodType").ToString
								.Period = CInt(rdrSQL("MAJ_Period"))
								.DueDate = CDate(rdrSQL("MAJ_DueDate"))
								.DueRunHours = CInt(rdrSQL("MAJ_DueRunHours"))
								.AdvanceDiffer = CInt(rdrSQL("MAJ_AdvanceDiffer"))
								.RunHoursAlert = CInt(rdrSQL("MAJ_RunHoursAlert"))
								.AdvancedReportItemStamp = rdrSQL("MAJ_AdvancedReportItemStamp").ToString
								.MultireportMasterJob = rdrSQL("MAJ_MultireportMasterJob").ToString
								.APNCode = rdrSQL("MAJ_APNCode").ToString
								.APNUnit = rdrSQL("MAJ_APNUnit").ToString
								.APNRangeL = CSng(rdrSQL("MAJ_APNRangeL"))
								.APNRangeH = CSng(rdrSQL("MAJ_APNRangeH"))
								.APNLocation = rdrSQL("MAJ_APNLocation").ToString
								.APNNumber = rdrSQL("MAJ_APNNumber").ToString
								.APNFunction = rdrSQL("MAJ_APNFunction").ToString
								.DeviceTitle = rdrSQL("MAJ_DeviceTitle").ToString
								.IsDueWindow = CBool(rdrSQL("MAJ_IsDueWindow"))
								.DueWindowType = rdrSQL("MAJ_DueWindowType").ToString
								.DueWindowValue = CInt(rdrSQL("MAJ_DueWindowValue"))
								.DueWindowDate = CDate(rdrSQL("MAJ_DueWindowDate"))
								.IsWeekDayReportingExempted = CBool(rdrSQL("MAJ_IsWeekDayReportingExempted"))
								.MondayExempted = CBool(rdrSQL("MAJ_MondayExempted"))
								.TuesdayExempted = CBool(rdrSQL("MAJ_TuesdayExempted"))
								.WednesdayExempted = CBool(rdrSQL("MAJ_WednesdayExempted"))
								.ThursdayExempted = CBool(rdrSQL("MAJ_ThursdayExempted"))
								.FridayExempted = CBool(rdrSQL("MAJ_FridayExempted"))
								.SaturdayExempted = CBool(rdrSQL("MAJ_SaturdayExempted"))
								.SundayExempted = CBool(rdrSQL("MAJ_SundayExempted"))
								procGetComponentDataByItemStamp()
								GetLayoutDataByItemStamp(.LayoutItemStamp)
								procGetLastReportData()
								If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
								SetDueDatesHours()
							End With

							Me.Add(myJob)
						Loop
						rdrSQL.Close()
						cnSQL.Close()
					Catch ex As Exception
						cnSQL.Close()
						DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try
				Next

			End If
		End If
	End Sub
	''' <summary>
	''' Loads jobs by number, such as the list Find returns, in the order given. Each job loads
	''' itself through LoadByNumber instead of the row mapping and helpers used elsewhere; the local
	''' myJob hides the shared field, so the class helpers play no part. There is no Try here, so an
	''' exception from clsMAJob reaches the caller.
	''' </summary>
	Public Sub New(ByVal FilteredJobsNumbers As ArrayList, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
		For i = 0 To FilteredJobsNumbers.Count - 1
			Dim myJob As New clsMAJob(DatabaseConnectionString, VesselsConnectionString, True, True)

			myJob.LoadByNumber(FilteredJobsNumbers(i).ToString, True)

			Me.Add(myJob)
		Next
	End Sub
	''' <summary>
	''' Builds the dashboard list in two passes over active, non-deleted jobs that share the same
	''' component, position, type, job-number, device and critical-equipment filters. Calendar jobs
	''' (PeriodType not "H") are filtered in SQL by due date and ordered by device then due date;
	''' run-hour jobs ("H") are filtered afterwards in code by PercentGone and appended after them,
	''' ordered by device then due run hours.
	''' </summary>
	Public Sub New(ByVal OverdueJobs As Boolean, ByVal TodayJobs As Boolean, ByVal PlannedJobs As Boolean, ByVal CriticalEquipment As Boolean, ByVal PlannedType As String, ByVal PlannedValue As Integer, ByVal PlannedDate As Date, ByVal SelectedUsers As ArrayList, ByVal SelectedJobTypes As ArrayList, ByVal SelectedJobsNumbers As ArrayList, ByVal SelectedDevices As ArrayList, ByVal SelectedComponent As String, ByVal SelectedCriticalEquipmentNumber As String, ByVal Language As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
		Dim strSQLcommand As String = "SELECT * FROM MAJobs WHERE MAJ_PeriodType<>'H' AND MAJ_IsDeleted='False' AND MAJ_IsActive='True'"
		Dim strDueDatePart As String = ""
		Dim strComponentItemStamp As String = ""
		Dim strIncharged As String = ""
		Dim strJobType As String = ""
		Dim strJobNumber As String = ""
		Dim strCriticalEquipment As String = ""
		Dim strSelectedCriticalEquipmentNumber As String = ""
		Dim strDeviceTitle As String = ""
		Dim ComponentsList As New clsMAComponentList
		' Default component used when none is selected; Component.IsFound is also what decides,
		' further down, whether the component parameters are added to each command.
		Dim Component As New clsMAComponent(DatabaseConnectionString, VesselsConnectionString, Language, True)

		If DatabaseConnectionString <> "" And VesselsConnectionString <> "" Then
			Dim I As Integer = 0
			' Default range; it matters only if the chosen case leaves these values in place,
			' since the parameters are added to the command whatever clause is built.
			Dim DateFrom As Date = Date.Today.AddYears(-100)
			Dim DateTo As Date = Date.Today
			If OverdueJobs = True Then I += 1
			If TodayJobs = True Then I += 10
			If PlannedJobs = True Then I += 100

			Select Case I ' Overdue - Planned Date From; Today - Equal to Date Next Day; Planned Date To-Equal to Date Last Day
				Case 0 ' Overdue - 0, Today - 0, Planned - 0
					DateFrom = Date.Today.AddYears(-100)
					DateTo = Date.Today.AddYears(100)
					strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
				Case 1 ' Overdue - 1, Today - 0, Planned - 0 - Overdue Jobs only which are before Today
					DateFrom = Date.Today.AddYears(-100)
					DateTo = Date.Today.AddDays(-1)
					strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
				Case 10 ' Overdue - 0, Today - 1, Planned - 0 - Today Jobs that are not before Today
					DateFrom = Date.Today
					DateTo = Date.Today
					' Today-only compares today against each row's own window, from
					' MAJ_DueWindowDate up to MAJ_DueDate, instead of a date range; DateFrom and
					' DateTo are set but this clause does not reference them.
					strDueDatePart = " AND @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate"
				Case 11 ' Overdue - 1, Today - 1, Planned - 0 - All Jobs including Today and before Today
					DateFrom = Date.Today.AddYears(-100)
					DateTo = Date.Today
					strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
				Case 100 ' Overdue - 0, Today - 0, Planned - 1 - Planned Jobs only
					' Planned ranges start tomorrow, so jobs due today fall outside. Months and
					' years are approximated as 30 and 365 days: "Months" with PlannedValue 2 ends
					' the range at today plus 60 days. "Date" uses PlannedDate directly, and any
					' other PlannedType leaves strDueDatePart empty, so no due-date condition is
					' applied.
					Select Case PlannedType
						Case ("Days")
							DateFrom = Date.Today.AddDays(1)
							DateTo = Date.Today.AddDays(PlannedValue)
							strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
						Case ("Weeks")
							DateFrom = Date.Today.AddDays(1)
							DateTo = Date.Today.AddDays(PlannedValue * 7)
							strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
						Case ("Months")
							DateFrom = Date.Today.AddDays(1)
							DateTo = Date.Today.AddDays(PlannedValue * 30)
							strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
						Case ("Years")
							DateFrom = Date.Today.AddDays(1)
							DateTo = Date.Today.AddDays(PlannedValue * 365)
							strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
						Case ("Date")
							DateFrom = Date.Today.AddDays(1)
							DateTo = PlannedDate
							strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
					End Select
				Case 101 ' Overdue - 1, Today - 0, Planned - 1 - Overdue and Planned Jobs without Today Jobs
					Select Case PlannedType
						Case ("Days")
							DateFrom = Date.Today.AddYears(-100)
							DateTo = Date.Today.AddDays(PlannedValue)
							strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
						Case ("Weeks")
							DateFrom = Date.Today.AddYears(-100)
							DateTo = Date.Today.AddDays(PlannedValue * 7)
							strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
						Case ("Months")
							DateFrom = Date.Today.AddYears(-100)
							DateTo = Date.Today.AddDays(PlannedValue * 30)
							strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
						Case ("Years")
							DateFrom = Date.Today.AddYears(-100)
							DateTo = Date.Today.AddDays(PlannedValue * 365)
							strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
						Case ("Date")
							DateFrom = Date.Today.AddYears(-100)
							DateTo = PlannedDate
							strDueDatePart = " AND MAJ_DueDate BETWEEN @DateFrom AND @DateTo"
					End Select
					' Appended after whichever planned case ran, this drops jobs whose window
					' contains today, so today's jobs stay out although the range runs from a
					' hundred years back to past today. If PlannedType matched no case, this NOT
					' BETWEEN term is the only date condition.
					strDueDatePart += " AND @DateToday NOT BETWEEN MAJ_DueWindowDate AND MAJ_DueDate"
				Case 110 ' Overdue - 0, Today - 1, Planned - 1 - Today Jobs and Planned Jobs
					' Today plus planned starts the range at today and also ORs in the window
					' test, so a job due later but already inside its window is included. Example:
					' "Weeks" with PlannedValue 3 covers today to today plus 21 days.
					Select Case PlannedType
						Case ("Days")
							DateFrom = Date.Today
							DateTo = Date.Today.AddDays(PlannedValue)
							strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
						Case ("Weeks")
							DateFrom = Date.Today
							DateTo = Date.Today.AddDays(PlannedValue * 7)
							strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
						Case ("Months")
							DateFrom = Date.Today
							DateTo = Date.Today.AddDays(PlannedValue * 30)
							strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
						Case ("Years")
							DateFrom = Date.Today
							DateTo = Date.Today.AddDays(PlannedValue * 365)
							strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
						Case ("Date")
							DateFrom = Date.Today
							DateTo = PlannedDate
							strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
					End Select
				' All three selected: a range from a hundred years back to the planned end, or any
				' job whose window contains today.
				Case 111
					Select Case PlannedType
						Case ("Days")
							DateFrom = Date.Today.AddYears(-100)
							DateTo = Date.Today.AddDays(PlannedValue)
							strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
						Case ("Weeks")
							DateFrom = Date.Today.AddYears(-100)
							DateTo = Date.Today.AddDays(PlannedValue * 7)
							strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
						Case ("Months")
							DateFrom = Date.Today.AddYears(-100)
							DateTo = Date.Today.AddDays(PlannedValue * 30)
							strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
						Case ("Years")
							DateFrom = Date.Today.AddYears(-100)
							DateTo = Date.Today.AddDays(PlannedValue * 365)
							strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
						Case ("Date")
							DateFrom = Date.Today.AddYears(-100)
							DateTo = PlannedDate
							strDueDatePart = " AND (MAJ_DueDate BETWEEN @DateFrom AND @DateTo OR @DateToday BETWEEN MAJ_DueWindowDate AND MAJ_DueDate)"
					End Select
			End Select

			' The component condition is added only when the lookup succeeds; an unknown component
			' number adds no component condition at all, so jobs of every component match.
			If SelectedComponent <> "" Then
				Component = New clsMAComponent(SelectedComponent, DatabaseConnectionString, True, VesselsConnectionString, Language, False, False)

				If Component.IsFound Then
					ComponentsList = New clsMAComponentList(SelectedComponent, DatabaseConnectionString, VesselsConnectionString, Language, True, False)

					' The selected component uses @MAJ_ComponentItemStamp and each list entry gets
					' @MAJ_ComponentItemStamp0, 1, 2 and so on. With two entries the clause reads
					' AND (stamp=@MAJ_ComponentItemStamp OR stamp=@MAJ_ComponentItemStamp0 OR
					' stamp=@MAJ_ComponentItemStamp1); these names must match the parameters added
					' to both commands.
					strComponentItemStamp = " AND ("
					strComponentItemStamp += "MAJ_ComponentItemStamp=@MAJ_ComponentItemStamp"
					For i = 0 To ComponentsList.Count - 1
						strComponentItemStamp += " OR MAJ_ComponentItemStamp=@MAJ_ComponentItemStamp" & i.ToString
					Next
					strComponentItemStamp += ")"
				End If
			End If

			' Positions are OR-ed together as @MAJ_Incharged0, @MAJ_Incharged1 and so on, with
			' FirstAdded keeping the first term free of a leading OR. An empty list adds no
			' condition, so jobs of every position match.
			If SelectedUsers.Count <> 0 Then
				Dim FirstAdded As Boolean = True
				strIncharged = " AND ("

				For i = 0 To SelectedUsers.Count - 1
					If FirstAdded = True Then
						strIncharged += "MAJ_Incharged=@MAJ_Incharged" & i.ToString
						FirstAdded = False
					Else
						strIncharged += " OR MAJ_Incharged=@MAJ_Incharged" & i.ToString
					End If
				Next
				strIncharged += ")"
			End If

			If CriticalEquipment = True Then
				strCriticalEquipment = " AND MAJ_IsCriticalEquipment='True'"
			End If

			' Each job type name maps to the first letter of MAJ_JobNumber, for example "Overhaul"
			' to LIKE 'O%'. A name matching none of the eight checks contributes no term, and
			' FirstAdded tracks whether any term has been written, so the first matched type has
			' no leading OR even after unknown entries.
			If SelectedJobTypes.Count <> 0 Then
				Dim FirstAdded As Boolean = True
				strJobType = " AND ("
				For i = 0 To SelectedJobTypes.Count - 1
					If SelectedJobTypes.Item(i).ToString = "Automation" Then
						If FirstAdded = True Then
							strJobType += "MAJ_JobNumber LIKE 'A%'"
							FirstAdded = False
						Else
							strJobType += " OR MAJ_JobNumber LIKE 'A%'"
						End If
					End If

					If SelectedJobTypes.Item(i).ToString = "Checking" Then
						If FirstAdded = True Then
							strJobType += "MAJ_JobNumber LIKE 'C%'"
							FirstAdded = False
						Else
							strJobType += " OR MAJ_JobNumber LIKE 'C%'"
						End If
					End If

					If SelectedJobTypes.Item(i).ToString = "Inspection" Then
						If FirstAdded = True Then
							strJobType += "MAJ_JobNumber LIKE 'I%'"
							FirstAdded = False
						Else
							strJobType += " OR MAJ_JobNumber LIKE 'I%'"
						End If
					End If

					If SelectedJobTypes.Item(i).ToString = "Megatest" Then
						If FirstAdded = True Then
							strJobType += "MAJ_JobNumber LIKE 'M%'"
							FirstAdded = False
						Else
							strJobType += " OR MAJ_JobNumber LIKE 'M%'"
						End If
					End If

					If SelectedJobTypes.Item(i).ToString = "Overhaul" Then
						If FirstAdded = True Then
							strJobType += "MAJ_JobNumber LIKE 'O%'"
							FirstAdded = False
						Else
							strJobType += " OR MAJ_JobNumber LIKE 'O%'"
						End If
					End If

					If SelectedJobTypes.Item(i).ToString = "Renewal" Then
						If FirstAdded = True Then
							strJobType += "MAJ_JobNumber LIKE 'R%'"
							FirstAdded = False
						Else
							strJobType += " OR MAJ_JobNumber LIKE 'R%'"
						End If
					End If

					If SelectedJobTypes.Item(i).ToString = "Training" Then
						If FirstAdded = True Then
							strJobType += "MAJ_JobNumber LIKE 'T%'"
							FirstAdded = False
						Else
							strJobType += " OR MAJ_JobNumber LIKE 'T%'"
						End If
					End If

					If SelectedJobTypes.Item(i).ToString = "Survey" Then
						If FirstAdded = True Then
							strJobType += "MAJ_JobNumber LIKE 'S%'"
							FirstAdded = False
						Else
							strJobType += " OR MAJ_JobNumber LIKE 'S%'"
						End If
					End If
				Next
				strJobType += ")"
			End If

			' Explicit job numbers are OR-ed as @MAJ_JobNumber0, 1 and so on, then joined to the
			' other filters by AND, so a listed job still has to pass the date, type and position
			' conditions.
			If SelectedJobsNumbers.Count <> 0 Then
				Dim FirstAdded As Boolean = True
				strJobNumber = " AND ("

				For i = 0 To SelectedJobsNumbers.Count - 1
					If FirstAdded = True Then
						strJobNumber += "MAJ_JobNumber=@MAJ_JobNumber" & i.ToString
						FirstAdded = False
					Else
						strJobNumber += " OR MAJ_JobNumber=@MAJ_JobNumber" & i.ToString
					End If
				Next
				strJobNumber += ")"
			End If

			' Substring match: the parameter is wrapped in % signs below, so "12" matches any
			' critical equipment number containing 12.
			If SelectedCriticalEquipmentNumber <> "" Then
				strSelectedCriticalEquipmentNumber = " AND MAJ_CriticalEquipmentNumber LIKE @MAJ_SelectedCriticalEquipmentNumber"
			End If

			' Devices follow the same OR-list pattern as positions, with @MAJ_DeviceTitle0, 1 and
			' so on; an empty list adds no condition.
			If SelectedDevices.Count <> 0 Then
				Dim FirstAdded As Boolean = True
				strDeviceTitle = " AND ("
				For i = 0 To SelectedDevices.Count - 1
					If FirstAdded = True Then
						strDeviceTitle += "MAJ_DeviceTitle=@MAJ_DeviceTitle" & i.ToString
						FirstAdded = False
					Else
						strDeviceTitle += " OR MAJ_DeviceTitle=@MAJ_DeviceTitle" & i.ToString
					End If
				Next
				strDeviceTitle += ")"
			End If

			Dim cnSQL As New SqlConnection(DatabaseConnectionString)
			' The clause order in the text does not matter to SQL, but every @name used in it
			' needs a matching parameter on the command before ExecuteReader.
			Dim strSQL As String = strSQLcommand & strDueDatePart & strComponentItemStamp & strSelectedCriticalEquipmentNumber & strIncharged & strJobType & strCriticalEquipment & strJobNumber & strDeviceTitle & " ORDER BY MAJ_DeviceTitle ASC, MAJ_DueDate ASC"
			Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

			' The three date parameters are added every time, whether or not the chosen date
			' clause references them.
			cmdSQL.Parameters.AddWithValue("@DateFrom", DateFrom)
			cmdSQL.Parameters.AddWithValue("@DateTo", DateTo)
			cmdSQL.Parameters.AddWithValue("@DateToday", Date.Today)

			If Component.IsFound Then
				cmdSQL.Parameters.AddWithValue("@MAJ_ComponentItemStamp", Component.ItemStamp)
				For i = 0 To ComponentsList.Count - 1
					cmdSQL.Parameters.AddWithValue("@MAJ_ComponentItemStamp" & i.ToString, ComponentsList(i).ItemStamp)
				Next
			End If

			' Added even when SelectedCriticalEquipmentNumber is empty; the LIKE clause appears in
			' the SQL only when it is not.
			cmdSQL.Parameters.AddWithValue("@MAJ_SelectedCriticalEquipmentNumber", "%" & SelectedCriticalEquipmentNumber & "%")

			For i = 0 To SelectedUsers.Count - 1
				cmdSQL.Parameters.AddWithValue("@MAJ_Incharged" & i.ToString, SelectedUsers.Item(i).ToString)
			Next

			For i = 0 To SelectedDevices.Count - 1
				cmdSQL.Parameters.AddWithValue("@MAJ_DeviceTitle" & i.ToString, SelectedDevices.Item(i).ToString)
			Next

			For i = 0 To SelectedJobsNumbers.Count - 1
				cmdSQL.Parameters.AddWithValue("@MAJ_JobNumber" & i.ToString, SelectedJobsNumbers.Item(i).ToString)
			Next

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				Do While rdrSQL.Read
					myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

					With myJob
						.ItemStamp = rdrSQL("MAJ_ItemStamp").ToString
						.IsDeleted = CBool(rdrSQL("MAJ_IsDeleted"))
						.IsActive = CBool(rdrSQL("MAJ_IsActive"))
						.IsReported = CBool(rdrSQL("MAJ_IsReported"))
						.IsCriticalEquipment = CBool(rdrSQL("MAJ_IsCriticalEquipment"))
						.IsConfirmRequired = CBool(rdrSQL("MAJ_IsConfirmRequired"))
						.Count = CInt(rdrSQL("MAJ_Count"))
						.JobNumber = rdrSQL("MAJ_JobNumber").ToString
						.JobTitle = rdrSQL("MAJ_JobTitle").ToString
						.JobType = rdrSQL("MAJ_JobType").ToString
						.SurveyNumber = rdrSQL("MAJ_SurveyNumber").ToString
						.CriticalEquipmentNumber = rdrSQL("MAJ_CriticalEquipmentNumber").ToString
						.ComponentItemStamp = rdrSQL("MAJ_ComponentItemStamp").ToString
						.LayoutItemStamp = rdrSQL("MAJ_LayoutItemStamp").ToString
						.Department = rdrSQL("MAJ_Department").ToString
						.Incharged = rdrSQL("MAJ_Incharged").ToString
						.ConfirmPosition = rdrSQL("MAJ_ConfirmPosition").ToString
						.Description = rdrSQL("MAJ_Description").ToString
						.Notes = rdrSQL("MAJ_Notes").ToString
						.PeriodType = rdrSQL("MAJ_PeriodType").ToString
						.Period = CInt(rdrSQL("MAJ_Period"))
						.DueDate = CDate(rdrSQL("MAJ_DueDate"))
						.DueRunHours = CInt(rdrSQL("MAJ_DueRunHours"))
						.AdvanceDiffer = CInt(rdrSQL("MAJ_AdvanceDiffer"))
						.RunHoursAlert = CInt(rdrSQL("MAJ_RunHoursAlert"))
						.AdvancedReportItemStamp = rdrSQL("MAJ_AdvancedReportItemStamp").ToString
						.MultireportMasterJob = rdrSQL("MAJ_MultireportMasterJob").ToString
						.APNCode = rdrSQL("MAJ_APNCode").ToString
						.APNUnit = rdrSQL("MAJ_APNUnit").ToString
						.APNRangeL = CSng(rdrSQL("MAJ_APNRangeL"))
						.APNRangeH = CSng(rdrSQL("MAJ_APNRangeH"))
						.APNLocation = rdrSQL("MAJ_APNLocation").ToString
						.APNNumber = rdrSQL("MAJ_APNNumber").ToString
						.APNFunction = rdrSQL("MAJ_APNFunction").ToString
						.DeviceTitle = rdrSQL("MAJ_DeviceTitle").ToString
						.IsDueWindow = CBool(rdrSQL("MAJ_IsDueWindow"))
						.DueWindowType = rdrSQL("MAJ_DueWindowType").ToString
						.DueWindowValue = CInt(rdrSQL("MAJ_DueWindowValue"))
						.DueWindowDate = CDate(rdrSQL("MAJ_DueWindowDate"))
						.IsWeekDayReportingExempted = CBool(rdrSQL("MAJ_IsWeekDayReportingExempted"))
						.MondayExempted = CBool(rdrSQL("MAJ_MondayExempted"))
						.TuesdayExempted = CBool(rdrSQL("MAJ_TuesdayExempted"))
						.WednesdayExempted = CBool(rdrSQL("MAJ_WednesdayExempted"))
						.ThursdayExempted = CBool(rdrSQL("MAJ_ThursdayExempted"))
						.FridayExempted = CBool(rdrSQL("MAJ_FridayExempted"))
						.SaturdayExempted = CBool(rdrSQL("MAJ_SaturdayExempted"))
						.SundayExempted = CBool(rdrSQL("MAJ_SundayExempted"))
						procGetComponentDataByItemStamp()
						GetLayoutDataByItemStamp(.LayoutItemStamp)
						procGetLastReportData()
						If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
						SetDueDatesHours()
					End With

					Me.Add(myJob)
				Loop
				rdrSQL.Close()
				cnSQL.Close()

			Catch ex As Exception
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try


			' Second pass for run-hour jobs. strDueDatePart is not part of this query; these jobs
			' are kept or dropped after enrichment by comparing PercentGone with 100 and with
			' RunHoursAlert.
			strSQLcommand = "SELECT * FROM MAJobs WHERE MAJ_PeriodType='H' AND MAJ_IsDeleted='False' AND MAJ_IsActive='True'"

			strSQL = strSQLcommand & strComponentItemStamp & strSelectedCriticalEquipmentNumber & strIncharged & strJobType & strCriticalEquipment & strJobNumber & strDeviceTitle & " ORDER BY MAJ_DeviceTitle ASC, MAJ_DueRunHours ASC"
			' The new command reuses cnSQL, which the first pass closed on either path, and
			' receives its own copy of every filter parameter; no date parameters are needed
			' because this text has no date clause.
			cmdSQL = New SqlCommand(strSQL, cnSQL)

			If Component.IsFound Then
				cmdSQL.Parameters.AddWithValue("@MAJ_ComponentItemStamp", Component.ItemStamp)
				For i = 0 To ComponentsList.Count - 1
					cmdSQL.Parameters.AddWithValue("@MAJ_ComponentItemStamp" & i.ToString, ComponentsList(i).ItemStamp)
				Next
			End If

			cmdSQL.Parameters.AddWithValue("@MAJ_SelectedCriticalEquipmentNumber", "%" & SelectedCriticalEquipmentNumber & "%")

			For i = 0 To SelectedUsers.Count - 1
				cmdSQL.Parameters.AddWithValue("@MAJ_Incharged" & i.ToString, SelectedUsers.Item(i).ToString)
			Next

			For i = 0 To SelectedDevices.Count - 1
				cmdSQL.Parameters.AddWithValue("@MAJ_DeviceTitle" & i.ToString, SelectedDevices.Item(i).ToString)
			Next

			For i = 0 To SelectedJobsNumbers.Count - 1
				cmdSQL.Parameters.AddWithValue("@MAJ_JobNumber" & i.ToString, SelectedJobsNumbers.Item(i).ToString)
			Next

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				Do While rdrSQL.Read
					myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

					With myJob
						.ItemStamp = rdrSQL("MAJ_ItemStamp").ToString
						.IsDeleted = CBool(rdrSQL("MAJ_IsDeleted"))
						.IsActive = CBool(rdrSQL("MAJ_IsActive"))
						.IsReported = CBool(rdrSQL("MAJ_IsReported"))
						.IsCriticalEquipment = CBool(rdrSQL("MAJ_IsCriticalEquipment"))
						.IsConfirmRequired = CBool(rdrSQL("MAJ_IsConfirmRequired"))
						.Count = CInt(rdrSQL("MAJ_Count"))
						.JobNumber = rdrSQL("MAJ_JobNumber").ToString
						.JobTitle = rdrSQL("MAJ_JobTitle").ToString
						.JobType = rdrSQL("MAJ_JobType").ToString
						.SurveyNumber = rdrSQL("MAJ_SurveyNumber").ToString
						.CriticalEquipmentNumber = rdrSQL("MAJ_CriticalEquipmentNumber").ToString
						.ComponentItemStamp = rdrSQL("MAJ_ComponentItemStamp").ToString
						.LayoutItemStamp = rdrSQL("MAJ_LayoutItemStamp").ToString
						.Department = rdrSQL("MAJ_Department").ToString
						.Incharged = rdrSQL("MAJ_Incharged").ToString
						.ConfirmPosition = rdrSQL("MAJ_ConfirmPosition").ToString
						.Description = rdrSQL("MAJ_Description").ToString
						.Notes = rdrSQL("MAJ_Notes").ToString
						.PeriodType = rdrSQL("MAJ_PeriodType").ToString
						.Period = CInt(rdrSQL("MAJ_Period"))
						.DueDate = CDate(rdrSQL("MAJ_DueDate"))
						.DueRunHours = CInt(rdrSQL("MAJ_DueRunHours"))
						.AdvanceDiffer = CInt(rdrSQL("MAJ_AdvanceDiffer"))
						.RunHoursAlert = CInt(rdrSQL("MAJ_RunHoursAlert"))
						.AdvancedReportItemStamp = rdrSQL("MAJ_AdvancedReportItemStamp").ToString
						.MultireportMasterJob = rdrSQL("MAJ_MultireportMasterJob").ToString
						.APNCode = rdrSQL("MAJ_APNCode").ToString
						.APNUnit = rdrSQL("MAJ_APNUnit").ToString
						.APNRangeL = CSng(rdrSQL("MAJ_APNRangeL"))
						.APNRangeH = CSng(rdrSQL("MAJ_APNRangeH"))
						.APNLocation = rdrSQL("MAJ_APNLocation").ToString
						.APNNumber = rdrSQL("MAJ_APNNumber").ToString
						.APNFunction = rdrSQL("MAJ_APNFunction").ToString
						.DeviceTitle = rdrSQL("MAJ_DeviceTitle").ToString
						.IsDueWindow = CBool(rdrSQL("MAJ_IsDueWindow"))
						.DueWindowType = rdrSQL("MAJ_DueWindowType").ToString
						.DueWindowValue = CInt(rdrSQL("MAJ_DueWindowValue"))
						.DueWindowDate = CDate(rdrSQL("MAJ_DueWindowDate"))
						.IsWeekDayReportingExempted = CBool(rdrSQL("MAJ_IsWeekDayReportingExempted"))
						.MondayExempted = CBool(rdrSQL("MAJ_MondayExempted"))
						.TuesdayExempted = CBool(rdrSQL("MAJ_TuesdayExempted"))
						.WednesdayExempted = CBool(rdrSQL("MAJ_WednesdayExempted"))
						.ThursdayExempted = CBool(rdrSQL("MAJ_ThursdayExempted"))
						.FridayExempted = CBool(rdrSQL("MAJ_FridayExempted"))
						.SaturdayExempted = CBool(rdrSQL("MAJ_SaturdayExempted"))
						.SundayExempted = CBool(rdrSQL("MAJ_SundayExempted"))
						procGetComponentDataByItemStamp()
						GetLayoutDataByItemStamp(.LayoutItemStamp)
						procGetLastReportData()
						If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
						SetDueDatesHours()
					End With

					Select Case I
						Case 0
							Me.Add(myJob)
						Case 1
							If myJob.PercentGone >= 100 Then Me.Add(myJob)
						Case 10
							If myJob.PercentGone < 100 And myJob.PercentGone >= myJob.RunHoursAlert Then Me.Add(myJob)
						Case 11
							If myJob.PercentGone >= myJob.RunHoursAlert Then Me.Add(myJob)
						Case 101
							If myJob.PercentGone >= 100 Then Me.Add(myJob)
						Case 110
							If myJob.PercentGone < 100 And myJob.PercentGone >= myJob.RunHoursAlert Then Me.Add(myJob)
						Case 111
							If myJob.PercentGone >= myJob.RunHoursAlert Then Me.Add(myJob)
						Case 100
					End Select
				Loop
				rdrSQL.Close()
				cnSQL.Close()

			Catch ex As Exception
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub
	''' <summary>
	''' Loads the active, non-deleted jobs of one component whose job number begins with S, the same
	''' prefix the dashboard type filter uses for "Survey", ordered by job number.
	''' </summary>
	Public Sub New(ByVal WithoutSurveyJobs As Boolean, ByVal ComponentItemStamp As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
		If ComponentItemStamp <> "" And DatabaseConnectionString <> "" And VesselsConnectionString <> "" Then
			Dim cnSQL As New SqlConnection(DatabaseConnectionString)
			Dim strSQL As String = "SELECT * FROM MAJobs WHERE MAJ_IsDeleted='False' AND MAJ_IsActive='True' AND MAJ_ComponentItemStamp=@MAJ_ComponentItemStamp AND MAJ_JobNumber LIKE 'S%' ORDER BY MAJ_JobNumber ASC"
			Dim cmdSQL As New SqlCommand(strSQL, cnSQL)
			cmdSQL.Parameters.AddWithValue("@MAJ_ComponentItemStamp", ComponentItemStamp)

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				Do While rdrSQL.Read
					myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

					With myJob
						.ItemStamp = rdrSQL("MAJ_ItemStamp").ToString
						.IsDeleted = CBool(rdrSQL("MAJ_IsDeleted"))
						.IsActive = CBool(rdrSQL("MAJ_IsActive"))
						.IsReported = CBool(rdrSQL("MAJ_IsReported"))
						.IsCriticalEquipment = CBool(rdrSQL("MAJ_IsCriticalEquipment"))
						.IsConfirmRequired = CBool(rdrSQL("MAJ_IsConfirmRequired"))
						.Count = CInt(rdrSQL("MAJ_Count"))
						.JobNumber = rdrSQL("MAJ_JobNumber").ToString
						.JobTitle = rdrSQL("MAJ_JobTitle").ToString
						.JobType = rdrSQL("MAJ_JobType").ToString
						.SurveyNumber = rdrSQL("MAJ_SurveyNumber").ToString
						.CriticalEquipmentNumber = rdrSQL("MAJ_CriticalEquipmentNumber").ToString
						.ComponentItemStamp = rdrSQL("MAJ_ComponentItemStamp").ToString
						.LayoutItemStamp = rdrSQL("MAJ_LayoutItemStamp").ToString
						.Department = rdrSQL("MAJ_Department").ToString
						.Incharged = rdrSQL("MAJ_Incharged").ToString
						.ConfirmPosition = rdrSQL("MAJ_ConfirmPosition").ToString
						.Description = rdrSQL("MAJ_Description").ToString
						.Notes = rdrSQL("MAJ_Notes").ToString
						.PeriodType = rdrSQL("MAJ_PeriodType").ToString
						.Period = CInt(rdrSQL("MAJ_Period"))
						.DueDate = CDate(rdrSQL("MAJ_DueDate"))
						.DueRunHours = CInt(rdrSQL("MAJ_DueRunHours"))
						.AdvanceDiffer = CInt(rdrSQL("MAJ_AdvanceDiffer"))
						.RunHoursAlert = CInt(rdrSQL("MAJ_RunHoursAlert"))
						.AdvancedReportItemStamp = rdrSQL("MAJ_AdvancedReportItemStamp").ToString
						.MultireportMasterJob = rdrSQL("MAJ_MultireportMasterJob").ToString
						.APNCode = rdrSQL("MAJ_APNCode").ToString
						.APNUnit = rdrSQL("MAJ_APNUnit").ToString
						.APNRangeL = CSng(rdrSQL("MAJ_APNRangeL"))
						.APNRangeH = CSng(rdrSQL("MAJ_APNRangeH"))
						.APNLocation = rdrSQL("MAJ_APNLocation").ToString
						.APNNumber = rdrSQL("MAJ_APNNumber").ToString
						.APNFunction = rdrSQL("MAJ_APNFunction").ToString
						.DeviceTitle = rdrSQL("MAJ_DeviceTitle").ToString
						.IsDueWindow = CBool(rdrSQL("MAJ_IsDueWindow"))
						.DueWindowType = rdrSQL("MAJ_DueWindowType").ToString
						.DueWindowValue = CInt(rdrSQL("MAJ_DueWindowValue"))
						.DueWindowDate = CDate(rdrSQL("MAJ_DueWindowDate"))
						.IsWeekDayReportingExempted = CBool(rdrSQL("MAJ_IsWeekDayReportingExempted"))
						.MondayExempted = CBool(rdrSQL("MAJ_MondayExempted"))
						.TuesdayExempted = CBool(rdrSQL("MAJ_TuesdayExempted"))
						.WednesdayExempted = CBool(rdrSQL("MAJ_WednesdayExempted"))
						.ThursdayExempted = CBool(rdrSQL("MAJ_ThursdayExempted"))
						.FridayExempted = CBool(rdrSQL("MAJ_FridayExempted"))
						.SaturdayExempted = CBool(rdrSQL("MAJ_SaturdayExempted"))
						.SundayExempted = CBool(rdrSQL("MAJ_SundayExempted"))
						procGetComponentDataByItemStamp()
						GetLayoutDataByItemStamp(.LayoutItemStamp)
						procGetLastReportData()
						If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
						SetDueDatesHours()
					End With

					Me.Add(myJob)
				Loop
				rdrSQL.Close()
				cnSQL.Close()

			Catch ex As Exception
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub
	''' <summary>
	''' Builds a list from optional filters on non-deleted jobs: NotActiveJobs keeps only inactive
	''' jobs, RescheduledJobs keeps jobs with a nonzero AdvanceDiffer, and SelectedPositions
	''' restricts the in-charge position. With both flags False and no positions, the list holds
	''' every non-deleted job.
	''' </summary>
	Public Sub New(ByVal NotActiveJobs As Boolean, ByVal RescheduledJobs As Boolean, ByVal SelectedPositions As ArrayList, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
		If DatabaseConnectionString <> "" And VesselsConnectionString <> "" Then
			Dim cnSQL As New SqlConnection(DatabaseConnectionString)
			' Starts with only the deleted filter so that each optional term can be appended
			' beginning with AND.
			Dim strSQL As String = "SELECT * FROM MAJobs WHERE MAJ_IsDeleted='False'"
			Dim strActiveJob As String = " AND MAJ_IsActive='False'"
			Dim strRescheduledJob As String = " AND MAJ_AdvanceDiffer<>0"
			Dim strIncharged As String = ""

			If NotActiveJobs = True Then strSQL += strActiveJob
			If RescheduledJobs = True Then strSQL += strRescheduledJob

			' Two positions produce AND (MAJ_Incharged=@MAJ_Incharged0 OR
			' MAJ_Incharged=@MAJ_Incharged1); the parameter loop below binds the same indexes.
			If SelectedPositions.Count <> 0 Then
				Dim FirstAdded As Boolean = True
				strIncharged = " AND ("

				For i = 0 To SelectedPositions.Count - 1
					If FirstAdded = True Then
						strIncharged += "MAJ_Incharged=@MAJ_Incharged" & i.ToString
						FirstAdded = False
					Else
						strIncharged += " OR MAJ_Incharged=@MAJ_Incharged" & i.ToString
					End If
				Next
				strIncharged += ")"
				strSQL += strIncharged
			End If

			strSQL += " ORDER BY MAJ_JobNumber ASC"

			Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

			' Bound with the indexes used in the text, so @MAJ_Incharged0 receives the first
			' position in the list.
			For i = 0 To SelectedPositions.Count - 1
				cmdSQL.Parameters.AddWithValue("@MAJ_Incharged" & i.ToString, SelectedPositions.Item(i).ToString)
			Next

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				Do While rdrSQL.Read
					myJob = New clsMAJob(DatabaseConnectionString, VesselsConnectionString, False, False)

					With myJob
						.ItemStamp = rdrSQL("MAJ_ItemStamp").ToString
						.IsDeleted = CBool(rdrSQL("MAJ_IsDeleted"))
						.IsActive = CBool(rdrSQL("MAJ_IsActive"))
						.IsReported = CBool(rdrSQL("MAJ_IsReported"))
						.IsCriticalEquipment = CBool(rdrSQL("MAJ_IsCriticalEquipment"))
						.IsConfirmRequired = CBool(rdrSQL("MAJ_IsConfirmRequired"))
						.Count = CInt(rdrSQL("MAJ_Count"))
						.JobNumber = rdrSQL("MAJ_JobNumber").ToString
						.JobTitle = rdrSQL("MAJ_JobTitle").ToString
						.JobType = rdrSQL("MAJ_JobType").ToString
						.SurveyNumber = rdrSQL("MAJ_SurveyNumber").ToString
						.CriticalEquipmentNumber = rdrSQL("MAJ_CriticalEquipmentNumber").ToString
						.ComponentItemStamp = rdrSQL("MAJ_ComponentItemStamp").ToString
						.LayoutItemStamp = rdrSQL("MAJ_LayoutItemStamp").ToString
						.Department = rdrSQL("MAJ_Department").ToString
						.Incharged = rdrSQL("MAJ_Incharged").ToString
						.ConfirmPosition = rdrSQL("MAJ_ConfirmPosition").ToString
						.Description = rdrSQL("MAJ_Description").ToString
						.Notes = rdrSQL("MAJ_Notes").ToString
						.PeriodType = rdrSQL("MAJ_PeriodType").ToString
						.Period = CInt(rdrSQL("MAJ_Period"))
						.DueDate = CDate(rdrSQL("MAJ_DueDate"))
						.DueRunHours = CInt(rdrSQL("MAJ_DueRunHours"))
						.AdvanceDiffer = CInt(rdrSQL("MAJ_AdvanceDiffer"))
						.RunHoursAlert = CInt(rdrSQL("MAJ_RunHoursAlert"))
						.AdvancedReportItemStamp = rdrSQL("MAJ_AdvancedReportItemStamp").ToString
						.MultireportMasterJob = rdrSQL("MAJ_MultireportMasterJob").ToString
						.APNCode = rdrSQL("MAJ_APNCode").ToString
						.APNUnit = rdrSQL("MAJ_APNUnit").ToString
						.APNRangeL = CSng(rdrSQL("MAJ_APNRangeL"))
						.APNRangeH = CSng(rdrSQL("MAJ_APNRangeH"))
						.APNLocation = rdrSQL("MAJ_APNLocation").ToString
						.APNNumber = rdrSQL("MAJ_APNNumber").ToString
						.APNFunction = rdrSQL("MAJ_APNFunction").ToString
						.DeviceTitle = rdrSQL("MAJ_DeviceTitle").ToString
						.IsDueWindow = CBool(rdrSQL("MAJ_IsDueWindow"))
						.DueWindowType = rdrSQL("MAJ_DueWindowType").ToString
						.DueWindowValue = CInt(rdrSQL("MAJ_DueWindowValue"))
						.DueWindowDate = CDate(rdrSQL("MAJ_DueWindowDate"))
						.IsWeekDayReportingExempted = CBool(rdrSQL("MAJ_IsWeekDayReportingExempted"))
						.MondayExempted = CBool(rdrSQL("MAJ_MondayExempted"))
						.TuesdayExempted = CBool(rdrSQL("MAJ_TuesdayExempted"))
						.WednesdayExempted = CBool(rdrSQL("MAJ_WednesdayExempted"))
						.ThursdayExempted = CBool(rdrSQL("MAJ_ThursdayExempted"))
						.FridayExempted = CBool(rdrSQL("MAJ_FridayExempted"))
						.SaturdayExempted = CBool(rdrSQL("MAJ_SaturdayExempted"))
						.SundayExempted = CBool(rdrSQL("MAJ_SundayExempted"))
						procGetComponentDataByItemStamp()
						GetLayoutDataByItemStamp(.LayoutItemStamp)
						procGetLastReportData()
						If .AdvancedReportItemStamp <> "" And .AdvancedReportTitle = "" Then procGetAdvancedReportDataByItemStamp()
						SetDueDatesHours()
					End With

					Me.Add(myJob)
				Loop
				rdrSQL.Close()
				cnSQL.Close()

			Catch ex As Exception
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub

	''' <summary>
	''' This is a substring search over job number, title, survey and critical equipment numbers,
	''' department, in-charge, device, description and notes. It queries MAJobs through
	''' VesselConnectionString and returns job numbers only. A failure shows a message and returns
	''' what was collected so far.
	''' </summary>
	Public Function Find(ByVal StringToFind As String, ByVal VesselConnectionString As String) As ArrayList
		Dim strFound As New ArrayList

		If VesselConnectionString <> "" Then
			Dim cnSQL As New SqlConnection(VesselConnectionString)
			Dim strSQL As String = "SELECT MAJ_ItemStamp, MAJ_JobNumber FROM MAJobs WHERE (MAJ_JobNumber LIKE @Description OR MAJ_JobTitle LIKE @Description OR MAJ_SurveyNumber LIKE @Description OR MAJ_CriticalEquipmentNumber LIKE @Description OR MAJ_Department LIKE @Description OR MAJ_Incharged LIKE @Description OR MAJ_DeviceTitle LIKE @Description OR MAJ_Description LIKE @Description OR MAJ_Notes LIKE @Description) AND MAJ_IsDeleted='False' ORDER BY MAJ_JobNumber ASC"
			Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

			' The search text is wrapped in %, so it matches anywhere inside a column; % or _
			' typed by the user act as LIKE wildcards, not literal characters. An empty search
			' string gives %% and matches every non-deleted job with a non-NULL value in any
			' searched column.
			cmdSQL.Parameters.AddWithValue("@Description", "%" & StringToFind & "%")

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				Do While rdrSQL.Read
					' Rows with a NULL stamp or number are skipped, so the result can be shorter
					' than the row count; the stamp is read only for this test.
					If Not rdrSQL("MAJ_ItemStamp") Is System.DBNull.Value And Not rdrSQL("MAJ_JobNumber") Is System.DBNull.Value Then
						strFound.Add(rdrSQL("MAJ_JobNumber").ToString)
					End If
				Loop
				rdrSQL.Close()
				cnSQL.Close()
			Catch ex As Exception
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobList", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
		' Returns an empty ArrayList, never Nothing, when the connection string is empty or
		' nothing matched.
		Return strFound
	End Function
	''' <summary>
	''' Fills the component columns of myJob from MAComponents using the job's own connection
	''' string. A stamp with no matching row, or an empty stamp, resets them to empty text and zero
	''' run hours; an empty connection string leaves them as they were. ActualRunHours set here is
	''' what PercentGone measures run-hour jobs against.
	''' </summary>
	Private Sub procGetComponentDataByItemStamp()
		If myJob.ComponentItemStamp <> "" Then
			If myJob.ConnectionString <> "" Then
				Dim cnSQL As New SqlConnection(myJob.ConnectionString)
				Dim strSQL As String = "SELECT MAC_ComponentNumber, MAC_ComponentTitleUni, MAC_ComponentTitleEng, MAC_Remarks, MAC_RunHours FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
				Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

				cmdSQL.Parameters.AddWithValue("@MAC_ItemStamp", myJob.ComponentItemStamp)

				Try
					cnSQL.Open()
					Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
					If rdrSQL.Read Then
						With myJob
							.ComponentNumber = rdrSQL("MAC_ComponentNumber").ToString
							.ComponentTitle = rdrSQL("MAC_ComponentTitleUni").ToString
							.ComponentTitleEng = rdrSQL("MAC_ComponentTitleEng").ToString
							.ComponentRemarks = rdrSQL("MAC_Remarks").ToString
							' CInt throws on a NULL MAC_RunHours; the Catch then shows a message
							' and the job keeps the component text already assigned. The exception
							' does not reach the constructor, so the job is still added.
							.ActualRunHours = CInt(rdrSQL("MAC_RunHours"))
						End With
						rdrSQL.Close()
						cnSQL.Close()
					Else
						With myJob
							.ComponentNumber = ""
							.ComponentTitle = ""
							.ComponentTitleEng = ""
							.ComponentRemarks = ""
							.ActualRunHours = 0
						End With
						rdrSQL.Close()
						cnSQL.Close()
					End If
				Catch ex As Exception
					cnSQL.Close()
					DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "procGetComponentDataByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
				End Try
			End If
		Else
			With myJob
				.ComponentNumber = ""
				.ComponentTitle = ""
				.ComponentTitleEng = ""
				.ComponentRemarks = ""
				.ActualRunHours = 0
			End With
		End If
	End Sub
	''' <summary>
	''' Sets IsReported and the last-report point from the newest non-archived row in MALogReports
	''' for this job number, reading only the first row of the descending order. With no report, it
	''' works backwards from the stored due values so that SetDueDatesHours reproduces them.
	''' </summary>
	Private Sub procGetLastReportData()
		If myJob.ConnectionString <> "" Then
			Dim cnSQL As New SqlConnection(myJob.ConnectionString)
			' Archived reports are ignored, so archiving the newest report makes the one before it
			' count as the last.
			Dim strSQL As String = "SELECT MAR_DateTime, MAR_RunHours FROM MALogReports WHERE MAR_JobNumber=@MAR_JobNumber AND MAR_IsArchive='False' ORDER BY MAR_DateTime DESC"
			Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

			cmdSQL.Parameters.AddWithValue("@MAR_JobNumber", myJob.JobNumber)

			Try
				cnSQL.Open()
				Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
				If rdrSQL.Read Then
					With myJob
						' A NULL report date is taken as today and NULL run hours as zero, so a
						' reported job always leaves here with both last-report values set.
						If rdrSQL("MAR_DateTime") Is System.DBNull.Value Then
							.LastReportDate = Date.Today
						Else
							.LastReportDate = CDate(rdrSQL("MAR_DateTime"))
						End If

						If rdrSQL("MAR_RunHours") Is System.DBNull.Value Then
							.LastReportRunHours = 0
						Else
							.LastReportRunHours = CInt(rdrSQL("MAR_RunHours"))
						End If

						' Uses DatePart's defaults: weeks start on Sunday and week 1 is the one
						' containing the first of January.
						.LastReportWeekNumber = DatePart(DateInterval.WeekOfYear, .LastReportDate)
						' Overrides the MAJ_IsReported value read from the job row: any
						' non-archived report makes the job reported.
						.IsReported = True
					End With

					rdrSQL.Close()
				Else
					With myJob
						.IsReported = False
						' Back-computes the previous report from the stored due date. Example:
						' PeriodType "W", Period 2, AdvanceDiffer 3 gives LastReportDate = DueDate
						' minus 17 days, and SetDueDatesHours later adds 14 and 3 back to land on
						' the same DueDate. For "H", DueRunHours 5000, Period 500 and
						' AdvanceDiffer 0 give LastReportRunHours 4500.
						Select Case .PeriodType
							Case "H"
								.LastReportRunHours = .DueRunHours - .Period - .AdvanceDiffer
							Case "D"
								.LastReportDate = .DueDate.AddDays(-.Period).AddDays(-.AdvanceDiffer)
								' SetDueDatesHours replaces this window date whenever IsDueWindow
								' is False or the window type is D, W, M or Y, so the value set
								' here survives only for other window types.
								.DueWindowDate = .DueDate.AddDays(.DueWindowValue).AddDays(.AdvanceDiffer)
							Case "W"
								.LastReportDate = .DueDate.AddDays(-.Period * 7).AddDays(-.AdvanceDiffer)
								.DueWindowDate = .DueDate.AddDays(.DueWindowValue * 7).AddDays(.AdvanceDiffer)
							Case "M"
								.LastReportDate = .DueDate.AddDays(-.Period * 30).AddDays(-.AdvanceDiffer)
								.DueWindowDate = .DueDate.AddDays(.DueWindowValue * 30).AddDays(.AdvanceDiffer)
							Case "Y"
								.LastReportDate = .DueDate.AddDays(-.Period * 365).AddDays(-.AdvanceDiffer)
								.DueWindowDate = .DueDate.AddDays(.DueWindowValue * 365).AddDays(.AdvanceDiffer)
						End Select
					End With
					rdrSQL.Close()
				End If
				cnSQL.Close()
			Catch ex As Exception
				cnSQL.Close()
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub
	''' <summary>
	''' Fills AdvancedReportTitle and AdvancedReportFile from MAAdvancedReports. A missing row or an
	''' empty stamp clears both; an empty connection string leaves them untouched. It runs from
	''' GetLayoutDataByItemStamp after the layout sets the stamp, and from the constructors only
	''' when no title is present yet.
	''' </summary>
	Private Sub procGetAdvancedReportDataByItemStamp()
		If myJob.AdvancedReportItemStamp <> "" Then
			If myJob.ConnectionString <> "" Then
				Dim cnSQL As New SqlConnection(myJob.ConnectionString)
				Dim strSQL As String = "SELECT MAD_AdvancedReportTitle, MAD_AdvancedReportFile FROM MAAdvancedReports WHERE MAD_ItemStamp=@MAD_ItemStamp"
				Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

				cmdSQL.Parameters.AddWithValue("@MAD_ItemStamp", myJob.AdvancedReportItemStamp)

				Try
					cnSQL.Open()
					Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
					If rdrSQL.Read Then
						With myJob
							.AdvancedReportTitle = rdrSQL("MAD_AdvancedReportTitle").ToString
							.AdvancedReportFile = rdrSQL("MAD_AdvancedReportFile").ToString
						End With
						rdrSQL.Close()
					Else
						With myJob
							.AdvancedReportTitle = ""
							.AdvancedReportFile = ""
						End With
						rdrSQL.Close()
					End If
					cnSQL.Close()
				Catch ex As Exception
					cnSQL.Close()
					DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "procGetAdvancedReportDataByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
				End Try
			End If
		Else
			With myJob
				.AdvancedReportTitle = ""
				.AdvancedReportFile = ""
			End With
		End If
	End Sub
	''' <summary>
	''' Applies a layout as a template to myJob. When the MALayouts row exists, its description,
	''' department, in-charge, period, alert, advanced report, APN code and due-window settings
	''' overwrite the values read from MAJobs, and the advanced report is loaded for the new stamp.
	''' When no row exists, only LayoutNumber and LayoutTitle are cleared and the job keeps its own
	''' values.
	''' </summary>
	Public Sub GetLayoutDataByItemStamp(ByVal LayoutItemStamp As String)
		If LayoutItemStamp <> "" Then
			' Stored on the job first because the query parameter below reads the stamp from
			' myJob.
			myJob.LayoutItemStamp = LayoutItemStamp

			If myJob.ConnectionString <> "" Then
				Dim cnSQL As New SqlConnection(myJob.ConnectionString)
				Dim strSQL As String = "SELECT * FROM MALayouts WHERE MAY_ItemStamp=@MAY_ItemStamp"
				Dim cmdSQL As New SqlCommand(strSQL, cnSQL)

				cmdSQL.Parameters.AddWithValue("@MAY_ItemStamp", myJob.LayoutItemStamp)

				Try
					cnSQL.Open()
					Dim rdrSQL As SqlDataReader = cmdSQL.ExecuteReader
					If rdrSQL.Read Then
						With myJob
							.LayoutNumber = rdrSQL("MAY_LayoutCodeName").ToString
							.LayoutTitle = rdrSQL("MAY_LayoutTitle").ToString
							.Description = rdrSQL("MAY_Description").ToString
							.Department = rdrSQL("MAY_Department").ToString
							.Incharged = rdrSQL("MAY_Incharged").ToString
							.PeriodType = rdrSQL("MAY_PeriodType").ToString
							' A NULL in MAY_Period, MAY_RunHoursAlert, MAY_IsDueWindow or
							' MAY_DueWindowValue throws here; fields assigned before it keep the
							' layout values and the rest keep the job's own.
							.Period = CInt(rdrSQL("MAY_Period"))
							.RunHoursAlert = CInt(rdrSQL("MAY_RunHoursAlert"))
							.AdvancedReportItemStamp = rdrSQL("MAY_AdvancedReportItemStamp").ToString
							.APNCode = rdrSQL("MAY_APNCode").ToString
							.IsDueWindow = CBool(rdrSQL("MAY_IsDueWindow"))
							.DueWindowType = rdrSQL("MAY_DueWindowType").ToString
							.DueWindowValue = CInt(rdrSQL("MAY_DueWindowValue"))
							' Called inside the With block so the layout's AdvancedReportItemStamp
							' is the one looked up; it opens its own connection while this reader
							' is still open.
							procGetAdvancedReportDataByItemStamp()
						End With
						rdrSQL.Close()
					Else
						With myJob
							.LayoutNumber = ""
							.LayoutTitle = ""
						End With
						rdrSQL.Close()
					End If
					cnSQL.Close()
				Catch ex As Exception
					cnSQL.Close()
					DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "GetLayoutDataByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
				End Try
			End If
		Else
			With myJob
				.LayoutNumber = ""
				.LayoutTitle = ""
			End With
		End If
	End Sub
	''' <summary>
	''' Derives the next due point, the window start and PercentGone for myJob from the last-report
	''' values. D, W, M and Y periods convert to 1, 7, 30 and 365 days, and AdvanceDiffer is added
	''' in days, or in hours for "H". A PeriodType outside those five changes neither the due values
	''' nor PercentGone.
	''' </summary>
	Public Sub SetDueDatesHours()
		With myJob

			' Both branches apply the same formula; for an unreported job the last-report values
			' were back-computed from the stored due date, so the result matches it before any
			' weekday shift. Example: a reported "M" job with Period 3 and AdvanceDiffer 0 gets
			' DueDate = LastReportDate plus 90 days.
			If .IsReported Then ' Job is Reported
				Select Case .PeriodType
					Case "H"
						.DueRunHours = .LastReportRunHours + .Period + .AdvanceDiffer
					Case "D"
						.DueDate = .LastReportDate.AddDays(.Period).AddDays(.AdvanceDiffer)
					Case "W"
						.DueDate = .LastReportDate.AddDays(.Period * 7).AddDays(.AdvanceDiffer)
					Case "M"
						.DueDate = .LastReportDate.AddDays(.Period * 30).AddDays(.AdvanceDiffer)
					Case "Y"
						.DueDate = .LastReportDate.AddDays(.Period * 365).AddDays(.AdvanceDiffer)
				End Select

				' Moves DueDate forward one day at a time until it lands on a day that is not
				' exempted. The loop makes at most seven moves, so if all seven days are exempted,
				' DueDate ends exactly one week later.
				If .IsWeekDayReportingExempted Then
					If IsExemptedWeekDay(.DueDate) = True Then
						Dim i As Integer = 0
						Do
							.DueDate = .DueDate.AddDays(1)
							If IsExemptedWeekDay(.DueDate) = False Then Exit Do
							i += 1
						Loop Until i > 6
					End If
				End If

			Else ' Job is not Reported
				Select Case .PeriodType
					Case "H"
						.DueRunHours = .LastReportRunHours + .Period + .AdvanceDiffer
					Case "D"
						.DueDate = .LastReportDate.AddDays(.Period).AddDays(.AdvanceDiffer)
					Case "W"
						.DueDate = .LastReportDate.AddDays(.Period * 7).AddDays(.AdvanceDiffer)
					Case "M"
						.DueDate = .LastReportDate.AddDays(.Period * 30).AddDays(.AdvanceDiffer)
					Case "Y"
						.DueDate = .LastReportDate.AddDays(.Period * 365).AddDays(.AdvanceDiffer)
				End Select

				If .IsWeekDayReportingExempted Then
					If IsExemptedWeekDay(.DueDate) = True Then
						Dim i As Integer = 0
						Do
							.DueDate = .DueDate.AddDays(1)
							If IsExemptedWeekDay(.DueDate) = False Then Exit Do
							i += 1
						Loop Until i > 6
					End If
				End If
			End If

			' The window start is counted back from the final DueDate: DueWindowType "D" with
			' DueWindowValue 3 opens the window three days before it. Type "H" keeps whatever
			' DueWindowDate the job already has.
			If .IsDueWindow Then
				Select Case .DueWindowType
					Case "H"
					Case "D"
						.DueWindowDate = .DueDate.AddDays(-.DueWindowValue)
					Case "W"
						.DueWindowDate = .DueDate.AddDays(-.DueWindowValue * 7)
					Case "M"
						.DueWindowDate = .DueDate.AddDays(-.DueWindowValue * 30)
					Case "Y"
						.DueWindowDate = .DueDate.AddDays(-.DueWindowValue * 365)
				End Select

				' This shift runs after DueWindowDate is computed, so any day it adds moves
				' DueDate without moving the window start. The earlier shift already left DueDate
				' on a non-exempt day unless every weekday is exempted.
				If .IsWeekDayReportingExempted Then
					If IsExemptedWeekDay(.DueDate) = True Then
						Dim i As Integer = 0
						Do
							.DueDate = .DueDate.AddDays(1)
							If IsExemptedWeekDay(.DueDate) = False Then Exit Do
							i += 1
						Loop Until i > 6
					End If
				End If
			Else
				' Without a due window, the window collapses onto the due date, so a test of today
				' between window and due date matches only that day.
				.DueWindowDate = .DueDate
			End If

			' PercentGone is elapsed over allowed, times 100, rounded by Math.Round's default
			' banker's rounding. Example: an "H" job with LastReportRunHours 4500, ActualRunHours
			' 4800 and Period 500 gives 60; an "M" job with Period 3 reported 45 days ago gives
			' 50. It passes 100 once the due point is past, which the overdue filter tests, and a
			' zero divisor yields 0.
			Select Case .PeriodType ' Calculating Percent Gone
				Case "H"
					If .Period + .AdvanceDiffer <> 0 Then
						' ActualRunHours comes from the component lookup; with no component it is
						' zero, and the result is negative whenever LastReportRunHours is
						' positive.
						.PercentGone = CInt(Math.Round((.ActualRunHours - .LastReportRunHours) / (.Period + .AdvanceDiffer) * 100, 0))
					Else
						.PercentGone = 0
					End If
				Case "D"
					If .Period + .AdvanceDiffer <> 0 Then
						' DateDiff with DateInterval.Day counts calendar-day boundaries from the
						' last report to today, so the report's time of day does not change the
						' result.
						.PercentGone = CInt(Math.Round(DateDiff(DateInterval.Day, .LastReportDate, Date.Today) / (.Period + .AdvanceDiffer) * 100, 0))
					Else
						.PercentGone = 0
					End If
				Case "W"
					If (.Period * 7) + .AdvanceDiffer <> 0 Then
						.PercentGone = CInt(Math.Round(DateDiff(DateInterval.Day, .LastReportDate, Date.Today) / ((.Period * 7) + .AdvanceDiffer) * 100, 0))
					Else
						.PercentGone = 0
					End If
				Case "M"
					If (.Period * 30) + .AdvanceDiffer <> 0 Then
						.PercentGone = CInt(Math.Round(DateDiff(DateInterval.Day, .LastReportDate, Date.Today) / ((.Period * 30) + .AdvanceDiffer) * 100, 0))
					Else
						.PercentGone = 0
					End If
				Case "Y"
					If (.Period * 365) + .AdvanceDiffer <> 0 Then
						.PercentGone = CInt(Math.Round(DateDiff(DateInterval.Day, .LastReportDate, Date.Today) / ((.Period * 365) + .AdvanceDiffer) * 100, 0))
					Else
						.PercentGone = 0
					End If
			End Select
		End With
	End Sub
	''' <summary>
	''' Reports whether the due date falls on a weekday the job exempts. The test reads
	''' myJob.DueDate; each call in this class passes that same value as nDueDate.
	''' </summary>
	Public Function IsExemptedWeekDay(ByVal nDueDate As Date) As Boolean
		IsExemptedWeekDay = False

		With myJob
			' DayOfWeek.ToString returns the enum name in English whatever the current culture, so
			' these comparisons do not depend on regional settings.
			If .DueDate.DayOfWeek.ToString = "Monday" And .MondayExempted = True Then IsExemptedWeekDay = True
			If .DueDate.DayOfWeek.ToString = "Tuesday" And .TuesdayExempted = True Then IsExemptedWeekDay = True
			If .DueDate.DayOfWeek.ToString = "Wednesday" And .WednesdayExempted = True Then IsExemptedWeekDay = True
			If .DueDate.DayOfWeek.ToString = "Thursday" And .ThursdayExempted = True Then IsExemptedWeekDay = True
			If .DueDate.DayOfWeek.ToString = "Friday" And .FridayExempted = True Then IsExemptedWeekDay = True
			If .DueDate.DayOfWeek.ToString = "Saturday" And .SaturdayExempted = True Then IsExemptedWeekDay = True
			If .DueDate.DayOfWeek.ToString = "Sunday" And .SundayExempted = True Then IsExemptedWeekDay = True
		End With
	End Function
	''' <summary>
	''' Translates each job's Incharged and ConfirmPosition from the Polish to the English position
	''' name using clsPositionList, saving through UpdateEditNoExport after each change. Only the
	''' first matching position is applied per field, a value with no match is left as it is, and a
	''' job can be saved twice, once per field.
	''' </summary>
	Public Sub ConvertInchargedToENG(ByVal VesselsConnectionString As String)
		Dim Positions As New clsPositionList(VesselsConnectionString)

		For i = 0 To Me.Count - 1
			For p = 0 To Positions.Count - 1
				If Me.Item(i).Incharged = Positions(p).PositionPolish Then
					Me.Item(i).Incharged = Positions(p).PositionEnglish
					Me.Item(i).UpdateEditNoExport(False, "", False, False, False)
					Exit For
				End If
			Next
			For p = 0 To Positions.Count - 1
				If Me.Item(i).ConfirmPosition = Positions(p).PositionPolish Then
					Me.Item(i).ConfirmPosition = Positions(p).PositionEnglish
					Me.Item(i).UpdateEditNoExport(False, "", False, False, False)
					Exit For
				End If
			Next
		Next
	End Sub
	''' <summary>
	''' Mirror of the English conversion: English names become Polish, with the same first-match
	''' rule and one save per changed field. Running both conversions in turn restores the original
	''' names only when each name appears once in the position list.
	''' </summary>
	Public Sub ConvertInchargedToPOL(ByVal VesselsConnectionString As String)
		Dim Positions As New clsPositionList(VesselsConnectionString)

		For i = 0 To Me.Count - 1
			For p = 0 To Positions.Count - 1
				If Me.Item(i).Incharged = Positions(p).PositionEnglish Then
					Me.Item(i).Incharged = Positions(p).PositionPolish
					Me.Item(i).UpdateEditNoExport(False, "", False, False, False)
					Exit For
				End If
			Next
			For p = 0 To Positions.Count - 1
				If Me.Item(i).ConfirmPosition = Positions(p).PositionEnglish Then
					Me.Item(i).ConfirmPosition = Positions(p).PositionPolish
					Me.Item(i).UpdateEditNoExport(False, "", False, False, False)
					Exit For
				End If
			Next
		Next
	End Sub

	' IDisposable
	Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
		If Not Me.disposedValue Then
		End If
		Me.disposedValue = True
	End Sub

	''' <summary>
	''' Calls Dispose(True) and then suppresses finalization; the class holds no open connection
	''' between calls, since each query closes its own.
	''' </summary>
	Public Overloads Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub

End Class
