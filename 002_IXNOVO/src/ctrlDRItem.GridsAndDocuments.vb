' Implements the checks, grid locking, layout and document commands of a daily-report item control
' that is expected to sit on a frmVessel form. The grid validators clear a grid's Tag, select
' cells to drive the grid's own checks, and treat any text left in Tag as failure. For oil
' consumption they also add or remove monitoring item 3201 on the parent form. The completion
' check boxes run the section validator before setting the MA, CE or CO completed flag and calling
' procSetUpView, and the comment boxes re-stack the section panels and ask the parent form to
' re-lay its item controls. The document commands open one dlgDocumentNewEdit through the ZALVINIA
' frame manager, then reload the item's enclosed documents and the dbgDocuments table when the
' frame asks for a refresh.
Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

#Region "Validations"

    ''' <summary>
    ''' Returns False only when cell selection leaves text in the grid's Tag, after showing a
    ''' message; an empty grid passes. When the CE section is completed, a passing grid also
    ''' refreshes monitoring item 3201 on the parent frmVessel.
    ''' </summary>
    Private Function dbgItemOilConsumptionValidated() As Boolean

        Dim r, totErrors As Integer

        Dim returnValue As Boolean = True

        ' Both branches run the same Tag check, but only the CE-completed branch touches
        ' monitoring data.
        If _DRItemCEIsCompleted Then

            ' Clearing Tag first means only text written during the selections below can fail the
            ' check.
            dbgItemOilConsumption.Tag = ""

            'We need to select every single cell to check Is empty function
            If dbgItemOilConsumption.Rows.Count <> 0 Then

                For r = 0 To dbgItemOilConsumption.Rows.Count - 1
                    dbgItemOilConsumption.Rows(r).Cells(1).Selected = True
                Next
                ' The last selection lands on row 0, column 2, so Rows(0) must exist; the Count
                ' check above guarantees that.
                dbgItemOilConsumption.Rows(0).Cells(2).Selected = True


                If dbgItemOilConsumption.Tag.ToString() = "" Then
                    '(@20201223) Monitoring items related to cylinder oil hours and assessment report for Starszy Mechanik
                    '------------------------------------------------------------------------------------------
                    totErrors = 0

                    ' A row counts as an error when column 1 parses as a number equal to 0 and
                    ' column 3 is not blank. For example, a row with "0" in column 1 and any text
                    ' in column 3 counts, but "0" with a blank column 3, or "2.5" with text, does
                    ' not.
                    For r = 0 To dbgItemOilConsumption.Rows.Count - 1
                        If IsNumeric(dbgItemOilConsumption.Rows(r).Cells(1).Value) AndAlso (CDbl(dbgItemOilConsumption.Rows(r).Cells(1).Value) = 0 _
                        AndAlso Convert.ToString(dbgItemOilConsumption.Rows(r).Cells(3).Value) <> "") Then
                            totErrors += 1
                        End If
                    Next
                    ' If any row counts, item 3201 is added to the parent's monitoring list unless
                    ' it is already present, keyed by the header number and DRItemQueue. Otherwise
                    ' it is removed for this queue, so clearing the last error also clears the
                    ' item. The second GetMonitoringData argument is True only on the add path.
                    If totErrors <> 0 Then
                        ' This cast relies on ParentForm being a frmVessel with a loaded
                        ' DailyReport and header.
                        Dim myMonitoringItem As New clsDRMonitoring(3201, TryCast(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number,
                                                    Me.DRItemQueue, "Starszy Mechanik",
                                                    _DRDatabaseConnectionString)

                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                    Else
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(3201, Me.DRItemQueue)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                    End If
                    '-------------------------------------------------------------------------------------------------
                    returnValue = True
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Oil consumption  worksheet data not entered properly.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    returnValue = False
                End If

            Else
                returnValue = True
            End If

        Else

            ' Same cell-selection check as above, without the monitoring update, for when the CE
            ' section is not completed.
            dbgItemOilConsumption.Tag = ""

            'We need to select every single cell to check Is empty function
            If dbgItemOilConsumption.Rows.Count <> 0 Then

                For r = 0 To dbgItemOilConsumption.Rows.Count - 1
                    dbgItemOilConsumption.Rows(r).Cells(1).Selected = True
                Next
                dbgItemOilConsumption.Rows(0).Cells(2).Selected = True

                If dbgItemOilConsumption.Tag.ToString() = "" Then
                    returnValue = True
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Oil consumption  worksheet data not entered properly.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    returnValue = False
                End If

            Else
                ' With no rows there is nothing to check, so an empty grid always passes.
                returnValue = True
            End If

        End If

        Return returnValue

    End Function

    ''' <summary>
    ''' Selects column 3 of every row, then row 0 again, and fails only if Tag is non-empty
    ''' afterwards. An empty grid passes without any selection.
    ''' </summary>
    Private Function dbgItemCargoDischargedValidated() As Boolean

        Dim r As Integer

        dbgCargoesDischarged.Tag = ""

        If dbgCargoesDischarged.Rows.Count <> 0 Then

            For r = 0 To dbgCargoesDischarged.Rows.Count - 1
                dbgCargoesDischarged.Rows(r).Cells(3).Selected = True
            Next
            dbgCargoesDischarged.Rows(0).Cells(3).Selected = True

            If dbgCargoesDischarged.Tag.ToString() = "" Then
                Return True
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Cargo discharging  worksheet data not entered properly.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Same pattern as the discharged-cargo check, applied to the loaded-cargo grid.
    ''' </summary>
    Private Function dbgItemCargoLoadedValidated() As Boolean

        Dim r As Integer

        dbgCargoesLoaded.Tag = ""

        If dbgCargoesLoaded.Rows.Count <> 0 Then

            For r = 0 To dbgCargoesLoaded.Rows.Count - 1
                dbgCargoesLoaded.Rows(r).Cells(3).Selected = True
            Next
            dbgCargoesLoaded.Rows(0).Cells(3).Selected = True

            If dbgCargoesLoaded.Tag.ToString() = "" Then
                Return True
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Cargo loading  worksheet data not entered properly.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Passes each edited cell of the fuel grid to the row-based range check below.
    ''' </summary>
    Private Sub dbgItemFuelConsumptionCellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dbgItemFuelConsumption.CellValidating
        Dim myDataGrid As DataGridView = CType(sender, DataGridView)
        procValidateDbgFuelConsumptionCells(myDataGrid, e, e.Cancel)
    End Sub

    Private Sub dbgItemOilConsumptionCellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dbgItemOilConsumption.CellValidating
        Dim myDataGrid As DataGridView = CType(sender, DataGridView)
        procValidateDbgOilConsumptionCells(myDataGrid, e, e.Cancel)
    End Sub

    ''' <summary>
    ''' One handler serves both cargo grids, so the two always share the same column rules.
    ''' </summary>
    Private Sub dbgItemCargoesDischargedLoadedCellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dbgCargoesDischarged.CellValidating, dbgCargoesLoaded.CellValidating
        Dim myDataGrid As DataGridView = CType(sender, DataGridView)
        procValidateDbgCargoOperationCells(myDataGrid, e, e.Cancel)
    End Sub

    ''' <summary>
    ''' Chooses the arguments for procValidateDbgCellNumericOnly by row. Row 0 uses "0" and "27"
    ''' with 2, rows 1 and 3 use "0" and "110" with 1, row 4 uses "0" and "20000" with 1, and every
    ''' other row uses "0" and "999999" with 1.
    ''' </summary>
    Private Sub procValidateDbgFuelConsumptionCells(myDataGrid As DataGridView, e As DataGridViewCellValidatingEventArgs, cancel_event As Boolean)

        Select Case e.RowIndex

            Case 0
                ' Columns 0, 1 and 14 are never checked in any row. For example, row 4, column 5
                ' is checked with "0", "20000" and 1, while row 4, column 14 is skipped.
                If e.ColumnIndex > 1 And Not e.ColumnIndex = 14 Then
                    procValidateDbgCellNumericOnly(myDataGrid, e, cancel_event, "0", "27", 2)
                End If

            Case 1

                If e.ColumnIndex > 1 And Not e.ColumnIndex = 14 Then
                    procValidateDbgCellNumericOnly(myDataGrid, e, cancel_event, "0", "110", 1)
                End If

            Case 2

                If e.ColumnIndex > 1 And Not e.ColumnIndex = 14 Then
                    procValidateDbgCellNumericOnly(myDataGrid, e, cancel_event, "0", "999999", 1)
                End If

            Case 3

                If e.ColumnIndex > 1 And Not e.ColumnIndex = 14 Then
                    procValidateDbgCellNumericOnly(myDataGrid, e, cancel_event, "0", "110", 1)
                End If

            Case 4

                If e.ColumnIndex > 1 And Not e.ColumnIndex = 14 Then
                    procValidateDbgCellNumericOnly(myDataGrid, e, cancel_event, "0", "20000", 1)
                End If

            ' Rows from index 5 on share row 2's arguments.
            Case Else

                If e.ColumnIndex > 1 And Not e.ColumnIndex = 14 Then
                    procValidateDbgCellNumericOnly(myDataGrid, e, cancel_event, "0", "999999", 1)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Only column 1 of the oil grid is checked, which is the same column the oil validator reads
    ''' for its zero test.
    ''' </summary>
    Private Sub procValidateDbgOilConsumptionCells(myDataGrid As DataGridView, e As DataGridViewCellValidatingEventArgs, cancel_event As Boolean)

        Select Case e.ColumnIndex
            Case 1
                procValidateDbgCellNumericOnly(myDataGrid, e, cancel_event, "0", "999999", 1)
        End Select

    End Sub

    ''' <summary>
    ''' Only column 2 of either cargo grid is checked; the other columns are not passed to the
    ''' numeric check.
    ''' </summary>
    Private Sub procValidateDbgCargoOperationCells(myDataGrid As DataGridView, e As DataGridViewCellValidatingEventArgs, cancel_event As Boolean)

        Select Case e.ColumnIndex
            Case 2
                procValidateDbgCellNumericOnly(myDataGrid, e, cancel_event, "0", "999999", 3)
        End Select

    End Sub

#End Region

#Region "AppearanceSettings"

    ''' <summary>
    ''' Opens the fuel grid for editing, then locks columns 0 and 1 and every cell whose background
    ''' is WhiteSmoke. The per-cell locks are applied after the grid-wide flag is cleared.
    ''' </summary>
    Private Sub procSetFuelConsumptionNotReadOnly()
        Dim c, r As Integer

        dbgItemFuelConsumption.ReadOnly = False

        dbgItemFuelConsumption.Columns(0).ReadOnly = True
        dbgItemFuelConsumption.Columns(1).ReadOnly = True

        For c = 0 To dbgItemFuelConsumption.Columns.Count - 1

            For r = 0 To dbgItemFuelConsumption.Rows.Count - 1

                ' WhiteSmoke background is the marker for a locked cell here, so a cell's colour
                ' must be set before this runs for it to be locked.
                If dbgItemFuelConsumption.Rows(r).Cells(c).Style.BackColor = Color.WhiteSmoke Then
                    dbgItemFuelConsumption.Rows(r).Cells(c).ReadOnly = True
                End If

            Next

        Next
    End Sub

    ''' <summary>
    ''' Locks the whole grid with a single grid-wide flag and leaves the per-cell settings
    ''' untouched.
    ''' </summary>
    Private Sub procSetFuelConsumptionReadOnly()
        dbgItemFuelConsumption.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Opens the oil grid but locks columns 0 and 2 and all WhiteSmoke cells, leaving column 1 (the
    ''' validated column) and any other plain cells editable.
    ''' </summary>
    Private Sub procSetOilConsumptionNotReadOnly()
        Dim c, r As Integer

        dbgItemOilConsumption.ReadOnly = False

        For c = 0 To dbgItemOilConsumption.Columns.Count - 1
            For r = 0 To dbgItemOilConsumption.Rows.Count - 1

                If dbgItemOilConsumption.Rows(r).Cells(c).Style.BackColor = Color.WhiteSmoke Then
                    dbgItemOilConsumption.Rows(r).Cells(c).ReadOnly = True
                End If

                ' The column checks sit inside the row loop, so a grid with no rows gets no cell
                ' locks at all.
                If c = 0 Then
                    dbgItemOilConsumption.Rows(r).Cells(c).ReadOnly = True
                End If

                If c = 2 Then
                    dbgItemOilConsumption.Rows(r).Cells(c).ReadOnly = True
                End If

            Next
        Next
    End Sub

    Private Sub procSetOilConsumptionReadOnly()
        dbgItemOilConsumption.ReadOnly = True
    End Sub

    Private Sub procSetCargoDischargedReadOnly()
        dbgCargoesDischarged.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Opens the discharged-cargo grid, locking columns 0 and 1 and all WhiteSmoke cells.
    ''' </summary>
    Private Sub procSetCargoDischargedNotReadOnly()
        Dim c, r As Integer

        dbgCargoesDischarged.ReadOnly = False

        For c = 0 To dbgCargoesDischarged.Columns.Count - 1
            For r = 0 To dbgCargoesDischarged.Rows.Count - 1

                If dbgCargoesDischarged.Rows(r).Cells(c).Style.BackColor = Color.WhiteSmoke Then
                    dbgCargoesDischarged.Rows(r).Cells(c).ReadOnly = True
                End If

                If c = 0 Then
                    dbgCargoesDischarged.Rows(r).Cells(c).ReadOnly = True
                End If

                If c = 1 Then
                    dbgCargoesDischarged.Rows(r).Cells(c).ReadOnly = True
                End If


            Next
        Next
    End Sub

    Private Sub procSetCargoLoadedReadOnly()
        dbgCargoesLoaded.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Same locking rules as the discharged-cargo grid: columns 0 and 1 and WhiteSmoke cells stay
    ''' read-only.
    ''' </summary>
    Private Sub procSetCargoLoadedNotReadOnly()
        Dim c, r As Integer

        dbgCargoesLoaded.ReadOnly = False

        For c = 0 To dbgCargoesLoaded.Columns.Count - 1
            For r = 0 To dbgCargoesLoaded.Rows.Count - 1

                If dbgCargoesLoaded.Rows(r).Cells(c).Style.BackColor = Color.WhiteSmoke Then
                    dbgCargoesLoaded.Rows(r).Cells(c).ReadOnly = True
                End If

                If c = 0 Then
                    dbgCargoesLoaded.Rows(r).Cells(c).ReadOnly = True
                End If

                If c = 1 Then
                    dbgCargoesLoaded.Rows(r).Cells(c).ReadOnly = True
                End If


            Next
        Next
    End Sub

