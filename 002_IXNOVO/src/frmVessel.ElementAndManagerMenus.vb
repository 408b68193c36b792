' Handlers for the vessel form's menu, which open per-vessel manager windows, add daily-report
' elements of four kinds, and delete one element or a whole daily report. Window-opening handlers
' first ask frmZALVINIA.ZALVINIA.ManageFrame for permission under a key built from the vessel's
' IMO number plus a suffix. They then look up the frame entry under that key and give it a
' starting selection before showing the form. Element and report handlers share the form's
' DailyReport object, the selection fields (flagDRItemStampSelected, flagIsDRHeaderSelected,
' flagIsDRItemSelected) and the controls in scrolDailyReport, tagged "DR" for the header and "DRI"
' for items. After changing the model they call ResizeDRControls and, where selection changes,
' procSetUpButtons.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Export
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraTreeList
Imports MySql.Data.MySqlClient
Imports IXNOVO.modProcs
Imports IXNOVO.modVariables

Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables Declaration"

#End Region

    ''' <summary>
    ''' Opens the oils manager for this vessel. The frame key is the IMO number with "OilsManager"
    ''' appended, so vessel 9876543 uses "9876543OilsManager", and windows for different vessels are
    ''' counted separately.
    ''' </summary>
    Private Sub mnuOils_Click(sender As System.Object, e As System.EventArgs) Handles mnuOils.Click

        Dim flagCanOpen As Boolean

        ' ManageFrame is called with the action "Open", the key, the value 1 and the mode "View".
        ' Its Boolean result alone decides below whether a window is shown.
        flagCanOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", Vessel.VesselIMONo & "OilsManager", 1, "View")
        ' Runs after ManageFrame, whatever it returned, and expects Frames to already hold an
        ' entry for this key. When exactly one instance is recorded and no selection key exists
        ' yet, an entry named after the form's list control "lstOils" is seeded with an empty
        ' value and False.
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsManager").OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Add("lstOils", New modCls.clsItemSelectedKey("lstOils", "", False))
            End If
        End If
        ' When ManageFrame refuses, the user only gets a message and no form is created.
        If flagCanOpen = True Then
            Dim oForm As New frmOilsManager
            ' The manager receives the vessel's ItemStamp rather than the IMO number or connection
            ' strings.
            oForm.flgVesselItemStamp = Vessel.ItemStamp
            ' Setting Owner makes this an owned window: WinForms keeps it above this form and
            ' minimizes and closes it along with it.
            oForm.Owner = Me
            oForm.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same open-and-seed sequence as the oils manager, under the suffix "CargoesManager", with the
    ''' seeded selection key named after "lstCargoes".
    ''' </summary>
    Private Sub mnuCargoes_Click(sender As System.Object, e As System.EventArgs) Handles mnuCargoes.Click

        Dim flagCanOpen As Boolean

        flagCanOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", Vessel.VesselIMONo & "CargoesManager", 1, "View")
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys.Add("lstCargoes", New modCls.clsItemSelectedKey("lstCargoes", "", False))
            End If
        End If
        If flagCanOpen = True Then
            Dim oForm As New frmCargoesManager
            oForm.flgVesselItemStamp = Vessel.ItemStamp
            oForm.Owner = Me
            oForm.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same open-and-seed sequence under "HydrostaticsManager", seeding a key for the grid
    ''' "dbgHydrostatics".
    ''' </summary>
    Private Sub mnuHydrostatics_Click(sender As System.Object, e As System.EventArgs) Handles mnuHydrostatics.Click

        Dim flagCanOpen As Boolean

        flagCanOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", Vessel.VesselIMONo & "HydrostaticsManager", 1, "View")
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys.Add("dbgHydrostatics", New modCls.clsItemSelectedKey("dbgHydrostatics", "", False))
            End If
        End If
        If flagCanOpen = True Then
            ' Unlike the oils and cargoes managers, this form gets the IMO number and both
            ' connection strings through its constructor, not the vessel ItemStamp.
            Dim oForm As New frmHydrostaticsManager(Vessel.VesselIMONo, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            oForm.Owner = Me
            oForm.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same open-and-seed sequence under "CIIDataManager", seeding a key for "dbgCIIData".
    ''' </summary>
    Private Sub mnuCIIData_Click(sender As System.Object, e As System.EventArgs) Handles mnuCIIData.Click

        Dim flagCanOpen As Boolean

        flagCanOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", Vessel.VesselIMONo & "CIIDataManager", 1, "View")
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys.Add("dbgCIIData", New modCls.clsItemSelectedKey("dbgCIIData", "", False))
            End If
        End If
        If flagCanOpen = True Then
            ' Receives the IMO number and both connection strings through its constructor, like
            ' the hydrostatics manager.
            Dim oForm As New frmCIIDataManager(Vessel.VesselIMONo, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            oForm.Owner = Me
            oForm.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same open-and-seed sequence under "ETSPhaseInDataManager", seeding a key for
    ''' "dbgETSPhaseInData".
    ''' </summary>
    Private Sub mnuETSPhaseinData_Click(sender As System.Object, e As System.EventArgs) Handles mnuETSPhaseinData.Click

        Dim flagCanOpen As Boolean

        flagCanOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", Vessel.VesselIMONo & "ETSPhaseInDataManager", 1, "View")
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys.Add("dbgETSPhaseInData", New modCls.clsItemSelectedKey("dbgETSPhaseInData", "", False))
            End If
        End If
        If flagCanOpen = True Then
            ' Only the database connection string is passed here, not the vessels connection
            ' string.
            Dim oForm As New frmETSPhaseInDataManager(Vessel.VesselIMONo, Vessel.DatabaseConnectionString)
            oForm.Owner = Me
            oForm.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Appends a "Sea" element to the current daily report, then updates the UI: marks the report
    ''' not completed, draws the new element and scrolls to it. The manouvering and anchorage
    ''' handlers repeat this body with a different type string, and the port-stay handler also
    ''' leaves out the draft copy.
    ''' </summary>
    Private Sub mnuSeaPassage_Click(sender As System.Object, e As System.EventArgs) Handles mnuSeaPassage.Click

        Dim flagCanAddItem As Boolean = True
        Dim oDRItem As clsDRItem

        ' Adding is allowed only when the header is not new and no existing element is new. A
        ' report with zero elements passes, but one unsaved element anywhere blocks the add and
        ' leads to the message at the end.
        If DailyReport.DRHeader.IsNew = False Then
            If DailyReport.DRItems.DRItemsCollection.Count <> 0 Then
                flagCanAddItem = True
                ' Every element is checked; the flag only ever goes from True to False inside this
                ' loop.
                For i = 0 To DailyReport.DRItems.DRItemsCollection.Count - 1
                    If DailyReport.DRItems.DRItemsCollection.ElementAt(i).Value.IsNew = True Then
                        flagCanAddItem = False
                    End If
                Next
            Else
                flagCanAddItem = True
            End If
        Else
            flagCanAddItem = False
        End If

        If flagCanAddItem = True Then

            If flagCanAddItem = True Then

                Dim oDRItems As clsDRItems

                ' A second clsDRItems collection is built from the same report. Only its element
                ' at index 0 is read, to seed drafts and the start hour.
                oDRItems = New clsDRItems(DailyReport, False, True)
                oDRItem = New clsDRItem(DailyReport.DRHeader, "Sea")
                oDRItem.IsEdited = True
                oDRItem.OwnerVoyageNumber = DailyReport.DRHeader.OwnerVoyageNumber
                oDRItem.ChartererVoyageNumber = DailyReport.DRHeader.ChartererVoyageNumber
                ' Default start hour is the header's HourFrom. It is kept when the second
                ' collection is empty, or when the report itself has no elements yet.
                oDRItem.HourBegin = DailyReport.DRHeader.HourFrom
                ' Example: the report already holds one element and the first element of oDRItems
                ' has HourEnd 14:30, so the new element starts at 14:30 and copies that element's
                ' forward and aft drafts. If the report had no elements, the drafts would still be
                ' copied but the start would stay at HourFrom.
                If oDRItems.DRItemsCollection.Count <> 0 Then
                    oDRItem.DraftFWD = oDRItems.DRItemsCollection.ElementAt(0).Value.DraftFWD
                    oDRItem.DraftAFT = oDRItems.DRItemsCollection.ElementAt(0).Value.DraftAFT
                    If DailyReport.DRItems.DRItemsCollection.Count = 0 Then
                        oDRItem.HourBegin = DailyReport.DRHeader.HourFrom
                    Else
                        oDRItem.HourBegin = oDRItems.DRItemsCollection.ElementAt(0).Value.HourEnd
                    End If
                End If
                ' The new element goes into both DRItems and DRItemsGhosts under the same
                ' ItemStamp key. The delete handler removes it from both by that key.
                DailyReport.DRItems.DRItemsCollection.Add(oDRItem.ItemStamp, oDRItem)
                DailyReport.DRItemsGhosts.DRItemsCollection.Add(oDRItem.ItemStamp, oDRItem)
                ' Adding an element reopens the report: the model flag is cleared here and the
                ' header's Completed checkbox is unticked just below, so both stay in step.
                DailyReport.IsCompleted = False

                ' The element is fetched back from the collection by its stamp and drawn, then the
                ' controls are laid out again before the scroll search.
                funLoadGraphicDRItem(DailyReport.DRItems.DRItemsCollection.Item(oDRItem.ItemStamp), False)
                ResizeDRControls()

                ' Only the control tagged "DR" is cast to ctrlDRHeader, so the header checkbox is
                ' reached without touching item controls.
                For Each oControl As Control In scrolDailyReport.Controls
                    If oControl.Tag Is "DR" Then
                        TryCast(oControl, ctrlDRHeader).tlpanchkCompleted.Checked = False
                    End If
                Next

                ' Finds the item control whose DRItemItemStamp matches the new element. It is
                ' scrolled into view and kept in flagVScroll.
                For Each oControl As Control In scrolDailyReport.Controls
                    If oControl.Tag Is "DRI" Then
                        Dim oCtrlDRItem As ctrlDRItem
                        oCtrlDRItem = TryCast(oControl, ctrlDRItem)
                        If oDRItem.ItemStamp = oCtrlDRItem.DRItemItemStamp Then
                            scrolDailyReport.ScrollControlIntoView(oCtrlDRItem)
                            flagVScroll = oCtrlDRItem
                        End If
                    End If
                Next

            End If

        Else
            ' Shown both when the header is still new and when an unsaved element exists.
            XtraMessageBox.Show("Can't add new element. Daily report is not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        oDRItem = Nothing

    End Sub

    ''' <summary>
    ''' Same add sequence as the sea passage handler, with the element type "Manouvering": same
    ''' eligibility check, draft copy and start-hour rule.
    ''' </summary>
    Private Sub mnuManouvering_Click(sender As System.Object, e As System.EventArgs) Handles mnuManouvering.Click

        Dim flagCanAddItem As Boolean = True
        Dim oDRItem As clsDRItem

        If DailyReport.DRHeader.IsNew = False Then
            If DailyReport.DRItems.DRItemsCollection.Count <> 0 Then
                flagCanAddItem = True
                For i = 0 To DailyReport.DRItems.DRItemsCollection.Count - 1
                    If DailyReport.DRItems.DRItemsCollection.ElementAt(i).Value.IsNew = True Then
                        flagCanAddItem = False
                    End If
                Next
            Else
                flagCanAddItem = True
            End If
        Else
            flagCanAddItem = False
        End If

        If flagCanAddItem = True Then

            If flagCanAddItem = True Then

                Dim oDRItems As clsDRItems

                oDRItems = New clsDRItems(DailyReport, False, True)
                oDRItem = New clsDRItem(DailyReport.DRHeader, "Manouvering")
                oDRItem.IsEdited = True
                oDRItem.OwnerVoyageNumber = DailyReport.DRHeader.OwnerVoyageNumber
                oDRItem.ChartererVoyageNumber = DailyReport.DRHeader.ChartererVoyageNumber
                oDRItem.HourBegin = DailyReport.DRHeader.HourFrom
                If oDRItems.DRItemsCollection.Count <> 0 Then
                    oDRItem.DraftFWD = oDRItems.DRItemsCollection.ElementAt(0).Value.DraftFWD
                    oDRItem.DraftAFT = oDRItems.DRItemsCollection.ElementAt(0).Value.DraftAFT
                    If DailyReport.DRItems.DRItemsCollection.Count = 0 Then
                        oDRItem.HourBegin = DailyReport.DRHeader.HourFrom
                    Else
                        oDRItem.HourBegin = oDRItems.DRItemsCollection.ElementAt(0).Value.HourEnd
                    End If
                End If
                DailyReport.DRItems.DRItemsCollection.Add(oDRItem.ItemStamp, oDRItem)
                DailyReport.DRItemsGhosts.DRItemsCollection.Add(oDRItem.ItemStamp, oDRItem)
                DailyReport.IsCompleted = False

                funLoadGraphicDRItem(DailyReport.DRItems.DRItemsCollection.Item(oDRItem.ItemStamp), False)
                ResizeDRControls()

                For Each oControl As Control In scrolDailyReport.Controls
                    If oControl.Tag Is "DR" Then
                        TryCast(oControl, ctrlDRHeader).tlpanchkCompleted.Checked = False
                    End If
                Next

                For Each oControl As Control In scrolDailyReport.Controls
                    If oControl.Tag Is "DRI" Then
                        Dim oCtrlDRItem As ctrlDRItem
                        oCtrlDRItem = TryCast(oControl, ctrlDRItem)
                        If oDRItem.ItemStamp = oCtrlDRItem.DRItemItemStamp Then
                            scrolDailyReport.ScrollControlIntoView(oCtrlDRItem)
                            flagVScroll = oCtrlDRItem
                        End If
                    End If
                Next

            End If

        Else
            XtraMessageBox.Show("Can't add new element. Daily report is not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        oDRItem = Nothing

    End Sub

    ''' <summary>
    ''' Same add sequence as the sea passage handler, with the element type "Anchor".
    ''' </summary>
    Private Sub mnuAnchorage_Click(sender As System.Object, e As System.EventArgs) Handles mnuAnchorage.Click

        Dim flagCanAddItem As Boolean = True
        Dim oDRItem As clsDRItem

        If DailyReport.DRHeader.IsNew = False Then
            If DailyReport.DRItems.DRItemsCollection.Count <> 0 Then
                flagCanAddItem = True
                For i = 0 To DailyReport.DRItems.DRItemsCollection.Count - 1
                    If DailyReport.DRItems.DRItemsCollection.ElementAt(i).Value.IsNew = True Then
                        flagCanAddItem = False
                    End If
                Next
            Else
                flagCanAddItem = True
            End If
        Else
            flagCanAddItem = False
        End If

        If flagCanAddItem = True Then

            If flagCanAddItem = True Then

                Dim oDRItems As clsDRItems

                oDRItems = New clsDRItems(DailyReport, False, True)
                oDRItem = New clsDRItem(DailyReport.DRHeader, "Anchor")
                oDRItem.IsEdited = True
                oDRItem.OwnerVoyageNumber = DailyReport.DRHeader.OwnerVoyageNumber
                oDRItem.ChartererVoyageNumber = DailyReport.DRHeader.ChartererVoyageNumber
                oDRItem.HourBegin = DailyReport.DRHeader.HourFrom
                If oDRItems.DRItemsCollection.Count <> 0 Then
                    oDRItem.DraftFWD = oDRItems.DRItemsCollection.ElementAt(0).Value.DraftFWD
                    oDRItem.DraftAFT = oDRItems.DRItemsCollection.ElementAt(0).Value.DraftAFT
                    If DailyReport.DRItems.DRItemsCollection.Count = 0 Then
                        oDRItem.HourBegin = DailyReport.DRHeader.HourFrom
                    Else
                        oDRItem.HourBegin = oDRItems.DRItemsCollection.ElementAt(0).Value.HourEnd
                    End If
                End If
                DailyReport.DRItems.DRItemsCollection.Add(oDRItem.ItemStamp, oDRItem)
                DailyReport.DRItemsGhosts.DRItemsCollection.Add(oDRItem.ItemStamp, oDRItem)
                DailyReport.IsCompleted = False

                funLoadGraphicDRItem(DailyReport.DRItems.DRItemsCollection.Item(oDRItem.ItemStamp), False)
                ResizeDRControls()

                For Each oControl As Control In scrolDailyReport.Controls
                    If oControl.Tag Is "DR" Then
                        TryCast(oControl, ctrlDRHeader).tlpanchkCompleted.Checked = False
                    End If
                Next

                For Each oControl As Control In scrolDailyReport.Controls
                    If oControl.Tag Is "DRI" Then
                        Dim oCtrlDRItem As ctrlDRItem
                        oCtrlDRItem = TryCast(oControl, ctrlDRItem)
                        If oDRItem.ItemStamp = oCtrlDRItem.DRItemItemStamp Then
                            scrolDailyReport.ScrollControlIntoView(oCtrlDRItem)
                            flagVScroll = oCtrlDRItem
                        End If
                    End If
                Next

            End If

        Else
            XtraMessageBox.Show("Can't add new element. Daily report is not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        oDRItem = Nothing

    End Sub

    ''' <summary>
    ''' Same add sequence with the element type "Port". Drafts are not copied from the first element
    ''' of the second collection; only the start hour is taken from it.
    ''' </summary>
    Private Sub mnuPortStay_Click(sender As System.Object, e As System.EventArgs) Handles mnuPortStay.Click

        Dim flagCanAddItem As Boolean = True
        Dim oDRItem As clsDRItem

        If DailyReport.DRHeader.IsNew = False Then
            If DailyReport.DRItems.DRItemsCollection.Count <> 0 Then
                flagCanAddItem = True
                For i = 0 To DailyReport.DRItems.DRItemsCollection.Count - 1
                    If DailyReport.DRItems.DRItemsCollection.ElementAt(i).Value.IsNew = True Then
                        flagCanAddItem = False
                    End If
                Next
            Else
                flagCanAddItem = True
            End If
        Else
            flagCanAddItem = False
        End If

        If flagCanAddItem = True Then

            If flagCanAddItem = True Then

                Dim oDRItems As clsDRItems

                oDRItems = New clsDRItems(DailyReport, False, True)
                oDRItem = New clsDRItem(DailyReport.DRHeader, "Port")
                oDRItem.IsEdited = True
                oDRItem.OwnerVoyageNumber = DailyReport.DRHeader.OwnerVoyageNumber
                oDRItem.ChartererVoyageNumber = DailyReport.DRHeader.ChartererVoyageNumber
                oDRItem.HourBegin = DailyReport.DRHeader.HourFrom
                ' Only HourBegin depends on the second collection here: it is the first element's
                ' HourEnd when the report already has elements, otherwise the header's HourFrom.
                If oDRItems.DRItemsCollection.Count <> 0 Then
                    If DailyReport.DRItems.DRItemsCollection.Count = 0 Then
                        oDRItem.HourBegin = DailyReport.DRHeader.HourFrom
                    Else
                        oDRItem.HourBegin = oDRItems.DRItemsCollection.ElementAt(0).Value.HourEnd
                    End If
                End If
                DailyReport.DRItems.DRItemsCollection.Add(oDRItem.ItemStamp, oDRItem)
                DailyReport.DRItemsGhosts.DRItemsCollection.Add(oDRItem.ItemStamp, oDRItem)
                DailyReport.IsCompleted = False

                funLoadGraphicDRItem(DailyReport.DRItems.DRItemsCollection.Item(oDRItem.ItemStamp), False)
                ResizeDRControls()

                For Each oControl As Control In scrolDailyReport.Controls
                    If oControl.Tag Is "DR" Then
                        TryCast(oControl, ctrlDRHeader).tlpanchkCompleted.Checked = False
                    End If
                Next

                For Each oControl As Control In scrolDailyReport.Controls
                    If oControl.Tag Is "DRI" Then
                        Dim oCtrlDRItem As ctrlDRItem
                        oCtrlDRItem = TryCast(oControl, ctrlDRItem)
                        If oDRItem.ItemStamp = oCtrlDRItem.DRItemItemStamp Then
                            scrolDailyReport.ScrollControlIntoView(oCtrlDRItem)
                            flagVScroll = oCtrlDRItem
                        End If
                    End If
                Next

            End If

        Else
            XtraMessageBox.Show("Can't add new element. Daily report is not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        oDRItem = Nothing

    End Sub

    ''' <summary>
    ''' After confirmation, removes the selected element from the panel, the database and both
    ''' in-memory collections.
    ''' </summary>
    Private Sub mnuDeleteDRElement_Click(sender As System.Object, e As System.EventArgs) Handles mnuDeleteDRElement.Click

        If XtraMessageBox.Show("Delete selected Daily Report element ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

            For Each oControl As Control In scrolDailyReport.Controls
                If oControl.Tag Is "DRI" Then
                    Dim oCtrlDRItem As ctrlDRItem
                    oCtrlDRItem = TryCast(oControl, ctrlDRItem)
                    ' The control is found by its own selected flag. The data calls below use
                    ' flagDRItemStampSelected instead, so that field must hold the stamp of this
                    ' same element.
                    If oCtrlDRItem.DRItemIsSelected = True Then
                        scrolDailyReport.Controls.Remove(oCtrlDRItem)
                        oCtrlDRItem.Dispose()
                        ' The element's own UpdateDelete runs first, while it is still in the
                        ' collection, because it is looked up there by key.
                        DailyReport.DRItems.DRItemsCollection(flagDRItemStampSelected).UpdateDelete(False, "")
                        ' The engineering-report detail record shares the element's stamp. It is
                        ' loaded by that stamp and deleted with it.
                        Dim oCIIDetailItem As New cls_EngineeringReportDetailItem(flagDRItemStampSelected, Vessel.DatabaseConnectionString)
                        oCIIDetailItem.UpdateDelete(False, "")
                        ' Removing from both DRItems and DRItemsGhosts undoes the double insert
                        ' made when the element was added.
                        DailyReport.DRItems.DRItemsCollection.Remove(flagDRItemStampSelected)
                        DailyReport.DRItemsGhosts.DRItemsCollection.Remove(flagDRItemStampSelected)
                        ' Clearing the selection before ResizeDRControls and procSetUpButtons lets
                        ' those run with nothing selected.
                        flagDRItemStampSelected = ""
                        flagIsDRHeaderSelected = False
                        flagIsDRItemSelected = False
                        ResizeDRControls()
                        procSetUpButtons()
                    End If
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' After confirmation, deletes the selected daily report: it clears the panel, marks the header
    ''' and every element deleted, saves, removes the linked engineering-report records and reloads
    ''' the form's data.
    ''' </summary>
    Private Sub mnuDeleteDR_Click(sender As System.Object, e As System.EventArgs) Handles mnuDeleteDR.Click

        If XtraMessageBox.Show("Delete Daily Report ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

            For Each oControl As Control In scrolDailyReport.Controls
                If oControl.Tag Is "DR" Then
                    Dim oCtrlDRHeader As ctrlDRHeader
                    oCtrlDRHeader = TryCast(oControl, ctrlDRHeader)
                    ' Runs only for the header control whose DRIsSelected flag is set.
                    If oCtrlDRHeader.DRIsSelected = True Then
                        ' The controls are copied to an array before Clear, because Clear in
                        ' WinForms detaches controls without disposing them. The array keeps a
                        ' reference to each one so it can be disposed afterwards.
                        Dim oDRControls(scrolDailyReport.Controls.Count - 1) As Control
                        scrolDailyReport.Controls.CopyTo(oDRControls, 0)
                        scrolDailyReport.Controls.Clear()
                        For Each oDRControl As Control In oDRControls
                            oDRControl.Dispose()
                        Next
                        oCtrlDRHeader.Dispose()
                        ' Deletion is by flags: the header and each element get IsDeleted, and
                        ' DailyReport.Update is then called to save them.
                        DailyReport.DRHeader.IsDeleted = True
                        For i = 0 To DailyReport.DRItems.DRItemsCollection.Count - 1
                            DailyReport.DRItems.DRItemsCollection.ElementAt(i).Value.IsDeleted = True
                        Next
                        ' The elements stay in DRItems after Update, and the loop below relies on
                        ' that to get each element's stamp.
                        DailyReport.Update()
                        ' The engineering-report report record is keyed by the header's ItemStamp,
                        ' and each detail record by an element's ItemStamp. Details are deleted in
                        ' the loop before the report record itself.
                        Dim oCIIItem As New cls_EngineeringReportReportItem(DailyReport.DRHeader.ItemStamp, Vessel.DatabaseConnectionString)
                        For i = 0 To DailyReport.DRItems.DRItemsCollection.Count - 1
                            Dim oCIIDetailItem As New cls_EngineeringReportDetailItem(DailyReport.DRItems.DRItemsCollection.ElementAt(i).Value.ItemStamp, Vessel.DatabaseConnectionString)
                            oCIIDetailItem.UpdateDelete(False, "")
                        Next
                        oCIIItem.UpdateDelete(False, "")
                        ' All selection and edit flags are reset. flagCanClose is set to True
                        ' because nothing is left unsaved once the report is gone.
                        flagDRItemStampSelected = ""
                        flagIsDRHeaderSelected = False
                        flagIsDRItemSelected = False
                        flagIsDREditied = False
                        flagCanClose = True
                        ResizeDRControls()
                        ' The main data and the CII data for the year held in flagCIIYear are
                        ' reloaded so the grids no longer show the deleted report.
                        procRefreshData(False)
                        procRefreshCIIData(flagCIIYear)
                        procSetUpButtons()
                    End If
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Same open-and-seed sequence under "FuelsOperations", seeding a key for "dbgOperations", but
    ''' the form is shown modally.
    ''' </summary>
    Private Sub mnuFuelsOperations_Click(sender As System.Object, e As System.EventArgs) Handles mnuFuelsOperations.Click

        Dim flagCanOpen As Boolean

        flagCanOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", Vessel.VesselIMONo & "FuelsOperations", 1, "View")
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "FuelsOperations").OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Add("dbgOperations", New modCls.clsItemSelectedKey("dbgOperations", "", False))
            End If
        End If
        If flagCanOpen = True Then
            Dim oForm As New frmFuelsOperations
            oForm.flgVesselItemStamp = Vessel.ItemStamp
            ' ShowDialog blocks this handler until the operations window closes, and no Owner is
            ' set here, unlike the other managers.
            oForm.ShowDialog()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

End Class
