' Repairs stored records for one vessel and returns a count built from the save results. The log
' report items whose user name is one of five codes get that code's fixed position. Log items of
' jobs flagged as critical equipment get the flag too. Work orders have English in-charge titles
' replaced by Polish ones, and empty departments filled from the in-charge title. Fuels whose CF
' is zero get a set value per fuel name. Each group is loaded from the vessel's connection
' strings, edited in memory and saved record by record through UpdateEdit.
Partial Public Class clsZALVINIA
	Implements IDisposable


	#Region "Solve Problems"
	''' <summary>
	''' The result is a running sum of the integers returned by the log item and work order
	''' UpdateEdit calls. Fuel saves at the end discard their return value, so they never change the
	''' total.
	''' </summary>
	Private Function funSolveProblems40(ByRef relVessel As clsVessel) As Integer
		' The result starts at zero, so the early exit below returns 0.
		funSolveProblems40 = 0

		Dim vessel As clsVessel = relVessel

		' With an empty database connection string, nothing is loaded or saved.
		If vessel.DatabaseConnectionString = "" Then Exit Function

		' Crew List
		' Change Department/Position -----------------------------------------
		' Find All Vessel Log Report Item Changed If Position is Missing.
		Dim LogReportItemList As New clsMALogReportItemList(vessel, True)
		' The five user-name checks test distinct strings, so any item matches at most one of them
		' and is saved at most once here.
		For i = 0 To LogReportItemList.Count - 1
			' An item by "1USA" with position "2 Mechanik" becomes "1 Mechanik" and is saved. An
			' item already holding "1 Mechanik" is skipped, so running this again saves nothing.
			If LogReportItemList(i).LogUserName = "1USA" AndAlso LogReportItemList(i).LogUserPosition <> "1 Mechanik" Then
				LogReportItemList(i).LogUserPosition = "1 Mechanik"
				funSolveProblems40 += LogReportItemList(i).UpdateEdit(False, "")
			End If
			If LogReportItemList(i).LogUserName = "2USB" AndAlso LogReportItemList(i).LogUserPosition <> "2 Mechanik" Then
				LogReportItemList(i).LogUserPosition = "2 Mechanik"
				funSolveProblems40 += LogReportItemList(i).UpdateEdit(False, "")
			End If
			' "SOUC", "SOUD" and "SOUE" all map to the same position.
			If LogReportItemList(i).LogUserName = "SOUC" AndAlso LogReportItemList(i).LogUserPosition <> "Oficer Ppoż BiHP" Then
				LogReportItemList(i).LogUserPosition = "Oficer Ppoż BiHP"
				funSolveProblems40 += LogReportItemList(i).UpdateEdit(False, "")
			End If
			If LogReportItemList(i).LogUserName = "SOUD" AndAlso LogReportItemList(i).LogUserPosition <> "Oficer Ppoż BiHP" Then
				LogReportItemList(i).LogUserPosition = "Oficer Ppoż BiHP"
				funSolveProblems40 += LogReportItemList(i).UpdateEdit(False, "")
			End If
			If LogReportItemList(i).LogUserName = "SOUE" AndAlso LogReportItemList(i).LogUserPosition <> "Oficer Ppoż BiHP" Then
				LogReportItemList(i).LogUserPosition = "Oficer Ppoż BiHP"
				funSolveProblems40 += LogReportItemList(i).UpdateEdit(False, "")
			End If
		Next

		' Find All MA Jobs
		' Find All MA Jobs Changed with CriticalEquipments ------------------------------------
		Dim JobList As New clsMAJobList(vessel.DatabaseConnectionString, vessel.VesselsConnectionString, False)
		' Only jobs flagged critical cause a further load: a fresh log item list filtered by that
		' job's number.
		For i = 0 To JobList.Count - 1
			If JobList(i).IsCriticalEquipment = True Then
				Dim LogItemList As New clsMALogReportItemList("", JobList(i).JobNumber, vessel, False)
				For x = 0 To LogItemList.Count - 1
					' The flag is only raised from False to True and never cleared, so items
					' already True are not saved again.
					If LogItemList(x).IsCriticalEquipment = False Then
						LogItemList(x).IsCriticalEquipment = True
						funSolveProblems40 += LogItemList(x).UpdateEdit(False, "")
					End If
				Next
			End If
		Next

		' Find All Work Orders
		Dim WorkOrderList As New clsWOWorkOrderHeaderList(vessel, True)
		For i = 0 To WorkOrderList.Count - 1
			' Titles not listed here, including titles already in Polish, fall through unchanged
			' and cause no save in this block.
			Select Case WorkOrderList(i).Incharged
				' An empty title is taken from the department. An empty or unlisted department
				' falls to Case Else and gets "Starszy Mechanik", so after this block an empty
				' title has been replaced.
				Case ""
					Select Case WorkOrderList(i).GeneralDepartment
						Case "Deck"
							WorkOrderList(i).Incharged = "Starszy Oficer"
						Case "Engine"
							WorkOrderList(i).Incharged = "Starszy Mechanik"
						Case "Electrician"
							WorkOrderList(i).Incharged = "1 Elektryk"
						Case "Hotel"
							WorkOrderList(i).Incharged = "Ochmistrz"
						Case Else
							WorkOrderList(i).Incharged = "Starszy Mechanik"
					End Select
					' A single save covers whichever department branch ran above.
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "Master"
					WorkOrderList(i).Incharged = "Kapitan"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "Ch. Engineer"
					WorkOrderList(i).Incharged = "Starszy Mechanik"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "1st Engineer"
					WorkOrderList(i).Incharged = "1 Mechanik"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "2nd Engineer"
					WorkOrderList(i).Incharged = "2 Mechanik"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "3rd Engineer"
					WorkOrderList(i).Incharged = "3 Mechanik"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "4th Engineer"
					WorkOrderList(i).Incharged = "4 Mechanik"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")

				Case "1st Electrician"
					WorkOrderList(i).Incharged = "1 Elektryk"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "2nd Electrician"
					WorkOrderList(i).Incharged = "2 Elektryk"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")

				Case "Ch. Officer"
					WorkOrderList(i).Incharged = "Starszy Oficer"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "2nd Officer"
					WorkOrderList(i).Incharged = "2 Oficer"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "3rd Officer"
					WorkOrderList(i).Incharged = "3 Oficer"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "Safety Officer"
					' "Safety Officer" and "Fire Officer" both collapse into the same Polish
					' title.
					WorkOrderList(i).Incharged = "Oficer Ppoż BiHP"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				Case "Fire Officer"
					WorkOrderList(i).Incharged = "Oficer Ppoż BiHP"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")

				Case "Purser"
					WorkOrderList(i).Incharged = "Ochmistrz"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")

				Case "Bosun"
					WorkOrderList(i).Incharged = "Bosman"
					funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
			End Select

			' This step reads the title as possibly rewritten above. An order with "Master" and no
			' department first becomes "Kapitan" and is saved. Here it then gets "Deck" and is
			' saved again, adding two UpdateEdit results for one order.
			If WorkOrderList(i).GeneralDepartment = "" Then
				' Only these Polish titles set a department. Any other title leaves the department
				' empty.
				Select Case WorkOrderList(i).Incharged
					Case "Kapitan"
						WorkOrderList(i).GeneralDepartment = "Deck"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
					Case "Starszy Mechanik"
						WorkOrderList(i).GeneralDepartment = "Engine"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")

					Case "1 Mechanik"
						WorkOrderList(i).GeneralDepartment = "Engine"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
					Case "2 Mechanik"
						WorkOrderList(i).GeneralDepartment = "Engine"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
					Case "3 Mechanik"
						WorkOrderList(i).GeneralDepartment = "Engine"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
					Case "4 Mechanik"
						WorkOrderList(i).GeneralDepartment = "Engine"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")

					Case "1 Elektryk"
						WorkOrderList(i).GeneralDepartment = "Electrician"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
					Case "2 Elektryk"
						WorkOrderList(i).GeneralDepartment = "Electrician"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")

					Case "Starszy Oficer"
						WorkOrderList(i).GeneralDepartment = "Deck"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
					Case "2 Oficer"
						WorkOrderList(i).GeneralDepartment = "Deck"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
					Case "3 Oficer"
						WorkOrderList(i).GeneralDepartment = "Deck"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
					Case "Oficer Ppoż BiHP"
						WorkOrderList(i).GeneralDepartment = "Deck"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")

					Case "Ochmistrz"
						WorkOrderList(i).GeneralDepartment = "Hotel"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")

					Case "Bosman"
						WorkOrderList(i).GeneralDepartment = "Deck"
						funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
				End Select
			End If

			If WorkOrderList(i).GeneralDepartment = "" And WorkOrderList(i).Incharged = "" Then
				WorkOrderList(i).Incharged = "Starszy Mechanik"
				WorkOrderList(i).GeneralDepartment = "Engine"
				' The number is set before UpdateEdit, so the same save stores it together with
				' the two fields assigned just above.
				WorkOrderList(i).SetWorkOrderNumber("Ship", "Engine", True)
				funSolveProblems40 += WorkOrderList(i).UpdateEdit(False, "")
			End If
		Next


		' Each fuel is reached through ElementAt(i).Value on FuelsCollection, and its own
		' UpdateEdit is called on that same object.
		Dim fuels As New clsFuels(vessel.DatabaseConnectionString)
		For i = 0 To fuels.FuelsCollection.Count - 1
			' The name must match one of these strings exactly. Fuels with other names are left
			' untouched.
			Select Case fuels.FuelsCollection.ElementAt(i).Value.FuelName
				Case "HSFO 380"
					' Only a CF of exactly 0 is filled. Any nonzero CF already stored is kept, so
					' repeated runs change nothing once a value is set.
					If fuels.FuelsCollection.ElementAt(i).Value.CF = 0 Then
						fuels.FuelsCollection.ElementAt(i).Value.CF = 3.1144F
						' The return value of this UpdateEdit is not used, so fuel changes are not
						' counted in the function's result.
						fuels.FuelsCollection.ElementAt(i).Value.UpdateEdit("", False, "")
					End If

				Case "LSFO 380"
					If fuels.FuelsCollection.ElementAt(i).Value.CF = 0 Then
						fuels.FuelsCollection.ElementAt(i).Value.CF = 3.1144F
						fuels.FuelsCollection.ElementAt(i).Value.UpdateEdit("", False, "")
					End If

				Case "HSFO 180"
					If fuels.FuelsCollection.ElementAt(i).Value.CF = 0 Then
						fuels.FuelsCollection.ElementAt(i).Value.CF = 3.1144F
						fuels.FuelsCollection.ElementAt(i).Value.UpdateEdit("", False, "")
					End If

				Case "LSFO 180"
					If fuels.FuelsCollection.ElementAt(i).Value.CF = 0 Then
						fuels.FuelsCollection.ElementAt(i).Value.CF = 3.1144F
						fuels.FuelsCollection.ElementAt(i).Value.UpdateEdit("", False, "")
					End If

				' "MDO", "MDO c/b" and "MGO" share one value, and the four 380/180 grades above
				' share another.
				Case "MDO"
					If fuels.FuelsCollection.ElementAt(i).Value.CF = 0 Then
						fuels.FuelsCollection.ElementAt(i).Value.CF = 3.206F
						fuels.FuelsCollection.ElementAt(i).Value.UpdateEdit("", False, "")
					End If

				Case "MDO c/b"
					If fuels.FuelsCollection.ElementAt(i).Value.CF = 0 Then
						fuels.FuelsCollection.ElementAt(i).Value.CF = 3.206F
						fuels.FuelsCollection.ElementAt(i).Value.UpdateEdit("", False, "")
					End If

				Case "MGO"
					If fuels.FuelsCollection.ElementAt(i).Value.CF = 0 Then
						fuels.FuelsCollection.ElementAt(i).Value.CF = 3.206F
						fuels.FuelsCollection.ElementAt(i).Value.UpdateEdit("", False, "")
					End If

				' "01LS 080" gets a value of its own, distinct from both groups above.
				Case "01LS 080"
					If fuels.FuelsCollection.ElementAt(i).Value.CF = 0 Then
						fuels.FuelsCollection.ElementAt(i).Value.CF = 3.151F
						fuels.FuelsCollection.ElementAt(i).Value.UpdateEdit("", False, "")
					End If
			End Select
		Next

	End Function

	#End Region

End Class