#End Region

#Region "Size"
    ''' <summary>
    ''' Runs when the MA comments box changes size. It fits the MA panel to the box, stacks the CE
    ''' and CO panels below it, resizes the control, and then asks the parent form to re-lay its
    ''' items.
    ''' </summary>
    Private Sub txtMAItemComments_Load(sender As Object, e As EventArgs) Handles txtMAItemComments.SizeChanged

        ' The panel ends 5 pixels below the box; with Top 20 and Height 60 it becomes 85 high.
        panItemBodyMA.Height = txtMAItemComments.Top + txtMAItemComments.Height + 5

        panItemBodyCE.Top = panItemBodyMA.Top + panItemBodyMA.Height
        panItemBodyCO.Top = panItemBodyCE.Top + panItemBodyCE.Height

        ' Only "Port" items include the CO panel in the control's height; other items end at the
        ' bottom of the CE panel, so CO is clipped.
        If Me.DRIType = "Port" Then
            Me.Height = panItemBodyCO.Top + panItemBodyCO.Height
        Else
            Me.Height = panItemBodyCE.Top + panItemBodyCE.Height
        End If

        ' Any exception here is ignored, including the case where the parent is not a frmVessel
        ' and MyVessel ends up Nothing.
        Try
            MyVessel = TryCast(Me.ParentForm, frmVessel)
            MyVessel.ResizeDRControls()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same stacking as the MA handler, but it sizes the CE panel from its own comments box.
    ''' </summary>
    Private Sub txtCEItemComments_Load(sender As Object, e As EventArgs) Handles txtCEItemComments.SizeChanged

        panItemBodyCE.Height = txtCEItemComments.Top + txtCEItemComments.Height + 5

        panItemBodyCE.Top = panItemBodyMA.Top + panItemBodyMA.Height
        panItemBodyCO.Top = panItemBodyCE.Top + panItemBodyCE.Height

        If Me.DRIType = "Port" Then
            Me.Height = panItemBodyCO.Top + panItemBodyCO.Height
        Else
            Me.Height = panItemBodyCE.Top + panItemBodyCE.Height
        End If

        Try
            MyVessel = TryCast(Me.ParentForm, frmVessel)
            MyVessel.ResizeDRControls()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same stacking again, sizing the CO panel; its height only affects the control for "Port"
    ''' items.
    ''' </summary>
    Private Sub txtCOItemComments_Load(sender As Object, e As EventArgs) Handles txtCOItemComments.SizeChanged

        panItemBodyCO.Height = txtCOItemComments.Top + txtCOItemComments.Height + 5

        panItemBodyCE.Top = panItemBodyMA.Top + panItemBodyMA.Height
        panItemBodyCO.Top = panItemBodyCE.Top + panItemBodyCE.Height

        If Me.DRIType = "Port" Then
            Me.Height = panItemBodyCO.Top + panItemBodyCO.Height
        Else
            Me.Height = panItemBodyCE.Top + panItemBodyCE.Height
        End If

        Try
            MyVessel = TryCast(Me.ParentForm, frmVessel)
            MyVessel.ResizeDRControls()
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "TICKCHANGED"

    ''' <summary>
    ''' Runs funValidateControlsMA only when the item is edited and the box is being checked.
    ''' Unchecking, or checking an unedited item, skips validation.
    ''' </summary>
    Private Sub tlpanChkMACompleted_CheckedChanged(sender As Object, e As EventArgs) Handles tlpanChkMACompleted.CheckedChanged

        Dim c As CheckBox = CType(sender, CheckBox)
        Dim goodToGo As Boolean = True

        If DRItemIsEdited Then
            If c.Checked = True Then
                goodToGo = funValidateControlsMA()
            End If
        End If

        If goodToGo Then
            Select Case c.Checked
                Case True
                    DRItemMAIsCompleted = True
                    procSetUpView()
                Case False
                    DRItemMAIsCompleted = False
                    procSetUpView()
            End Select
        Else
            ' Unchecking raises CheckedChanged again with Checked False, and that nested call
            ' clears DRItemMAIsCompleted and calls procSetUpView.
            tlpanChkMACompleted.Checked = False
        End If

        ' After a failed check the box is now unchecked, so this branch also runs. The parent's
        ' DRItemsCompleted is called only if MyVessel was already set elsewhere.
        If Not c.Checked Then
            If MyVessel IsNot Nothing Then
                goodToGo = MyVessel.DRItemsCompleted()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the MA box, using funValidateControlsCE and DRItemCEIsCompleted. The CE flag
    ''' also decides whether the oil validator updates monitoring data.
    ''' </summary>
    Private Sub tlpanChkCECompleted_CheckedChanged(sender As Object, e As EventArgs) Handles tlpanChkCECompleted.CheckedChanged

        Dim c As CheckBox = CType(sender, CheckBox)
        Dim goodToGo As Boolean = True

        If DRItemIsEdited Then
            If c.Checked = True Then
                goodToGo = funValidateControlsCE()
            End If
        End If

        If goodToGo Then
            Select Case c.Checked
                Case True
                    DRItemCEIsCompleted = True
                    procSetUpView()
                Case False
                    DRItemCEIsCompleted = False
                    procSetUpView()
            End Select
        Else
            tlpanChkCECompleted.Checked = False
        End If

        If Not c.Checked Then
            If MyVessel IsNot Nothing Then
                goodToGo = MyVessel.DRItemsCompleted()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Validation runs as for the other boxes, but the completed flag, the view set-up, the
    ''' automatic uncheck and the parent check all happen only for "Port" items.
    ''' </summary>
    Private Sub tlpanChkCOCompleted_CheckedChanged(sender As Object, e As EventArgs) Handles tlpanChkCOCompleted.CheckedChanged

        Dim c As CheckBox = CType(sender, CheckBox)
        Dim goodToGo As Boolean = True

        If DRItemIsEdited Then
            If c.Checked = True Then
                goodToGo = funValidateControlsCO()
            End If
        End If

        ' For non-Port items a failed validation leaves the box checked and DRItemCOIsCompleted
        ' unchanged.
        If Me.DRIType = "Port" Then
            If goodToGo Then
                Select Case c.Checked
                    Case True
                        DRItemCOIsCompleted = True
                        procSetUpView()
                    Case False
                        DRItemCOIsCompleted = False
                        procSetUpView()
                End Select
            Else
                tlpanChkCOCompleted.Checked = False
            End If

            If Not c.Checked Then
                If MyVessel IsNot Nothing Then
                    goodToGo = MyVessel.DRItemsCompleted()
                End If
            End If
        End If

    End Sub

