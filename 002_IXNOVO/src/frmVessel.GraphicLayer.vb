' Builds and clears the daily report's on-screen layer inside the scrolDailyReport panel, and
' copies edits from that layer back into DailyReport. funLoadGraphicDR clears the panel, then
' stacks one header control and one item control per report item, ordered by each item's Count,
' and finally recalculates the aggregates. flagBottomLine is the shared running offset that places
' each new control below the one before it. procUpdateDR works in the other direction: it finds
' the header and item controls by their Tag, "DR" or "DRI", and writes their values into the
' report header and into the item collection, keyed by each control's item stamp.
Imports DevExpress.XtraSplashScreen
Imports IXNOVO.modCom
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors
Imports IXNOVO.modDR

Partial Public Class frmVessel
	Inherits DevExpress.XtraEditors.XtraForm

#Region "Declarations"

#End Region

#Region "Daily Report Procedures"

	''' <summary>
	''' Rebuilds the whole layer from DailyReport and returns whether the header was placed. Items
	''' are added only after the header, so their offsets start below it. When the header step
	''' fails, it returns False and leaves the panel empty.
	''' </summary>
	Private Function funLoadGraphicDR() As Boolean

		' The unload always returns False, so flagIsDRLoaded reads as not loaded until the header
		' step on the next line sets it again.
		flagIsDRLoaded = funUnloadGraphicLayer()
		flagIsDRLoaded = funLoadGraphicDRHeader()
		If flagIsDRLoaded Then
			If DailyReport.DRItems.DRItemsCollection.Count <> 0 Then
				' Load column with data ,so we can order DR items by time
				Dim tmpDRItemsTimeList As SortedList(Of Integer, String) = New SortedList(Of Integer, String)
				For tmpCounter As Integer = 0 To DailyReport.DRItems.DRItemsCollection.Count - 1
					tmpDRItemsTimeList.Add(
						DailyReport.DRItems.DRItemsCollection.ElementAt(tmpCounter).Value.Count,
						DailyReport.DRItems.DRItemsCollection.ElementAt(tmpCounter).Value.ItemStamp)
				Next
				' DR items load in cronological order
				For tmpCounter As Integer = 0 To tmpDRItemsTimeList.Count - 1
					' Only the last item in sorted order is flagged as the bottom one. With Counts
					' 1, 2, 3, the items counted 1 and 2 load with False and item 3 loads with
					' True. A single-item report marks its only item as the bottom.
					Select Case tmpCounter
						Case Is <> tmpDRItemsTimeList.Count - 1
							funLoadGraphicDRItem(DailyReport.DRItems.DRItemsCollection(tmpDRItemsTimeList.ElementAt(tmpCounter).Value), False)
						Case Is = tmpDRItemsTimeList.Count - 1
							funLoadGraphicDRItem(DailyReport.DRItems.DRItemsCollection(tmpDRItemsTimeList.ElementAt(tmpCounter).Value), True)
					End Select
				Next
			End If
			' Aggregates are recomputed after every item control exists, including when the report
			' has no items.
			procSetAgregateConsumptions()
			procAgregateGeneralOverview()
			Return True
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' The header helper returns its start offset plus its height, and that sum is added to the 10
	''' already held. So flagBottomLine ends 10 past the header's bottom edge: a header 150 high
	''' placed at 10 ends at 160, and flagBottomLine becomes 170.
	''' </summary>
	Private Function funLoadGraphicDRHeader() As Boolean
		flagBottomLine = 10

		If flagIsDREditied Then
			flagBottomLine += funNewGraphicDRHeader(flagBottomLine, True)
		Else
			flagBottomLine += funNewGraphicDRHeader(flagBottomLine, False)
		End If

		' The test passes when the header step added a positive amount to the starting 10.
		If flagBottomLine > 10 Then
			' The status bar shows the date as year-month-day, whatever the current culture.
			sbatitemDRDate.Text = DailyReport.DRHeader.DateDREnd.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
			sbatitemDRNumber.Text = DailyReport.DRHeader.Number
			Return True
		Else
			' These are the status bar placeholders shown when no header is placed; the unload
			' writes the same values.
			sbatitemDRDate.Text = "____-__-__"
			sbatitemDRNumber.Text = ""
			Return False
		End If

	End Function

	''' <summary>
	''' Places the item at flagBottomLine - 10, which removes the extra 10 left by the header step,
	''' so each item starts at the previous control's bottom edge. Example: a 300-high item placed
	''' at 160 moves flagBottomLine from 170 to 470, and the next item starts at 460. There is no
	''' Return statement, so the function yields the default False, which the caller ignores.
	''' </summary>
	Private Function funLoadGraphicDRItem(ByRef DRItem As clsDRItem, ByVal IsBottom As Boolean) As Boolean

		If flagIsDREditied Then
			flagBottomLine = flagBottomLine + funNewGraphicDRItem(DRItem, flagBottomLine - 10, True, IsBottom)
		Else
			flagBottomLine = flagBottomLine + funNewGraphicDRItem(DRItem, flagBottomLine - 10, False, IsBottom)
		End If
	End Function

	''' <summary>
	''' Removes and disposes every header and item control in the panel, then resets the offset and
	''' the status bar to the empty state. It always returns False.
	''' </summary>
	Private Function funUnloadGraphicLayer() As Boolean
		' The focused field leaves with its panel and is validated, with the controls that hold it (an editor holds its
		' text box), only once it has left the form, which its handlers (they read ParentForm) can't do; the report is
		' dropped, so no field of it validates on the way out.
		Dim tmpFocused As Control = If(scrolDailyReport.Contains(Me.ActiveControl), Me.ActiveControl, Nothing)
		' The form's ActiveControl stops at the outermost container that holds focus, such as a
		' user control. This loop follows each container's own ActiveControl down to the innermost
		' focused control.
		Do While TypeOf tmpFocused Is ContainerControl AndAlso CType(tmpFocused, ContainerControl).ActiveControl IsNot Nothing
			tmpFocused = CType(tmpFocused, ContainerControl).ActiveControl
		Loop
		' Walks back up the parent chain, turning validation off at each level. It stops at
		' scrolDailyReport, so the panel and the form outside it keep their own setting. When
		' focus is outside the panel, tmpFocused is Nothing and neither loop runs.
		Do While tmpFocused IsNot Nothing AndAlso tmpFocused IsNot scrolDailyReport
			tmpFocused.CausesValidation = False
			tmpFocused = tmpFocused.Parent
		Loop
		' The sweep over the panel's controls runs ten times. A tagged control that one pass
		' leaves behind while the collection changes is removed by a later pass.
		For tmpCNT As Integer = 0 To 9
			Dim tmpCTRL As Control
			Dim tmpDRH As ctrlDRHeader
			Dim tmpDRI As ctrlDRItem

			For Each tmpCTRL In scrolDailyReport.Controls
				If tmpCTRL.Tag Is "DR" Then
					tmpDRH = TryCast(tmpCTRL, ctrlDRHeader)
					scrolDailyReport.Controls.Remove(tmpDRH)
					tmpDRH.Dispose()
				End If
				If tmpCTRL.Tag Is "DRI" Then
					tmpDRI = TryCast(tmpCTRL, ctrlDRItem)
					scrolDailyReport.Controls.Remove(tmpDRI)
					tmpDRI.Dispose()
				End If
			Next

		Next
		scrolDailyReport.Refresh()
		' Putting the offset back to 10 makes the next load start at the top of the panel.
		flagBottomLine = 10
		sbatitemDRDate.Text = "____-__-__"
		sbatitemDRNumber.Text = ""

		GC.Collect()
		Return False

	End Function

	''' <summary>
	''' Writes the values shown in the controls back into DailyReport. The header is copied only
	''' when the user's access level, converted by StrToInt, is above 4. For each item, the MA, CE
	''' and CO sections are copied only when the control's matching edited flag is set. IsCompleted
	''' and IsCOCompleted are copied on every run.
	''' </summary>
	Private Sub procUpdateDR()
		For Each tmpCTRL As Control In scrolDailyReport.Controls
			If tmpCTRL.Tag Is "DR" AndAlso modCom.StrToInt(frmZALVINIA.ZALVINIA.User.AccessLevel) > 4 Then  '  only chief officer can modify daily report
				Dim ctrlDRH As ctrlDRHeader = TryCast(tmpCTRL, ctrlDRHeader)
				DailyReport.DRHeader.Status = ctrlDRH.lblOnHireOffHire.Text
				DailyReport.Number = ctrlDRH.tlpanlblDRNumber.Text
				DailyReport.DRHeader.DateDRBegin = ctrlDRH.dtpDRDateBegin.Value
				DailyReport.DRHeader.DateDREnd = ctrlDRH.dtpDRDateEnd.Value
				DailyReport.DRHeader.OwnerVoyageNumber = ctrlDRH.lblOwnerVoyageNo.Text
				DailyReport.DRHeader.ChartererVoyageNumber = ctrlDRH.lblChartererVoyageNo.Text
				DailyReport.DRHeader.HourFrom = ctrlDRH.lblFromUTC.Text
				DailyReport.DRHeader.HourTo = ctrlDRH.lblToUTC.Text
				DailyReport.DRHeader.MasterName = ctrlDRH.lblMasterName.Text
				DailyReport.DRHeader.CEName = ctrlDRH.lblCEName.Text
				DailyReport.DRHeader.COName = ctrlDRH.lblCOName.Text
				DailyReport.DRHeader.InitialLat = ctrlDRH.lblInitialLat.Text
				DailyReport.DRHeader.InitialLon = ctrlDRH.lblInitialLon.Text
				DailyReport.DRHeader.FinalLat = ctrlDRH.lblFinalLat.Text
				DailyReport.DRHeader.FinalLon = ctrlDRH.lblFinalLon.Text
				' The text is converted to Single using the current culture, then rounded to one
				' decimal with Math.Round's default to-even rule: "12.25" stores 12.2 and "12.36"
				' stores 12.4. Text that is not a number throws InvalidCastException.
				DailyReport.DRHeader.Distance = Math.Round(CType(ctrlDRH.lblDailyDistance.Text, Single), 1)
				DailyReport.DRHeader.Comments = ctrlDRH.txtVoyageComments.Text
				DailyReport.DRHeader.IsCompleted = ctrlDRH.DRIsCompleted
				ctrlDRH = Nothing
			End If

			If tmpCTRL.Tag Is "DRI" Then
				Dim ctrlDRI As ctrlDRItem = TryCast(tmpCTRL, ctrlDRItem)
				' Every write uses the control's item stamp as the key into DRItemsCollection;
				' that key is what ties each control to its model item.
				DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).IsCompleted = ctrlDRI.DRItemIsCompleted
				' update ma data
				If ctrlDRI.DRMAItemIsEdited = True Then
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DateBegin = ctrlDRI.dtpMADateBegin.Value
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DateEnd = ctrlDRI.dtpMADateEnd.Value
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).OwnerVoyageDayNo = CType(ctrlDRI.lblMAOwnerVoyageDayNo.Text, Integer)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).ChartererVoyageDayNo = CType(ctrlDRI.lblMAChartererVoyageDayNo.Text, Integer)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).TimeZone = CType(ctrlDRI.lblMATimeZone.Text, Integer)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourBegin = ctrlDRI.lblMAFromUTC.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourEnd = ctrlDRI.lblMAToUTC.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).WeatherGeneral = ctrlDRI.lblMAWeatherGeneral.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).WeatherWind = ctrlDRI.lblMAWindDirection.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).WeatherWindForce = CType(ctrlDRI.lblMAWindForce.Text, Integer)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).WeatherHullDirection = ctrlDRI.lblMAHullDirection.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).WeatherSeaState = CType(ctrlDRI.lblMASeaState.Text, Integer)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourEOSP = ctrlDRI.lblMAEOSP.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourCOSP = ctrlDRI.lblMACOSP.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourBerthed = ctrlDRI.lblMABerthed.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourUnberthed = ctrlDRI.lblMAUnberthed.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).Distance = Math.Round(CType(ctrlDRI.lblMADistance.Text, Single), 1)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourNOR = ctrlDRI.lblMANOR.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).PilotsNo = CType(ctrlDRI.lblMAPilotsNo.Text, Integer)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).TugsNo = CType(ctrlDRI.lblMATugsNo.Text, Integer)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).NextPortName = ctrlDRI.lblMANextPort.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).NextPortETA = ctrlDRI.dtpMAETANextPort.Value
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).NextPortDistance = ctrlDRI.lblMADistanceNextPort.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).PortName = ctrlDRI.lblMAPorts.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).PortCode = ctrlDRI.lblMAPortCode.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).AnchorOperation = ctrlDRI.lblMAAnchorOperation.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourAnchor = ctrlDRI.lblMAAnchor.Text
					' Drafts are written here only for items whose Type is not "Port". If the
					' ghost copy holds two non-zero drafts and the screen shows both drafts as 0,
					' the ghost values are kept; otherwise the screen values are stored. Ghost
					' 8.5/9.0 with screen 0/0 keeps 8.5/9.0, while screen 0/7.2 stores 0/7.2.
					If DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).Type <> "Port" Then
						If Not (DailyReport.DRItemsGhosts.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftAFT = 0) And Not (DailyReport.DRItemsGhosts.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftFWD = 0) Then
							If CType(ctrlDRI.lblMADraftAFT.Text, Single) = 0 And CType(ctrlDRI.lblMADraftFWD.Text, Single) = 0 Then
								DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftAFT = DailyReport.DRItemsGhosts.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftAFT
								DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftFWD = DailyReport.DRItemsGhosts.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftFWD
							Else
								DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftAFT = CType(ctrlDRI.lblMADraftAFT.Text, Single)
								DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftFWD = CType(ctrlDRI.lblMADraftFWD.Text, Single)
							End If
						Else
							DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftAFT = CType(ctrlDRI.lblMADraftAFT.Text, Single)
							DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftFWD = CType(ctrlDRI.lblMADraftFWD.Text, Single)
						End If
					End If
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CommentsMA = ctrlDRI.txtMAItemComments.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).IsMACompleted = ctrlDRI.DRItemMAIsCompleted
				End If

				' update ce data
				If ctrlDRI.DRCEItemIsEdited = True Then
					' The ShaftGenerator column is read only while column 13 is shown. Its row 0
					' goes to ExtraDataCE1 and its row 4 goes to ExtraDataCE2.
					If ctrlDRI.dbgItemFuelConsumption.Columns(13).Visible Then
						DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).ExtraDataCE1 = CType(ctrlDRI.dbgItemFuelConsumption.Rows(0).Cells("ShaftGenerator").Value, Single)
						DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).ExtraDataCE2 = CType(ctrlDRI.dbgItemFuelConsumption.Rows(4).Cells("ShaftGenerator").Value, Single)
					End If
					' Rows 0 to 4 hold per-column readings: run hours, fuel index, revolutions,
					' slip and power consumption. Quantities therefore start at row 5. Columns 2
					' to 12 are tried, and hidden columns are skipped. The key is the row's first
					' cell text followed directly by the column name, and that key must already
					' exist in FuelsOperations.
					For tmpCounter As Integer = 5 To ctrlDRI.dbgItemFuelConsumption.Rows.Count - 1
						For tmpCounter2 = 2 To 12
							If ctrlDRI.dbgItemFuelConsumption.Columns(tmpCounter2).Visible Then
								Dim tmpKEY As String
								tmpKEY = ctrlDRI.dbgItemFuelConsumption.Rows(tmpCounter).Cells(0).Value.ToString & ctrlDRI.dbgItemFuelConsumption.Columns(tmpCounter2).Name
								' Only a cell holding a numeric quantity updates its operation. An
								' empty or non-numeric cell leaves every stored value for that key
								' unchanged, including run hours.
								If IsNumeric(ctrlDRI.dbgItemFuelConsumption.Rows(tmpCounter).Cells(tmpCounter2).Value) Then
									DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FuelsOperations.FuelsOperations(tmpKEY).RunHours = CType(ctrlDRI.dbgItemFuelConsumption.Rows(0).Cells(tmpCounter2).Value, Single)
									' Columns whose name starts with "M" also store fuel index,
									' revolutions and slip, and those starting with "A" also store
									' power consumption. Any other column stores only run hours,
									' quantity, comment and date.
									If ctrlDRI.dbgItemFuelConsumption.Columns(tmpCounter2).Name.Substring(0, 1) = "M" Then
										DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FuelsOperations.FuelsOperations(tmpKEY).FuelIndex = CType(ctrlDRI.dbgItemFuelConsumption.Rows(1).Cells(tmpCounter2).Value, Single)
										DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FuelsOperations.FuelsOperations(tmpKEY).Revolutions = CType(ctrlDRI.dbgItemFuelConsumption.Rows(2).Cells(tmpCounter2).Value, Single)
										DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FuelsOperations.FuelsOperations(tmpKEY).Slip = CType(ctrlDRI.dbgItemFuelConsumption.Rows(3).Cells(tmpCounter2).Value, Single)
									End If
									If ctrlDRI.dbgItemFuelConsumption.Columns(tmpCounter2).Name.Substring(0, 1) = "A" Then
										DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FuelsOperations.FuelsOperations(tmpKEY).PowerConsumption = CType(ctrlDRI.dbgItemFuelConsumption.Rows(4).Cells(tmpCounter2).Value, Single)
									End If
									DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FuelsOperations.FuelsOperations(tmpKEY).Quantity = CType(ctrlDRI.dbgItemFuelConsumption.Rows(tmpCounter).Cells(tmpCounter2).Value, Single)
									' The comment comes from column 14. An empty cell's Nothing
									' value makes ToString throw, and the Catch stores an empty
									' string instead. The oil and cargo loops below use the same
									' pattern.
									Try
										DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FuelsOperations.FuelsOperations(tmpKEY).Comments = ctrlDRI.dbgItemFuelConsumption.Rows(tmpCounter).Cells(14).Value.ToString
									Catch ex As Exception
										DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FuelsOperations.FuelsOperations(tmpKEY).Comments = ""
									End Try
									' The Integer Length converts to True when it is non-zero. The
									' operation date is the MA end-date label plus hours taken
									' from characters 1–2 and minutes from characters 4–5 of the
									' "to" time; "14:30" adds 14 h 30 min. These MA labels are
									' read even when the MA section was not edited, and "to" text
									' shorter than five characters throws.
									If ctrlDRI.lblMAToUTC.Text.Length Then DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FuelsOperations.FuelsOperations(tmpKEY).OperationDate = _
									CType(ctrlDRI.lblMADateEnd.Text, Date).AddHours((CType(ctrlDRI.lblMAToUTC.Text.Substring(0, 2), Double))).AddMinutes((CType(ctrlDRI.lblMAToUTC.Text.Substring(3, 2), Double)))
								End If
							End If
						Next
					Next
					' The oil grid takes its key from cell 0, quantity from cell 1 and comment
					' from cell 3. Every row is processed with no numeric check, so a non-numeric
					' quantity throws.
					For tmpCounter As Integer = 0 To ctrlDRI.dbgItemOilConsumption.Rows.Count - 1
						Dim tmpKEY As String
						tmpKEY = ctrlDRI.dbgItemOilConsumption.Rows(tmpCounter).Cells(0).Value.ToString
						DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).OilsOperations.OilsOperations(tmpKEY).Quantity = CType(ctrlDRI.dbgItemOilConsumption.Rows(tmpCounter).Cells(1).Value, Single)
						Try
							DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).OilsOperations.OilsOperations(tmpKEY).Comments = ctrlDRI.dbgItemOilConsumption.Rows(tmpCounter).Cells(3).Value.ToString
						Catch ex As Exception
							DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).OilsOperations.OilsOperations(tmpKEY).Comments = ""
						End Try
						If ctrlDRI.lblMAToUTC.Text.Length Then DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).OilsOperations.OilsOperations(tmpKEY).OperationDate = _
						CType(ctrlDRI.lblMADateEnd.Text, Date).AddHours((CType(ctrlDRI.lblMAToUTC.Text.Substring(0, 2), Double))).AddMinutes((CType(ctrlDRI.lblMAToUTC.Text.Substring(3, 2), Double)))
					Next
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CommentsCE = ctrlDRI.txtCEItemComments.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).IsCECompleted = ctrlDRI.DRItemCEIsCompleted
				End If

				'update co data
				If ctrlDRI.DRCOItemIsEdited = True Then
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DateDiscBegin = ctrlDRI.dtpCODisCome.Value
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourDiscBegin = ctrlDRI.lblCODisComeHour.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DateDiscEnd = ctrlDRI.dtpCODisComp.Value
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourDiscEnd = ctrlDRI.lblCODisCompHour.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DateLoadBegin = ctrlDRI.dtpCOLoadCome.Value
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourLoadBegin = ctrlDRI.lblCOLoadComeHour.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DateLoadEnd = ctrlDRI.dtpCOLoadComp.Value
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).HourLoadEnd = ctrlDRI.lblCOLoadCompHour.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).GarbageDischarged = CType(ctrlDRI.lblCOGarbage.Text, Single)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FWSupplied = CType(ctrlDRI.lblCOFW.Text, Single)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FWOnBoard = CType(ctrlDRI.lblCOFWOnBoard.Text, Single)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).TotalCargoOnBoard = CType(ctrlDRI.lblCOTotalCargoOnBoard.Text, Single)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DWTCarried = CType(ctrlDRI.lblCODWTCarried.Text, Single)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).WaterDensity = CType(ctrlDRI.lblCOWaterDensity.Text, Single)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FreeDWT = CType(ctrlDRI.lblCOFreeDWT.Text, Single)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).FreeVolume = CType(ctrlDRI.lblCOFreeVolume.Text, Single)
					' This block runs after the MA block, so when both sections are edited these
					' draft values replace the ones the MA block stored.
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftAFT = CType(ctrlDRI.lblCODraftAFT.Text, Single)
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).DraftFWD = CType(ctrlDRI.lblCODraftFWD.Text, Single)
					' Both cargo grids take the key from cell 0, quantity from cell 2 and comment
					' from cell 3. Each operation's place comes from the MA port label, not from
					' the grid.
					For tmpCounter As Integer = 0 To ctrlDRI.dbgCargoesDischarged.Rows.Count - 1
						Dim tmpKEY As String
						tmpKEY = ctrlDRI.dbgCargoesDischarged.Rows(tmpCounter).Cells(0).Value.ToString
						DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CargoDischargingOperation.CargosOperations(tmpKEY).Quantity = CType(ctrlDRI.dbgCargoesDischarged.Rows(tmpCounter).Cells(2).Value, Single)
						Try
							DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CargoDischargingOperation.CargosOperations(tmpKEY).Comments = ctrlDRI.dbgCargoesDischarged.Rows(tmpCounter).Cells(3).Value.ToString
						Catch ex As Exception
							DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CargoDischargingOperation.CargosOperations(tmpKEY).Comments = ""
						End Try
						DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CargoDischargingOperation.CargosOperations(tmpKEY).OperationPlace = ctrlDRI.lblMAPorts.Text
					Next
					For tmpCounter As Integer = 0 To ctrlDRI.dbgCargoesLoaded.Rows.Count - 1
						Dim tmpKEY As String
						tmpKEY = ctrlDRI.dbgCargoesLoaded.Rows(tmpCounter).Cells(0).Value.ToString
						DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CargoLoadingOperation.CargosOperations(tmpKEY).Quantity = CType(ctrlDRI.dbgCargoesLoaded.Rows(tmpCounter).Cells(2).Value, Single)
						Try
							DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CargoLoadingOperation.CargosOperations(tmpKEY).Comments = ctrlDRI.dbgCargoesLoaded.Rows(tmpCounter).Cells(3).Value.ToString
						Catch ex As Exception
							DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CargoLoadingOperation.CargosOperations(tmpKEY).Comments = ""
						End Try
						DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CargoLoadingOperation.CargosOperations(tmpKEY).OperationPlace = ctrlDRI.lblMAPorts.Text
					Next
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).CommentsCO = ctrlDRI.txtCOItemComments.Text
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).IsCOCompleted = ctrlDRI.DRItemCOIsCompleted
				Else
					' The CO completion flag is copied even when the CO section was not edited.
					DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp).IsCOCompleted = ctrlDRI.DRItemCOIsCompleted
				End If
				ctrlDRI = Nothing
			End If

		Next
		GC.Collect()
	End Sub

	''' <summary>
	''' Pushes the current model values back into every item control through RefreshData with True,
	''' then recomputes the aggregate consumptions so totals match the refreshed controls.
	''' </summary>
	Public Sub GetEconomizerDataToTables()
		For Each tmpCTRL As Control In scrolDailyReport.Controls
			If tmpCTRL.Tag Is "DRI" Then
				Dim ctrlDRI As ctrlDRItem = TryCast(tmpCTRL, ctrlDRItem)
				ctrlDRI.RefreshData(DailyReport.DRItems.DRItemsCollection(ctrlDRI.DRItemItemStamp), True)

			End If
		Next
		procSetAgregateConsumptions()
	End Sub

	''' <summary>
	''' AutoScrollPosition.Y is zero or negative when the panel is scrolled, so adding it turns a
	''' content offset into a client coordinate. The function returns locBottomLine plus the
	''' control's height, whereas the item helper returns only the height; funLoadGraphicDRItem's "-
	''' 10" makes up for that difference.
	''' </summary>
	Private Function funNewGraphicDRHeader(locBottomLine As Integer, IsEdited As Boolean) As Integer
		Dim ctrlDRH As New ctrlDRHeader(Vessel.DatabaseConnectionString, Vessel.VesselIMONo, DailyReport.DRHeader)
		With ctrlDRH
			.RefreshData(DailyReport.DRHeader)
			.Top = scrolDailyReport.AutoScrollPosition.Y + locBottomLine
			.Left = 0
			.Width = funSetUpLoadWidth()
			' Anchoring to left, top and right keeps the control's top fixed and stretches it with
			' the panel's width.
			.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
			.TabStop = True
			If IsEdited Then
				.DRIsEdited = True
			Else
				.DRIsEdited = False
			End If
		End With
		scrolDailyReport.Controls.Add(ctrlDRH)
		Return locBottomLine + ctrlDRH.Height
	End Function

	Private Function funNewGraphicDRItem(ByRef DRItem As clsDRItem, locBottomLine As Integer, ByVal IsEdited As Boolean, ByVal IsBottom As Boolean) As Integer
		Dim ctrlDRI As New ctrlDRItem(Vessel.DatabaseConnectionString, Vessel.VesselIMONo, DRItem, False, Me)
		With ctrlDRI
			.RefreshData(DRItem, False)
			.Top = scrolDailyReport.AutoScrollPosition.Y + locBottomLine
			.Left = 0
			.Width = funSetUpLoadWidth()
			.Anchor = (AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right)
			.TabStop = True
			' The last item gets location "B" and every other item gets "M"; the value comes from
			' the IsBottom flag worked out in funLoadGraphicDR.
			Select Case IsBottom
				Case True
					.DRItemLocation = "B"
				Case Else
					.DRItemLocation = "M"
			End Select
		End With
		scrolDailyReport.Controls.Add(ctrlDRI)
		' ResizeDRControls runs after each item is added, so a report with n items triggers it n
		' times.
		ResizeDRControls()
		Return ctrlDRI.Height
	End Function

#End Region

End Class
