' Drives the search results grid of the components manager form. A single click reads the focused
' row's entry from SearchItemList and stores its key, owning component and type in shared form
' fields. It then uses those fields to select the matching component and child record in this
' form, or to open a log or requisition window. A double click fills the same fields and, for
' components, parts and jobs, starts an edit or view routine. Closing the find criteria checklist
' sets one search flag per item position. Label printing and two maintenance summary reports start
' from menu items.
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSplashScreen
Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Works in two phases: first the focused entry's key, owning component number and type are
    ''' copied into SearchNumberSelected, SearchNumberComponent and SearchTypeSelected, then a
    ''' second Select Case acts on those fields. Because the fields persist on the form, a Type
    ''' outside the seven listed cases leaves the values from the previous click in place, and the
    ''' second phase acts on them again.
    ''' </summary>
    Private Sub BandedGridViewSearch_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles BandedGridViewSearch.RowClick

        ' With no focused row, the selection is cleared so the second phase does nothing.
        If Me.BandedGridViewSearch.FocusedRowHandle <> GridControl.InvalidRowHandle Then

            Try
                ' GetFocusedDataSourceRowIndex returns the index in the bound list rather than the
                ' visible row position, so SearchItemList lines up with the row even when the grid
                ' is sorted or grouped.
                Select Case SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).Type
                    Case "Component"

                        ' Components are keyed by Number, while every other result type below is
                        ' keyed by ItemStamp.
                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).Number
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Component"

                    Case "Part"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Part"

                    Case "Job"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Job"

                    Case "Work Order"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Work Order"

                    Case "Requisition Order"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Requisition Order"

                    Case "Log Report"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Log Report"

                    Case "Log Transaction"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Log Transaction"

                End Select

            Catch ex As Exception

                ' Any failure while reading the entry clears the key and type, so the second phase
                ' is skipped; SearchNumberComponent is not cleared and keeps its earlier value.
                SearchNumberSelected = ""
                SearchTypeSelected = ""
            End Try
        Else

            SearchNumberSelected = ""
            SearchTypeSelected = ""
        End If

        ' An empty key means no usable entry was read, so nothing is selected or opened.
        If SearchNumberSelected <> "" Then

            Select Case SearchTypeSelected

                Case "Component"

                    Me.RemoteSelectComponent(SearchNumberSelected)

                Case "Part"

                    ' The owning component is selected first and the part second; jobs, work
                    ' orders and requisition orders follow the same two-step order.
                    Me.RemoteSelectComponent(SearchNumberComponent)

                    Me.RemoteSelectPart(SearchNumberSelected)

                Case "Job"

                    Me.RemoteSelectComponent(SearchNumberComponent)

                    Me.RemoteSelectJob(SearchNumberSelected)

                Case "Work Order"

                    Me.RemoteSelectComponent(SearchNumberComponent)

                    Me.RemoteSelectWorkOrder(SearchNumberSelected)

                Case "Requisition Order"

                    ' When the owning component value is the literal "Consumables", no component
                    ' is selected in this form; the requisition order is instead shown through the
                    ' requisition orders manager window.
                    If SearchNumberComponent = "Consumables" Then

                        Me.procRemoteSelectRO()

                    Else

                        Me.RemoteSelectComponent(SearchNumberComponent)

                        Me.RemoteSelectRequisitionOrder(SearchNumberSelected)
                    End If
                Case "Log Report"

                    Me.RemoteSelectComponent(SearchNumberComponent)

                    ' ManageFrame is called with a key built from "LOGREP" and the vessel stamp,
                    ' and its Boolean result decides below whether a new log reports window may
                    ' open. The Frames entry for that key is adjusted before the result is
                    ' checked.
                    Dim CanOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Me.Vessel.ItemStamp, 1, "View")

                    If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Me.Vessel.ItemStamp).OpenedInstances = 1 Then

                        ' When exactly one instance is open and the frame has no selected keys
                        ' yet, an entry named "gridLR" with an empty value is added, so the frame
                        ' starts with one key.
                        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Me.Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then

                            frmZALVINIA.ZALVINIA.Frames("LOGREP" & Me.Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New modCls.clsItemSelectedKey("gridLR", "", False))
                        End If
                    End If

                    If CanOpen Then

                        ' The dialog receives SelectedComponentNumber, which the
                        ' RemoteSelectComponent call above has just moved to the searched
                        ' component. The report is selected by its stamp only after Show.
                        Dim Dialog As New frmLogReports(Me.Vessel, Me.SelectedComponentNumber, "", False, "ComponentsManager")
                        Dialog.Owner = Me
                        Dialog.Show()

                        Dialog.RemoteSelectJobReport(SearchNumberSelected)

                    Else

                        XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                Case "Log Transaction"

                    ' Unlike log reports, no component is selected in this form here; the
                    ' component number from the search entry goes straight to the transactions
                    ' dialog instead.
                    Dim CanOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGTRA" & Me.Vessel.ItemStamp, 1, "View")

                    If frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Me.Vessel.ItemStamp).OpenedInstances = 1 Then

                        If frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Me.Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then

                            frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Me.Vessel.ItemStamp).ItemSelectedKeys.Add("gridLT", New modCls.clsItemSelectedKey("gridLT", "", False))
                        End If
                    End If

                    If CanOpen Then

                        Dim Dialog As New frmLogTransactions(Me.Vessel, SearchNumberComponent, "")

                        ' Show(Me) makes this form the owner, which has the same effect as setting
                        ' Owner before Show in the log reports branch.
                        Dialog.Show(Me)

                        Dialog.RemoteSelectTransaction(SearchNumberSelected)

                    Else

                        XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Fills the same three fields as a single click. Only components, parts and jobs lead to an
    ''' action; the other types just store their values. A failure while reading is caught without
    ''' clearing the fields.
    ''' </summary>
    Private Sub BandedGridViewSearch_DoubleClick(sender As Object, e As EventArgs) Handles BandedGridViewSearch.DoubleClick
        If Me.BandedGridViewSearch.FocusedRowHandle <> GridControl.InvalidRowHandle Then

            Try
                Select Case SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).Type
                    Case "Component"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).Number
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Component"
                        ' The enabled state of the edit component menu item chooses between
                        ' editing and viewing. Parts use the same component routines as
                        ' components.
                        If Me.mnuEditComponent.Enabled = True Then
                            EditComponentProc()
                        Else
                            ViewComponentProc()
                        End If
                    Case "Part"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Part"
                        If Me.mnuEditComponent.Enabled = True Then
                            EditComponentProc()
                        Else
                            ViewComponentProc()
                        End If
                    Case "Job"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Job"

                        ' Jobs check the job edit button instead of the component menu item.
                        If Me.cbtEditJob.Enabled = True Then
                            procEditJobFromSearch()
                        Else
                            procViewJob()
                        End If

                    Case "Work Order"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Work Order"

                    Case "Requisition Order"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Requisition Order"

                    Case "Log Report"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Log Report"

                    Case "Log Transaction"

                        SearchNumberSelected = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ItemStamp
                        SearchNumberComponent = SearchItemList(Me.BandedGridViewSearch.GetFocusedDataSourceRowIndex).ComponentNumber
                        SearchTypeSelected = "Log Transaction"

                End Select

            Catch ex As Exception

            End Try
        Else

            SearchNumberSelected = ""
            SearchTypeSelected = ""
        End If
    End Sub

    ''' <summary>
    ''' Relies on SearchNumberSelected already holding the requisition order stamp, which the
    ''' RowClick handler sets before calling it.
    ''' </summary>
    Private Sub procRemoteSelectRO()

        Dim CanOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROMAN" & Me.Vessel.ItemStamp, 1, "View")

        ' Uses the same seeding rule as the log windows: with one open instance and no keys, a
        ' "gridRequisitionOrders" entry with an empty value is added.
        If frmZALVINIA.ZALVINIA.Frames("ROMAN" & Me.Vessel.ItemStamp).OpenedInstances = 1 Then

            If frmZALVINIA.ZALVINIA.Frames("ROMAN" & Me.Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then

                frmZALVINIA.ZALVINIA.Frames("ROMAN" & Me.Vessel.ItemStamp).ItemSelectedKeys.Add("gridRequisitionOrders", New modCls.clsItemSelectedKey("gridRequisitionOrders", "", False))
            End If
        End If

        If CanOpen Then

            Dim Dialog As New frmRequisitionOrdersManager(Vessel)
            Dialog.Owner = Me

            Dialog.Show()
            ' The order is selected after Show and then given focus.
            Dialog.RemoteSelectRequisitionOrder(SearchNumberSelected)
            Dialog.Focus()
        Else
            ' When ManageFrame refuses a new window, the owned forms are scanned instead. CType
            ' throws for any owned form that is not a requisition orders manager, and Continue For
            ' skips it. The first form that casts has the order selected and focused, and Exit For
            ' stops the scan. If none match, nothing happens and no message is shown.
            For i = 0 To Me.OwnedForms.Count - 1
                Try
                    CType(Me.OwnedForms(i), frmRequisitionOrdersManager).RemoteSelectRequisitionOrder(SearchNumberSelected)
                    CType(Me.OwnedForms(i), frmRequisitionOrdersManager).Focus()
                Catch ex As Exception
                    Continue For
                End Try
                Exit For
            Next
        End If

    End Sub

    ''' <summary>
    ''' Maps checklist positions to search flags: 0 components, 1 parts, 2 jobs, 3 requisition
    ''' orders, 4 work orders, 5 log reports, 6 log transactions. Only the Checked state sets a flag
    ''' to True, so an indeterminate item counts as False. Reordering the checklist items would
    ''' silently change which flag each one sets.
    ''' </summary>
    Private Sub chkFindCriteria_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles chkFindCriteria.Closed

        If Me.chkFindCriteria.Properties.Items(0).CheckState = CheckState.Checked Then

            flagFindComponents = True
        Else

            flagFindComponents = False
        End If

        If Me.chkFindCriteria.Properties.Items(1).CheckState = CheckState.Checked Then

            flagFindParts = True
        Else

            flagFindParts = False
        End If

        If Me.chkFindCriteria.Properties.Items(2).CheckState = CheckState.Checked Then

            flagFindJobs = True
        Else

            flagFindJobs = False
        End If

        If Me.chkFindCriteria.Properties.Items(3).CheckState = CheckState.Checked Then

            flagFindRO = True
        Else

            flagFindRO = False
        End If

        If Me.chkFindCriteria.Properties.Items(4).CheckState = CheckState.Checked Then

            flagFindWO = True
        Else

            flagFindWO = False
        End If

        If Me.chkFindCriteria.Properties.Items(5).CheckState = CheckState.Checked Then

            flagFindLogReports = True
        Else

            flagFindLogReports = False
        End If

        If Me.chkFindCriteria.Properties.Items(6).CheckState = CheckState.Checked Then

            flagFindLogTransactions = True
        Else

            flagFindLogTransactions = False
        End If

    End Sub
    Private Sub PrintLabels_Click(sender As Object, e As EventArgs) Handles PrintLabels.Click

        ' The labels dialog opens only when ManageFrame allows it for the "LABEPRI" key of this
        ' vessel. It is built for the currently selected component, not for the search selection.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "LABEPRI" & Me.Vessel.ItemStamp, 1, "View") Then

            Dim Dialog As New dlgPrintoutLabels(Vessel, "Component", SelectedComponentNumber)

            Dialog.Owner = Me

            Dialog.Show()

        Else

            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    Private Sub mnuMaintenanceSummaryTechnical_Click(sender As Object, e As EventArgs) Handles mnuMaintenanceSummaryTechnical.Click
        ' The wait form covers the time taken to build the report and is closed before the preview
        ' appears. This handler and the electrical one differ only in the category string passed
        ' to the report.
        SplashScreenManager.ShowForm(Me, GetType(WaitSummary))

        Dim Report As New repMaintenanceSummary(Me.Vessel, frmZALVINIA.ZALVINIA.User, "Technical")
        Dim prt As New ReportPrintTool(Report, False)
        SplashScreenManager.CloseForm()
        prt.ShowRibbonPreview()
    End Sub

    Private Sub mnuMaintenanceSummaryElectrical_Click(sender As Object, e As EventArgs) Handles mnuMaintenanceSummaryElectrical.Click
        SplashScreenManager.ShowForm(Me, GetType(WaitSummary))

        ' The category string here is "Electric", while the menu item is named electrical.
        Dim Report As New repMaintenanceSummary(Me.Vessel, frmZALVINIA.ZALVINIA.User, "Electric")
        Dim prt As New ReportPrintTool(Report, False)
        SplashScreenManager.CloseForm()
        prt.ShowRibbonPreview()
    End Sub
End Class