#End Region

#Region "DOCUMENT DBG"

    ''' <summary>
    ''' Opens the document dialog in "New" mode for this item. After it closes, the item's enclosed
    ''' documents are reloaded and the table redrawn only when the "dbgDocuments" key of the "DR"
    ''' frame asks for a refresh.
    ''' </summary>
    Private Sub procNewDocument()

        Dim DialogNewDocument As dlgDocumentNewEdit
        MyVessel = TryCast(Me.ParentForm, frmVessel)

        ' ManageFrame reports whether another "DODLG" window for this vessel may open; when it
        ' returns False only the "Can't open more windows." message is shown.
        Dim frameOpened As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DODLG" & MyVessel.Vessel.ItemStamp, 1, "New")

        ' On the first open instance with no selected keys, a "dbgDocumentVersions" key is
        ' registered with an empty document stamp; the edit path passes the document's stamp
        ' instead.
        If frmZALVINIA.ZALVINIA.Frames("DODLG" & MyVessel.Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("DODLG" & MyVessel.Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("DODLG" & MyVessel.Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocumentVersions", New modCls.clsItemSelectedKey("dbgDocumentVersions", "", False))
            End If
        End If

        If frameOpened Then

            DialogNewDocument = New dlgDocumentNewEdit

            DialogNewDocument.flagOpenMode = "New"
            DialogNewDocument.flagOpenFrom = "DailyReportItem"
            DialogNewDocument.flagDRItemItemStamp = Me.DRItemItemStamp
            DialogNewDocument.flagOwnerVesselItemStamp = MyVessel.Vessel.ItemStamp
            DialogNewDocument.flagDocumentsPath = MyVessel.Vessel.VesselPaths.VesselPathCollection(2).Path

            ' An empty stamp is passed to DocumentEdited.Load for a new document.
            DialogNewDocument.DocumentEdited.Load("", MyVessel.Vessel.DatabaseConnectionString)

            DialogNewDocument.ShowDialog()
            DialogNewDocument.Dispose()

            ' The refresh test reads the frame keyed "DR" plus the vessel's ItemStamp, which must
            ' already hold a "dbgDocuments" key.
            If frmZALVINIA.ZALVINIA.Frames("DR" & MyVessel.Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh Then
                '----------
                MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp).DocumentsEnclosed.Load(Me.DRItemItemStamp, MyVessel.Vessel.DatabaseConnectionString)
                procRefreshTableDocuments(MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp))
                '----------
            End If
            Me.dbgDocuments.Focus()

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub


    ''' <summary>
    ''' Same flow as procNewDocument in "Edit" mode, loading DocumentItemStamp into the dialog
    ''' before it is shown.
    ''' </summary>
    Private Sub procEditDocument(DocumentItemStamp As String)

        Dim DialogEditDocument As dlgDocumentNewEdit
        MyVessel = TryCast(Me.ParentForm, frmVessel)

        Dim frameOpened As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DODLG" & MyVessel.Vessel.ItemStamp, 1, "New")

        If frmZALVINIA.ZALVINIA.Frames("DODLG" & MyVessel.Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("DODLG" & MyVessel.Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                ' Here the version key is created with the edited document's stamp.
                frmZALVINIA.ZALVINIA.Frames("DODLG" & MyVessel.Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocumentVersions", New modCls.clsItemSelectedKey("dbgDocumentVersions", DocumentItemStamp, False))
            End If
        End If

        If frameOpened Then

            DialogEditDocument = New dlgDocumentNewEdit

            DialogEditDocument.flagOpenMode = "Edit"
            DialogEditDocument.flagOpenFrom = "DailyReportItem"
            DialogEditDocument.flagDRItemItemStamp = Me.DRItemItemStamp
            DialogEditDocument.flagOwnerVesselItemStamp = MyVessel.Vessel.ItemStamp
            DialogEditDocument.flagDocumentsPath = MyVessel.Vessel.VesselPaths.VesselPathCollection(2).Path

            DialogEditDocument.DocumentEdited.Load(DocumentItemStamp, MyVessel.Vessel.DatabaseConnectionString)

            DialogEditDocument.ShowDialog()
            DialogEditDocument.Dispose()

            If frmZALVINIA.ZALVINIA.Frames("DR" & MyVessel.Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh Then
                '----------
                MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp).DocumentsEnclosed.Load(Me.DRItemItemStamp, MyVessel.Vessel.DatabaseConnectionString)
                procRefreshTableDocuments(MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp))
                '----------
            End If
            Me.dbgDocuments.Focus()

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub




    ''' <summary>
    ''' Same flow in "View" mode. The version key gets an empty stamp even though the dialog loads
    ''' DocumentItemStamp.
    ''' </summary>
    Private Sub procViewDocument(DocumentItemStamp As String)

        Dim DialogViewDocument As dlgDocumentNewEdit
        MyVessel = TryCast(Me.ParentForm, frmVessel)

        Dim frameOpened As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DODLG" & MyVessel.Vessel.ItemStamp, 1, "New")

        If frmZALVINIA.ZALVINIA.Frames("DODLG" & MyVessel.Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("DODLG" & MyVessel.Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("DODLG" & MyVessel.Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocumentVersions", New modCls.clsItemSelectedKey("dbgDocumentVersions", "", False))
            End If
        End If

        If frameOpened Then

            DialogViewDocument = New dlgDocumentNewEdit

            DialogViewDocument.flagOpenMode = "View"
            DialogViewDocument.flagOpenFrom = "DailyReportItem"
            DialogViewDocument.flagDRItemItemStamp = Me.DRItemItemStamp
            DialogViewDocument.flagOwnerVesselItemStamp = MyVessel.Vessel.ItemStamp
            DialogViewDocument.flagDocumentsPath = MyVessel.Vessel.VesselPaths.VesselPathCollection(2).Path

            DialogViewDocument.DocumentEdited.Load(DocumentItemStamp, MyVessel.Vessel.DatabaseConnectionString)

            DialogViewDocument.ShowDialog()
            DialogViewDocument.Dispose()

            If frmZALVINIA.ZALVINIA.Frames("DR" & MyVessel.Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh Then
                '----------
                MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp).DocumentsEnclosed.Load(Me.DRItemItemStamp, MyVessel.Vessel.DatabaseConnectionString)
                procRefreshTableDocuments(MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp))
                '----------
            End If
            Me.dbgDocuments.Focus()

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Finds the item's enclosed-document entries whose document stamp matches and deletes each of
    ''' them.
    ''' </summary>
    Private Sub procDeleteDocument(DocumentItemStamp As String)

        MyVessel = TryCast(Me.ParentForm, frmVessel)

        For r As Integer = 0 To MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp).DocumentsEnclosed.DRDocumentsCollection.Count - 1
            '----------
            If MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp).DocumentsEnclosed.DRDocumentsCollection.ElementAt(r).Value.Document.ItemStamp = DocumentItemStamp Then

                Dim DocToDelete As New clsDocument(MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp).DocumentsEnclosed.DRDocumentsCollection.ElementAt(r).Value.Document.ItemStamp,
                                              MyVessel.Vessel.DatabaseConnectionString, False)

                ' The link entry is updated and the table redrawn only when the document's
                ' UpdateDelete returns 1; any other result leaves everything unchanged and shows
                ' no message.
                If DocToDelete.UpdateDelete(False, "") = 1 Then

                    MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp).DocumentsEnclosed.DRDocumentsCollection.ElementAt(r).Value.UpdateDelete(False, "")
                    '------------------
                    '----------
                    procRefreshTableDocuments(MyVessel.DailyReport.DRItems.DRItemsCollection(Me.DRItemItemStamp))
                    '----------
                    DevExpress.XtraEditors.XtraMessageBox.Show("Document deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    '------------------

                End If

            End If
            '----------
        Next

    End Sub

    ''' <summary>
    ''' The dialog and the reload are keyed by DRItemItemStamp; while DRItemIsNew is set the button
    ''' only shows a message.
    ''' </summary>
    Private Sub cbtNewDocument_Click(sender As Object, e As EventArgs) Handles cbtNewDocument.Click

        If Not Me.DRItemIsNew Then
            procNewDocument()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Daily report not updated. Can't open document window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Opens one modal edit dialog per selected row, one after another, using cell 0 as the
    ''' document stamp.
    ''' </summary>
    Private Sub cbtEditDocument_Click(sender As Object, e As EventArgs) Handles cbtEditDocument.Click

        MyVessel = TryCast(Me.ParentForm, frmVessel)

        If Not Me.DRItemIsNew Then

            For Each mySelected As DataGridViewRow In dbgDocuments.SelectedRows
                If mySelected.Selected Then
                    procEditDocument(mySelected.Cells(0).Value.ToString)
                End If
            Next

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("Daily report not updated. Can't open document window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation separately for each selected row before deleting it. Cell 0 must hold
    ''' the document stamp, because procDeleteDocument matches on that value.
    ''' </summary>
    Private Sub cbtDeleteDocument_Click(sender As Object, e As EventArgs) Handles cbtDeleteDocument.Click

        If Not Me.DRItemIsNew Then

            For Each mySelected As DataGridViewRow In dbgDocuments.SelectedRows
                If mySelected.Selected Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected document?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        procDeleteDocument(mySelected.Cells(0).Value.ToString)
                    End If
                End If
            Next

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("Daily report not updated. Can't delete document.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

#End Region

End Class
