' Event handlers for a user control that shows one report item in three stacked sections, MA, CE
' and CO. On load it shrinks fonts when the screen DPI is not 96, restores a splitter position
' from stored form-size data, and clears the loading flag last. On resize it sizes and places
' child controls at fixed pixel offsets from the control's width, collapses or opens the CO
' section by item type, then stacks the three sections and sets its own height. The select button
' toggles this item's selection and reports it to the owning frmVessel. Each remaining handler
' copies an editor's value into a matching label and then calls procSetUncompletedMA; the weather,
' wind and hull labels also pick an icon from their text.
#Region " Option Statements "
Option Explicit On
Option Infer On
Option Strict On

#End Region

#Region " Imports Statements "
Imports IXNOVO.modCom
Imports IXNOVO.modMsg
Imports IXNOVO.modEnum
Imports IXNOVO.modConst
Imports IXNOVO.modCls
Imports IXNOVO.modRes
Imports IXNOVO.modVar
#End Region

Partial Public Class ctrlDRItem
	Inherits UserControl
#Region " Private Event Handlers "

	''' <summary>
	''' Scaling is applied once at load, using the DPI of a Graphics created from this control.
	''' </summary>
	Private Sub ctrlDRItem_Load(sender As Object, e As EventArgs)
		Dim DRGraphics As Graphics = CreateGraphics()
		' Select Case True runs the first Case whose expression is True, so the whole block is
		' skipped at exactly 96 DPI and fonts keep their designed size.
		Select Case True
			' Each new size is old size * 100 / DpiX; at 120 DPI a 12 pt font becomes 12 * 100 /
			' 120 = 10 pt. A Font built without a style argument is Regular, so controls given no
			' FontStyle here lose any bold or italic they had.
			Case (DRGraphics.DpiX <> 96)                                                         ' 100%:96.0  125%:120   150%:144.0   200%:192
				lblDRItemCaption.Font = New Font(lblDRItemCaption.Font.FontFamily, lblDRItemCaption.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				tlpanlblDRNumber.Font = New Font(tlpanlblDRNumber.Font.FontFamily, tlpanlblDRNumber.Font.Size * 100 / DRGraphics.DpiX)
				tlpanlblDRItemNumber.Font = New Font(tlpanlblDRItemNumber.Font.FontFamily, tlpanlblDRItemNumber.Font.Size * 100 / DRGraphics.DpiX)
				lblMaster.Font = New Font(lblMaster.Font.FontFamily, lblMaster.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				dtpMADateBegin.Font = New Font(dtpMADateBegin.Font.FontFamily, dtpMADateBegin.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				dtpMADateEnd.Font = New Font(dtpMADateEnd.Font.FontFamily, dtpMADateEnd.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				lblMADateBegin.Font = New Font(lblMADateBegin.Font.FontFamily, lblMADateBegin.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				lblMADateEnd.Font = New Font(lblMADateEnd.Font.FontFamily, lblMADateEnd.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				dtpMAETANextPort.Font = New Font(dtpMAETANextPort.Font.FontFamily, dtpMAETANextPort.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				lblMAETANextPort.Font = New Font(lblMAETANextPort.Font.FontFamily, lblMAETANextPort.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				'
				cbtNewDocument.Font = New Font(cbtNewDocument.Font.FontFamily, cbtNewDocument.Font.Size * 100 / DRGraphics.DpiX)
				cbtEditDocument.Font = New Font(cbtEditDocument.Font.FontFamily, cbtEditDocument.Font.Size * 100 / DRGraphics.DpiX)
				cbtDeleteDocument.Font = New Font(cbtDeleteDocument.Font.FontFamily, cbtDeleteDocument.Font.Size * 100 / DRGraphics.DpiX)
				'
				lblCE.Font = New Font(lblCE.Font.FontFamily, lblCE.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				' The fuel column's cell font comes from its DefaultCellStyle, so it is scaled
				' separately from the controls around it.
				TotalFuel.DefaultCellStyle.Font = New Font(TotalFuel.DefaultCellStyle.Font.FontFamily, TotalFuel.DefaultCellStyle.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				'
				cbtNewDelivery.Font = New Font(cbtNewDelivery.Font.FontFamily, cbtNewDelivery.Font.Size * 100 / DRGraphics.DpiX)
				cbtEditDelivery.Font = New Font(cbtEditDelivery.Font.FontFamily, cbtEditDelivery.Font.Size * 100 / DRGraphics.DpiX)
				cbtDeleteDelivery.Font = New Font(cbtDeleteDelivery.Font.FontFamily, cbtDeleteDelivery.Font.Size * 100 / DRGraphics.DpiX)
				'
				cbtNewSurvey.Font = New Font(cbtNewSurvey.Font.FontFamily, cbtNewSurvey.Font.Size * 100 / DRGraphics.DpiX)
				cbtEditSurvey.Font = New Font(cbtEditSurvey.Font.FontFamily, cbtEditSurvey.Font.Size * 100 / DRGraphics.DpiX)
				cbtDeleteSurvey.Font = New Font(cbtDeleteSurvey.Font.FontFamily, cbtDeleteSurvey.Font.Size * 100 / DRGraphics.DpiX)
				'
				cbtExpandDelivery.Font = New Font(cbtExpandDelivery.Font.FontFamily, cbtExpandDelivery.Font.Size * 100 / DRGraphics.DpiX)
				cbtExpandConsumption.Font = New Font(cbtExpandConsumption.Font.FontFamily, cbtExpandConsumption.Font.Size * 100 / DRGraphics.DpiX)
				'
				lblCO.Font = New Font(lblCO.Font.FontFamily, lblCO.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				dtpCODisCome.Font = New Font(dtpCODisCome.Font.FontFamily, dtpCODisCome.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				dtpCODisComp.Font = New Font(dtpCODisComp.Font.FontFamily, dtpCODisComp.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				dtpCOLoadCome.Font = New Font(dtpCOLoadCome.Font.FontFamily, dtpCOLoadCome.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				dtpCOLoadComp.Font = New Font(dtpCOLoadComp.Font.FontFamily, dtpCOLoadComp.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				lblCODisCome.Font = New Font(lblCODisCome.Font.FontFamily, lblCODisCome.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				lblCODisComp.Font = New Font(lblCODisComp.Font.FontFamily, lblCODisComp.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				lblCOLoadCome.Font = New Font(lblCOLoadCome.Font.FontFamily, lblCOLoadCome.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				lblCOLoadComp.Font = New Font(lblCOLoadComp.Font.FontFamily, lblCOLoadComp.Font.Size * 100 / DRGraphics.DpiX, FontStyle.Bold)
				'
				cbtNewStoppage.Font = New Font(cbtNewStoppage.Font.FontFamily, cbtNewStoppage.Font.Size * 100 / DRGraphics.DpiX)
				cbtEditStoppage.Font = New Font(cbtEditStoppage.Font.FontFamily, cbtEditStoppage.Font.Size * 100 / DRGraphics.DpiX)
				cbtDeleteStoppage.Font = New Font(cbtDeleteStoppage.Font.FontFamily, cbtDeleteStoppage.Font.Size * 100 / DRGraphics.DpiX)
				'
				cbtCargoOnBoardInfo.Font = New Font(cbtCargoOnBoardInfo.Font.FontFamily, cbtCargoOnBoardInfo.Font.Size * 100 / DRGraphics.DpiX)
				cbtDWTCarriedInfo.Font = New Font(cbtDWTCarriedInfo.Font.FontFamily, cbtDWTCarriedInfo.Font.Size * 100 / DRGraphics.DpiX)
				cbtFuelOnDeparture.Font = New Font(cbtFuelOnDeparture.Font.FontFamily, cbtFuelOnDeparture.Font.Size * 100 / DRGraphics.DpiX)
				cbtDWTCarriedCheck.Font = New Font(cbtDWTCarriedCheck.Font.FontFamily, cbtDWTCarriedCheck.Font.Size * 100 / DRGraphics.DpiX)
				cbtFuelOnArrival.Font = New Font(cbtFuelOnArrival.Font.FontFamily, cbtFuelOnArrival.Font.Size * 100 / DRGraphics.DpiX)
				'
				cbtExpandDischarge.Font = New Font(cbtExpandDischarge.Font.FontFamily, cbtExpandDischarge.Font.Size * 100 / DRGraphics.DpiX)
				cbtExpandLoad.Font = New Font(cbtExpandLoad.Font.FontFamily, cbtExpandLoad.Font.Size * 100 / DRGraphics.DpiX)
				'
				panItemBodyMA.Top += 6
				panItemBodyCE.Top += 3
			Case Else
		End Select
		' The Graphics from CreateGraphics is disposed only after every DPI read is done.
		DRGraphics.Dispose()
		' The stored positions are kept as the initial set, and the final set starts from the same
		' values.
		SplittersPostionsInitial = GetFormSize(MyOwnerForm, False)
		SplittersPostionsFinal = SplittersPostionsInitial
		With SplittersPostionsFinal
			' Internal Splitters
			If .Position1 <> -1 Then splitConsumptionsEngine.SplitterPosition = .Position1 Else .Position1 = splitConsumptionsEngine.SplitterPosition
		End With
		' Cleared only after fonts, layout and the splitter are set, so the flag stays True for
		' the whole load.
		DRIsLoadingData = False
	End Sub
	''' <summary>
	''' Every size and position is the control's Width minus a fixed pixel margin. For Width 1000,
	''' the header and MA body are 949 wide, the weather box sits at left 655, and the general box
	''' is 644 wide.
	''' </summary>
	Private Sub ctrlDRItem_SizeChanged(sender As Object, e As EventArgs)
		tlpanItemHeader.Width = Width - 51
		panItemBodyMA.Width = Width - 51
		tlpanMA.Width = Width - 51
		gboxMAWeather.Left = Width - 345
		gboxMAGeneral.Width = Width - 356
		gboxMAOperational.Width = Width - 61
		panMANextPort.Left = Width - 255
		flpanMADocuments.Width = Width - 61
		dbgDocuments.Width = Width - 262
		txtMAItemComments.Width = Width - 185
		'
		panItemBodyCE.Width = Width - 51
		tlpanCE.Width = Width - 51
		'
		panItemBodyCO.Width = Width - 51
		' Width - 61 + 20 nets Width - 41, so the consumption and delivery flow panels are 20
		' pixels wider than the other inner panels; for Width 1000 that is 959.
		flpanConsumption.Width = Width - 61 + 20
		splitConsumptionsEngine.Width = Width - 88
		flpanDelivery.Width = Width - 61 + 20
		gboxDeliveries.Width = Width - 283
		dbgDeliveries.Width = Width - 290
		txtCEItemComments.Width = Width - 330
		' The three survey buttons are anchored to the right edge, 64 pixels apart.
		cbtNewSurvey.Left = Width - 250
		cbtEditSurvey.Left = Width - 186
		cbtDeleteSurvey.Left = Width - 122
		tlpanCO.Width = Width - 51
		' Discharge and load panels net Width - 395, leaving room for whatever sits to their right
		' at a fixed width.
		flpanDischarge.Width = Width - 415 + 20
		flpanLoad.Width = Width - 415 + 20
		gboxDischarged.Width = Width - 444
		gboxLoaded.Width = Width - 444
		gboxStoppages.Width = Width - 283
		flpanStoppages.Left = Width - 254
		txtCOItemComments.Width = Width - 139
		'
		Select Case _DRIType
			' Sea, Manouvering and Anchor all collapse the CO body to height 0 and disable it.
			' They also set the CO section to not edited and completed.
			Case "Sea"
				With lblDRItemCaption
					.Text = "Sea"
					.ImageOptions.ImageIndex = 0
				End With
				With panItemBodyCO
					.Height = 0
					.Enabled = False
				End With
				DRCOItemIsEdited = False
				DRItemCOIsCompleted = True
			Case "Manouvering"
				With lblDRItemCaption
					.Text = "Maneuvering"
					.ImageOptions.ImageIndex = 1
				End With
				With panItemBodyCO
					.Height = 0
					.Enabled = False
				End With
				DRCOItemIsEdited = False
				DRItemCOIsCompleted = True
			Case "Anchor"
				With lblDRItemCaption
					.Text = "Anchor"
					.ImageOptions.ImageIndex = 2
				End With
				With panItemBodyCO
					.Height = 0
					.Enabled = False
				End With
				DRCOItemIsEdited = False
				DRItemCOIsCompleted = True
			' Only Port opens the CO body, at a fixed 360 pixels; its CO flags are left unchanged
			' here.
			Case "Port"
				With lblDRItemCaption
					.Text = "Port"
					.ImageOptions.ImageIndex = 3
				End With
				With panItemBodyCO
					.Height = 360
					.Enabled = True
				End With
		End Select
		' The sections are stacked after the type is applied, so the CO height chosen above feeds
		' the control height. With MA at top 0 and height 300 and CE height 200, CE.Top is 300,
		' CO.Top is 500, and Height is 503 for Sea or 863 for Port.
		panItemBodyCE.Top = panItemBodyMA.Top + panItemBodyMA.Height
		panItemBodyCO.Top = panItemBodyCE.Top + panItemBodyCE.Height
		Height = panItemBodyCO.Top + panItemBodyCO.Height + 3
	End Sub

	''' <summary>
	''' Selected is the constant True, so Case Selected matches when this item is already selected
	''' and deselects it; otherwise the item becomes selected.
	''' </summary>
	Private Sub cbtSelect_Click(sender As Object, e As EventArgs) Handles cbtSelect.Click
		Dim Selected As Boolean = True

		' The parent form must be a frmVessel. TryCast yields Nothing for any other form, and the
		' member accesses below then throw.
		MyVessel = TryCast(ParentForm(), frmVessel)
		Select Case DRItemIsSelected
			Case Selected
				DRItemIsSelected = False
				' On deselect the stamp becomes an empty string, and that empty stamp is what
				' SelectDRItem receives.
				MyVessel.flagDRItemStampSelected = ""
				MyVessel.flagIsDRItemSelected = False
			Case Else
				DRItemIsSelected = True
				MyVessel.flagDRItemStampSelected = _DRItemItemStamp
				MyVessel.flagIsDRItemSelected = True
		End Select
		' The vessel form is told the current stamp in both branches, so the other items on the
		' form can be updated from one place.
		MyVessel.SelectDRItem(MyVessel.flagDRItemStampSelected)
	End Sub

	''' <summary>
	''' The label text is matched exactly and case-sensitively, so it must equal the combo item text
	''' as spelled. Text outside this list leaves the previous icon in place.
	''' </summary>
	Private Sub lblMAWeatherGeneral_TextChanged(sender As Object, e As EventArgs) Handles lblMAWeatherGeneral.TextChanged
		Select Case lblMAWeatherGeneral.Text
			Case "-" : lblMAWeatherGeneral.ImageOptions.ImageIndex = 0
			Case "Bluesky" : lblMAWeatherGeneral.ImageOptions.ImageIndex = 1
			Case "Claudy" : lblMAWeatherGeneral.ImageOptions.ImageIndex = 2
			Case "Full claudy" : lblMAWeatherGeneral.ImageOptions.ImageIndex = 3
			Case "Drizzle" : lblMAWeatherGeneral.ImageOptions.ImageIndex = 4
			Case "Rain" : lblMAWeatherGeneral.ImageOptions.ImageIndex = 5
			Case "Snow" : lblMAWeatherGeneral.ImageOptions.ImageIndex = 6
			Case "Fog" : lblMAWeatherGeneral.ImageOptions.ImageIndex = 7
		End Select
	End Sub
	''' <summary>
	''' Wind direction maps "-" to 0, the eight compass points clockwise from N to 1 through 8, and
	''' "VA" to 9. Unmatched text keeps the old icon.
	''' </summary>
	Private Sub lblMAWindDirection_TextChanged(sender As Object, e As EventArgs) Handles lblMAWindDirection.TextChanged
		Select Case lblMAWindDirection.Text
			Case "-" : lblMAWindDirection.ImageOptions.ImageIndex = 0
			Case "N" : lblMAWindDirection.ImageOptions.ImageIndex = 1
			Case "NE" : lblMAWindDirection.ImageOptions.ImageIndex = 2
			Case "E" : lblMAWindDirection.ImageOptions.ImageIndex = 3
			Case "SE" : lblMAWindDirection.ImageOptions.ImageIndex = 4
			Case "S" : lblMAWindDirection.ImageOptions.ImageIndex = 5
			Case "SW" : lblMAWindDirection.ImageOptions.ImageIndex = 6
			Case "W" : lblMAWindDirection.ImageOptions.ImageIndex = 7
			Case "NW" : lblMAWindDirection.ImageOptions.ImageIndex = 8
			Case "VA" : lblMAWindDirection.ImageOptions.ImageIndex = 9

		End Select
	End Sub
	''' <summary>
	''' Hull direction maps "-" to 0 and eight relative bearings, in order from F around to FP, to 1
	''' through 8. Unmatched text keeps the old icon.
	''' </summary>
	Private Sub lblMAHullDirection_TextChanged(sender As Object, e As EventArgs) Handles lblMAHullDirection.TextChanged
		Select Case lblMAHullDirection.Text
			Case "-" : lblMAHullDirection.ImageOptions.ImageIndex = 0
			Case "F" : lblMAHullDirection.ImageOptions.ImageIndex = 1
			Case "FS" : lblMAHullDirection.ImageOptions.ImageIndex = 2
			Case "S" : lblMAHullDirection.ImageOptions.ImageIndex = 3
			Case "AS" : lblMAHullDirection.ImageOptions.ImageIndex = 4
			Case "A" : lblMAHullDirection.ImageOptions.ImageIndex = 5
			Case "AP" : lblMAHullDirection.ImageOptions.ImageIndex = 6
			Case "P" : lblMAHullDirection.ImageOptions.ImageIndex = 7
			Case "FP" : lblMAHullDirection.ImageOptions.ImageIndex = 8
		End Select
	End Sub

	''' <summary>
	''' The label shows the date in the current culture's short date format, dropping the time part.
	''' </summary>
	Private Sub dtpMADateBegin_ValueChanged(sender As Object, e As EventArgs) Handles dtpMADateBegin.ValueChanged
		lblMADateBegin.Text = dtpMADateBegin.Value.ToShortDateString
		procSetUncompletedMA()
	End Sub
	Private Sub dtpMADateEnd_ValueChanged(sender As Object, e As EventArgs) Handles dtpMADateEnd.ValueChanged
		lblMADateEnd.Text = dtpMADateEnd.Value.ToShortDateString
		procSetUncompletedMA()
	End Sub
	''' <summary>
	''' Each combo handler is attached to both TextChanged and SelectedIndexChanged, so picking one
	''' list item can run it twice. The label copy is idempotent.
	''' </summary>
	Private Sub cmbMATimeZone_TextChanged(sender As Object, e As EventArgs) Handles cmbMATimeZone.TextChanged, cmbMATimeZone.SelectedIndexChanged
		lblMATimeZone.Text = cmbMATimeZone.Text
		procSetUncompletedMA()
	End Sub
	Private Sub cmbMAWeatherGeneral_TextChanged(sender As Object, e As EventArgs) Handles cmbMAWeatherGeneral.TextChanged, cmbMAWeatherGeneral.SelectedIndexChanged
		' Writing the label raises the label's own TextChanged, which selects the weather icon;
		' the wind and hull handlers below chain the same way.
		lblMAWeatherGeneral.Text = cmbMAWeatherGeneral.Text
		procSetUncompletedMA()
	End Sub
	Private Sub cmbMAWindDirection_TextChanged(sender As Object, e As EventArgs) Handles cmbMAWindDirection.TextChanged, cmbMAWindDirection.SelectedIndexChanged
		lblMAWindDirection.Text = cmbMAWindDirection.Text
		procSetUncompletedMA()
	End Sub
	Private Sub cmbMAWindForce_TextChanged(sender As Object, e As EventArgs) Handles cmbMAWindForce.TextChanged, cmbMAWindForce.SelectedIndexChanged
		lblMAWindForce.Text = cmbMAWindForce.Text
		procSetUncompletedMA()
	End Sub
	Private Sub cmbMAHullDirection_TextChanged1(sender As Object, e As EventArgs) Handles cmbMAHullDirection.TextChanged, cmbMAHullDirection.SelectedIndexChanged
		lblMAHullDirection.Text = cmbMAHullDirection.Text
		procSetUncompletedMA()
	End Sub
	Private Sub cmbMASeaState_TextChanged(sender As Object, e As EventArgs) Handles cmbMASeaState.TextChanged, cmbMASeaState.SelectedIndexChanged
		lblMASeaState.Text = cmbMASeaState.Text
		procSetUncompletedMA()
	End Sub

	''' <summary>
	''' Day numbers and times are copied as typed, with no parsing or validation in these handlers.
	''' </summary>
	Private Sub txtMAOwnerVoyageDayNo_TextChanged(sender As Object, e As EventArgs) Handles txtMAOwnerVoyageDayNo.TextChanged
		lblMAOwnerVoyageDayNo.Text = txtMAOwnerVoyageDayNo.Text
		procSetUncompletedMA()
	End Sub
	Private Sub txtMAChartererVoyageDayNo_TextChanged(sender As Object, e As EventArgs) Handles txtMAChartererVoyageDayNo.TextChanged
		lblMAChartererVoyageDayNo.Text = txtMAChartererVoyageDayNo.Text
		procSetUncompletedMA()
	End Sub
	Private Sub txtMAFromUTC_TextChanged(sender As Object, e As EventArgs) Handles txtMAFromUTC.TextChanged
		lblMAFromUTC.Text = txtMAFromUTC.Text
		procSetUncompletedMA()
	End Sub
	Private Sub txtMAToUTC_TextChanged(sender As Object, e As EventArgs) Handles txtMAToUTC.TextChanged
		lblMAToUTC.Text = txtMAToUTC.Text
		procSetUncompletedMA()
	End Sub
	Private Sub txtMAEOSP_TextChanged(sender As Object, e As EventArgs) Handles txtMAEOSP.TextChanged
		lblMAEOSP.Text = txtMAEOSP.Text
		procSetUncompletedMA()
	End Sub

	''' <summary>
	''' Double-clicking copies the From UTC text into Berthed. If that changes the text, Berthed's
	''' TextChanged runs and updates its label too.
	''' </summary>
	Private Sub txtMABerthed_DoubleClick(sender As Object, e As EventArgs) Handles txtMABerthed.DoubleClick
		txtMABerthed.Text = txtMAFromUTC.Text
	End Sub
	Private Sub txtMABerthed_TextChanged(sender As Object, e As EventArgs) Handles txtMABerthed.TextChanged
		lblMABerthed.Text = txtMABerthed.Text
		procSetUncompletedMA()
	End Sub
	Private Sub txtMACOSP_TextChanged(sender As Object, e As EventArgs) Handles txtMACOSP.TextChanged
		lblMACOSP.Text = txtMACOSP.Text
		procSetUncompletedMA()
	End Sub
	''' <summary>
	''' Double-clicking copies the To UTC text into Unberthed. A copy that leaves the text unchanged
	''' raises no TextChanged.
	''' </summary>
	Private Sub txtMAUnberthed_DoubleClick(sender As Object, e As EventArgs) Handles txtMAUnberthed.DoubleClick
		txtMAUnberthed.Text = txtMAToUTC.Text
	End Sub
	Private Sub txtMAUnberthed_TextChanged(sender As Object, e As EventArgs) Handles txtMAUnberthed.TextChanged
		lblMAUnberthed.Text = txtMAUnberthed.Text
		procSetUncompletedMA()
	End Sub
	''' <summary>
	''' Distance, NOR, pilots and tugs are mirrored as raw text, so any number format is left to
	''' other code.
	''' </summary>
	Private Sub txtMADistance_TextChanged(sender As Object, e As EventArgs) Handles txtMADistance.TextChanged
		lblMADistance.Text = txtMADistance.Text
		procSetUncompletedMA()
	End Sub
	Private Sub txtMANOR_TextChanged(sender As Object, e As EventArgs) Handles txtMANOR.TextChanged
		lblMANOR.Text = txtMANOR.Text
		procSetUncompletedMA()
	End Sub
	Private Sub txtMAPilotsNo_TextChanged(sender As Object, e As EventArgs) Handles txtMAPilotsNo.TextChanged
		lblMAPilotsNo.Text = txtMAPilotsNo.Text
		procSetUncompletedMA()
	End Sub
	Private Sub txtMATugsNo_TextChanged(sender As Object, e As EventArgs) Handles txtMATugsNo.TextChanged
		lblMATugsNo.Text = txtMATugsNo.Text
		procSetUncompletedMA()
	End Sub
#End Region
End Class
