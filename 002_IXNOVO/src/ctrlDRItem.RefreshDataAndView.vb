' Loads one daily report item into this control and decides what the user may edit.
' procRefreshDataDRItem copies the clsDRItem fields one way into labels, text boxes and check
' boxes grouped in MA, CE and CO sections, and sets the time captions from TimeType.
' procAgregateConsumptions adds up fuel quantities and device power into a sorted table keyed by
' name, then writes the totals into the fuel consumption grid while DRIsLoadingData is True.
' procSetUpView reads _DRItemStatusView and either hides or disables controls tagged "E" ("View")
' or grants sections by user access level and login prefix ("Edit"). It then sets each section's
' status picture and completion box from the completion flags.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars

Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Builds one table where fuel names and device names share the same keys. It then writes row 4
    ''' (device power total) and every row from index 5 (looked up by the name in cell 0). Every
    ''' such row name must already be a key, because SortedList.Item throws KeyNotFoundException for
    ''' a missing key.
    ''' </summary>
    Private Sub procAgregateConsumptions(DRItem As clsDRItem)

        Dim i As Integer
        Dim ShaftGeneratorPW As Single = 0
        Dim FuelConsumptionsDictionary As New SortedList(Of String, Single)
        ' The flag stays raised for the whole time grid cells are rewritten and is lowered after
        ' the last row.
        DRIsLoadingData = True
        FuelConsumptionsDictionary.Clear()
        ' Fuel quantities with the same name are summed. For example, two "MGO" operations of 3.0
        ' and 2.5 give the key "MGO" = 5.5.
        For i = 0 To DRItem.FuelsOperations.FuelsOperations.Count - 1
            If Not FuelConsumptionsDictionary.ContainsKey(DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.FuelName) Then
                FuelConsumptionsDictionary.Add(DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.FuelName, DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.Quantity)
            Else
                FuelConsumptionsDictionary(DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.FuelName) += DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.Quantity
            End If
            'Agrego potencia promedio para el tablero
            If DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.DeviceName.Substring(0, 1) = "A" Or DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.DeviceName.Substring(0, 1) = "S" Then
                ' Only devices whose name starts with "A" or "S" reach this point, and reading
                ' that first character throws on an empty DeviceName. A device's power is stored
                ' and added to ShaftGeneratorPW only the first time its name appears, so repeats
                ' count once. A device whose name already exists as a fuel key is skipped
                ' entirely.
                If Not FuelConsumptionsDictionary.ContainsKey(DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.DeviceName) Then
                    FuelConsumptionsDictionary.Add(DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.DeviceName, DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.PowerConsumption)
                    ShaftGeneratorPW += DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Value.PowerConsumption
                End If
            End If
        Next

        ' When the ShaftGenerator column is shown, the value already in its row 4 cell is added to
        ' the device power. Example: devices of 120.0 and 80.5 plus 50 in that cell write "250.5"
        ' into row 4, column 1.
        If dbgItemFuelConsumption.Columns("ShaftGenerator").Visible Then
            ShaftGeneratorPW += CSng(dbgItemFuelConsumption.Rows.Item(4).Cells("ShaftGenerator").Value)
        End If

        ' FormatNumber keeps one decimal and leaves the digit grouping and leading-zero choices to
        ' regional defaults.
        dbgItemFuelConsumption.Rows.Item(4).Cells(1).Value = FormatNumber(ShaftGeneratorPW, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString

        ' Rows below index 5 are not touched by this loop. Each remaining row takes the total
        ' stored under the name in its first cell.
        For i = 5 To dbgItemFuelConsumption.Rows.Count - 1
            dbgItemFuelConsumption.Rows.Item(i).Cells(1).Value = FormatNumber(FuelConsumptionsDictionary.Item(dbgItemFuelConsumption.Rows.Item(i).Cells(0).Value.ToString), 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
        Next
        DRIsLoadingData = False
    End Sub

    ''' <summary>
    ''' A one-way copy from the item to the controls; nothing is written back to DRItem here. Dates
    ''' use ToShortDateString, so their layout follows the current culture.
    ''' </summary>
    Private Sub procRefreshDataDRItem(DRItem As clsDRItem)

        With DRItem
            Me.tlpanlblDRNumber.Text = .OwnerNumber
            tlpanlblDRItemNumber.Text = .Count.ToString
            Me.tlpanChkMACompleted.Checked = .IsMACompleted
            Me.lblMADateBegin.Text = .DateBegin.ToShortDateString
            Me.lblMADateEnd.Text = .DateEnd.ToShortDateString
            Me.lblMATimeZone.Text = .TimeZone.ToString
            Me.lblMAFromUTC.Text = .HourBegin
            Me.lblMAToUTC.Text = .HourEnd
            Me.lblMAOwnerVoyageDayNo.Text = .OwnerVoyageDayNo.ToString
            Me.lblMAChartererVoyageDayNo.Text = .ChartererVoyageDayNo.ToString

            Me.lblMAWeatherGeneral.Text = .WeatherGeneral
            Me.lblMAWindDirection.Text = .WeatherWind
            Me.lblMAWindForce.Text = .WeatherWindForce.ToString
            Me.lblMAHullDirection.Text = .WeatherHullDirection
            Me.lblMASeaState.Text = .WeatherSeaState.ToString

            Me.lblMAEOSP.Text = .HourEOSP
            Me.lblMACOSP.Text = .HourCOSP
            Me.lblMABerthed.Text = .HourBerthed
            Me.lblMAUnberthed.Text = .HourUnberthed
            Me.lblMADistance.Text = .Distance.ToString
            Me.lblMANOR.Text = .HourNOR
            Me.lblMAPilotsNo.Text = .PilotsNo.ToString
            Me.lblMATugsNo.Text = .TugsNo.ToString
            Me.lblMAPorts.Text = .PortName
            Me.lblMAPortCode.Text = .PortCode
            Me.lblMAAnchorOperation.Text = .AnchorOperation
            Me.lblMAAnchor.Text = .HourAnchor
            Me.lblMADraftAFT.Text = .DraftAFT.ToString
            Me.lblMADraftFWD.Text = .DraftFWD.ToString

            Me.lblMANextPort.Text = .NextPortName
            Me.lblMAETANextPort.Text = .NextPortETA.ToShortDateString
            Me.lblMADistanceNextPort.Text = .NextPortDistance

            Me.txtMAItemComments.Text = .CommentsMA

            Me.tlpanChkCECompleted.Checked = .IsCECompleted
            Me.txtCEItemComments.Text = .CommentsCE

            Me.tlpanChkCOCompleted.Checked = .IsCOCompleted
            Me.lblCODisCome.Text = .DateDiscBegin.ToShortDateString
            Me.lblCODisComp.Text = .DateDiscEnd.ToShortDateString
            Me.lblCOLoadCome.Text = .DateLoadBegin.ToShortDateString
            Me.lblCOLoadComp.Text = .DateLoadEnd.ToShortDateString
            Me.lblCODisComeHour.Text = .HourDiscBegin
            Me.lblCODisCompHour.Text = .HourDiscEnd
            Me.lblCOLoadComeHour.Text = .HourLoadBegin
            Me.lblCOLoadCompHour.Text = .HourLoadEnd
            Me.lblCOGarbage.Text = .GarbageDischarged.ToString
            Me.lblCOFW.Text = .FWSupplied.ToString
            Me.lblCOFWOnBoard.Text = .FWOnBoard.ToString
            ' "F3" fixes three decimals, so 12.5 is shown as "12.500". Cargo, DWT carried and
            ' water density all use this format.
            Me.lblCOTotalCargoOnBoard.Text = .TotalCargoOnBoard.ToString("F3")
            Me.lblCODWTCarried.Text = .DWTCarried.ToString("F3")
            Me.lblCOWaterDensity.Text = .WaterDensity.ToString("F3")
            Me.lblCOFreeDWT.Text = .FreeDWT.ToString
            Me.lblCOFreeVolume.Text = .FreeVolume.ToString
            ' The same DraftAFT and DraftFWD values fill both the MA and the CO labels.
            Me.lblCODraftAFT.Text = .DraftAFT.ToString
            Me.lblCODraftFWD.Text = .DraftFWD.ToString
            Me.txtCOItemComments.Text = .CommentsCO

            ' Any TimeType other than "CET" or "LT" leaves every caption as it was before.
            Select Case DRItem.TimeType
                Case "CET"
                    lblMAFromCaption.Text = "From (CET):"
                    lblMAToCaption.Text = "To (CET):"
                    lblMAEOSPCaption.Text = "EOSP (CET):"
                    lblMACOSPCaption.Text = "COSP (CET):"
                    lblMABerthedCaption.Text = "Berthed (CET):"
                    lblMAUnberthedCaption.Text = "Unberthed (CET):"
                    lblMANORCaption.Text = "NOR (CET):"
                    lblCODisComCaption.Text = "at (CET):"
                    lblCODisCmpCaption.Text = "at (CET):"
                    lblCOLoadComCaption.Text = "at (CET):"
                    lblCOLoadCmpCaption.Text = "at (CET):"
                Case "LT"
                    lblMAFromCaption.Text = "From (LT):"
                    lblMAToCaption.Text = "To (LT):"
                    lblMAEOSPCaption.Text = "EOSP (LT):"
                    lblMACOSPCaption.Text = "COSP (LT):"
                    lblMABerthedCaption.Text = "Berthed (LT):"
                    lblMAUnberthedCaption.Text = "Unberthed (LT):"
                    lblMANORCaption.Text = "NOR (LT):"
                    lblCODisComCaption.Text = "at (LT):"
                    lblCODisCmpCaption.Text = "at (LT):"
                    lblCOLoadComCaption.Text = "at (LT):"
                    lblCOLoadCmpCaption.Text = "at (LT):"
            End Select
        End With
    End Sub

    ''' <summary>
    ''' A _DRItemStatusView other than "View" or "Edit" skips both branches, but the status pictures
    ''' and completion boxes below are still updated.
    ''' </summary>
    Private Sub procSetUpView()

        Select Case _DRItemStatusView
            Case "View"

                For Each ctr As Control In Me.gboxMAGeneral.Controls
                    ' Is compares references, so a Tag is matched only when it is the same string
                    ' object as the literal. A Tag holding equal text in a different object is not
                    ' matched.
                    If ctr.Tag Is "E" Then
                        ctr.Visible = False
                    End If
                Next

                For Each ctr As Control In Me.gboxMAWeather.Controls
                    If ctr.Tag Is "E" Then
                        ctr.Visible = False
                    End If
                Next

                For Each ctr As Control In Me.gboxMAOperational.Controls
                    If ctr.Tag Is "E" Then
                        ctr.Visible = False
                    End If
                Next

                For Each ctr As Control In Me.Panel1.Controls
                    If ctr.Tag Is "E" Then
                        ctr.Visible = False
                    End If
                Next
                For Each ctr As Control In Me.Panel2.Controls
                    If ctr.Tag Is "E" Then
                        ctr.Visible = False
                    End If
                Next

                For Each ctr As Control In Me.panMANextPort.Controls
                    If ctr.Tag Is "E" Then
                        ctr.Visible = False
                    End If
                Next

                ' Tagged controls in the general, weather, operational, next-port and numbered
                ' panels are hidden. Those in the documents, CE body, delivery and stoppages
                ' panels are only disabled, so they stay visible. The CO body panel's tagged
                ' controls are hidden.
                For Each ctr As Control In Me.flpanMADocuments.Controls
                    If ctr.Tag Is "E" Then
                        ctr.Enabled = False
                    End If
                Next

                ' In this mode each section hides the inner TEXTBODY of its comment box and its
                ' completion check box, and shows image index 3 as its enable picture.
                Me.txtMAItemComments.TEXTBODY.Visible = False
                Me.tlpanChkMACompleted.Visible = False
                Me.tlpanpicDRItemMAEnablePicture.Image = imlStatusDX.Images(3)
                Call procSetFuelConsumptionReadOnly()
                Call procSetOilConsumptionReadOnly()

                For Each ctr As Control In Me.panItemBodyCE.Controls
                    If ctr.Tag Is "E" Then
                        ctr.Enabled = False
                    End If
                Next
                For Each ctr As Control In Me.flpanDelivery.Controls
                    If ctr.Tag Is "E" Then
                        ctr.Enabled = False
                    End If
                Next
                Me.txtCEItemComments.TEXTBODY.Visible = False
                Me.tlpanChkCECompleted.Visible = False
                Me.tlpanpicDRItemCEEnablePicture.Image = imlStatusDX.Images(3)

                For Each ctr As Control In Me.panItemBodyCO.Controls
                    If ctr.Tag Is "E" Then
                        ctr.Visible = False
                    End If
                Next
                For Each ctr As Control In Me.flpanStoppages.Controls
                    If ctr.Tag Is "E" Then
                        ctr.Enabled = False
                    End If
                Next
                Call procSetCargoDischargedReadOnly()
                Call procSetCargoLoadedReadOnly()
                Me.txtCOItemComments.TEXTBODY.Visible = False
                Me.tlpanChkCOCompleted.Visible = False
                Me.tlpanpicDRItemCOEnablePicture.Image = imlStatusDX.Images(3)
            Case "Edit"
                ' An AccessLevel above 5 grants all three sections. At 5 or below, the first two
                ' login characters grant one section and deny the other two; for example, login
                ' "CE…" at level 3 grants only CE. Any other prefix calls procSetUpAccess for no
                ' section, and a login shorter than two characters makes Substring throw.
                Select Case CInt(frmZALVINIA.ZALVINIA.User.AccessLevel)
                    Case Is > 5
                        Call procSetUpAccess("MA", "Granted")
                        Call procSetUpAccess("CE", "Granted")
                        Call procSetUpAccess("CO", "Granted")
                    Case Is <= 5
                        Select Case frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                            Case "MA"
                                Call procSetUpAccess("MA", "Granted")
                                Call procSetUpAccess("CE", "Denied")
                                Call procSetUpAccess("CO", "Denied")
                            Case "CE"
                                Call procSetUpAccess("MA", "Denied")
                                Call procSetUpAccess("CE", "Granted")
                                Call procSetUpAccess("CO", "Denied")
                            Case "CO"
                                Call procSetUpAccess("MA", "Denied")
                                Call procSetUpAccess("CE", "Denied")
                                Call procSetUpAccess("CO", "Granted")
                        End Select

                End Select

                ' Fields that do not apply to the item's phase are disabled, but only if they are
                ' currently visible. Hidden controls keep their Enabled state. The strings must
                ' match exactly, including "Manouvering".
                Select Case DRIType
                    Case "Sea"
                        If Me.txtMABerthed.Visible Then Me.txtMABerthed.Enabled = False
                        If Me.txtMAUnberthed.Visible Then Me.txtMAUnberthed.Enabled = False
                        If Me.cmbMAPortsLocal.Visible Then Me.cmbMAPortsLocal.Enabled = False
                        If Me.cmbMAAnchorOperation.Visible Then Me.cmbMAAnchorOperation.Enabled = False
                        If Me.txtMAAnchor.Visible Then Me.txtMAAnchor.Enabled = False

                    Case "Manouvering"
                        If Me.txtMABerthed.Visible Then Me.txtMABerthed.Enabled = False
                        If Me.txtMAUnberthed.Visible Then Me.txtMAUnberthed.Enabled = False
                        If Me.txtMACOSP.Visible Then Me.txtMACOSP.Enabled = False
                        If Me.txtMAEOSP.Visible Then Me.txtMAEOSP.Enabled = False
                        If Me.cmbMAAnchorOperation.Visible Then Me.cmbMAAnchorOperation.Enabled = False
                        If Me.txtMAAnchor.Visible Then Me.txtMAAnchor.Enabled = False

                    Case "Port"
                        If Me.txtMACOSP.Visible Then Me.txtMACOSP.Enabled = False
                        If Me.txtMAEOSP.Visible Then Me.txtMAEOSP.Enabled = False
                        If Me.cmbMAAnchorOperation.Visible Then Me.cmbMAAnchorOperation.Enabled = False
                        If Me.txtMAAnchor.Visible Then Me.txtMAAnchor.Enabled = False
                        If Me.txtMADraftAFT.Visible Then Me.txtMADraftAFT.Enabled = False
                        If Me.txtMADraftFWD.Visible Then Me.txtMADraftFWD.Enabled = False

                    Case "Anchor"
                        If Me.txtMABerthed.Visible Then Me.txtMABerthed.Enabled = False
                        If Me.txtMAUnberthed.Visible Then Me.txtMAUnberthed.Enabled = False
                        If Me.txtMACOSP.Visible Then Me.txtMACOSP.Enabled = False
                        If Me.txtMAEOSP.Visible Then Me.txtMAEOSP.Enabled = False

                End Select
                Call procShiftFromVtoE()
        End Select


        ' Status image index 2 means completed and index 0 means not. The check box is set from
        ' the same flag, replacing whatever procRefreshDataDRItem wrote from IsMACompleted if the
        ' two differ.
        If DRItemMAIsCompleted Then
            Me.tlpanpicDRItemMAStatusPicture.Image = imlStatusDX.Images(2)
            Me.tlpanChkMACompleted.Checked = True
        Else
            Me.tlpanpicDRItemMAStatusPicture.Image = imlStatusDX.Images(0)
            Me.tlpanChkMACompleted.Checked = False
        End If

        If DRItemCEIsCompleted Then
            Me.tlpanpicDRItemCEStatusPicture.Image = imlStatusDX.Images(2)
            Me.tlpanChkCECompleted.Checked = True
        Else
            Me.tlpanpicDRItemCEStatusPicture.Image = imlStatusDX.Images(0)
            Me.tlpanChkCECompleted.Checked = False
        End If

        ' The CO picture and check box are updated only for "Port" items. For other types they
        ' keep their previous state.
        If DRIType = "Port" Then
            If DRItemCOIsCompleted Then
                Me.tlpanpicDRItemCOStatusPicture.Image = imlStatusDX.Images(2)
                Me.tlpanChkCOCompleted.Checked = True
            Else
                Me.tlpanpicDRItemCOStatusPicture.Image = imlStatusDX.Images(0)
                Me.tlpanChkCOCompleted.Checked = False
            End If
        End If

        ' The overall item picture follows DRItemIsCompleted on its own; it is not derived from
        ' the three section flags here.
        If DRItemIsCompleted Then
            Me.tlpanpicDRItemStatusPicture.Image = imlStatusDX.Images(2)
        Else
            Me.tlpanpicDRItemStatusPicture.Image = imlStatusDX.Images(0)
        End If


        ' This step can only take access away. A button already disabled stays disabled, and an
        ' enabled one stays enabled only if GetAccessGranted approves it for the user's access
        ' level against the vessels connection string.
        If Me.cbtDWTCarriedCheck.Enabled Then Me.cbtDWTCarriedCheck.Enabled = GetAccessGranted("DRItem", "DWTCarriedCheck", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub


End Class
