' Wires the document manager's main grid, toolbar buttons, filter controls and header buttons to
' shared routines defined elsewhere in the form. Grid selection is kept in the application-wide
' frame registry under "DOMAN" plus the vessel stamp, in the "dbgDocuments" key, and SetUpButtons
' is driven from that key. Filter handlers raise flagLoadingData around procFilterBy or
' procRefreshData so that FocusedRowChanged does not record selections while the grid repopulates.
' Each filter then clears the stored key. Unbound columns and custom drawing add urgency icons and
' colour bands for expiry dates.
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO
Imports System.ComponentModel

Partial Public Class frmDocumentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Filters
    '-------


#Region "Main Grid (Document Groups)"

#Region "Display Document"


    ''' <summary>
    ''' Opens the document dialog read-only for the document whose key is stored in the "DOMAN"
    ''' frame, so a row must have been selected through FocusedRowChanged first.
    ''' </summary>
    Private Sub procViewDocument()

        Dim OpenEnabled As Boolean
        ' Asks the frame manager whether another "DODLG" window may open for this vessel. The
        ' result only gates the dialog; the key registration below runs either way.
        OpenEnabled = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DODLG" & Me.Vessel.ItemStamp, 1, "New")

        ' When this is the only open instance and it has no keys yet, a "dbgDocumentVersions"
        ' entry is created so the dialog has a slot to store its version selection.
        If frmZALVINIA.ZALVINIA.Frames("DODLG" & Me.Vessel.ItemStamp).OpenedInstances = 1 And frmZALVINIA.ZALVINIA.Frames("DODLG" & Me.Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            Dim NewItemSelectedKey As New clsItemSelectedKey("dbgDocumentVersions", "", False)
            frmZALVINIA.ZALVINIA.Frames("DODLG" & Me.Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocumentVersions", NewItemSelectedKey)
        End If
        If OpenEnabled Then
            Dim frmManagedWindow As New dlgDocumentNewEdit
            frmManagedWindow.flagOpenMode = "View"
            frmManagedWindow.flagOpenFrom = "DocumentManager"
            frmManagedWindow.flagOwnerVesselItemStamp = Me.Vessel.ItemStamp
            ' The documents folder is taken from entry 2 of the vessel's path collection.
            frmManagedWindow.flagDocumentsPath = Me.Vessel.VesselPaths.VesselPathCollection(2).Path
            frmManagedWindow.DocumentEdited.Load(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Me.Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey, Me.Vessel.DatabaseConnectionString)
            frmManagedWindow.ShowDialog()
            ' The dialog is modal, so this check runs only after it closes. If it flagged
            ' MustRefresh, the list is refiltered and the same document is focused again by its
            ' stored key.
            If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Me.Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh Then
                procReFilter()
                Me.advgridvMainView.RefreshData()
                SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Me.Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
            End If
            Me.advgridvMainView.Focus()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Navigate Document"

    ''' <summary>
    ''' Focuses the grid row whose ItemStamp column shows the given text, searching from row 0, and
    ''' expands all groups so that row is visible.
    ''' </summary>
    Public Sub SelectDocument(ByVal SelectedItemStamp As String)
        Dim intHandle As Integer = 0
        Dim gclTmp As GridColumn

        gclTmp = Me.advgridvMainView.Columns("ItemStamp")

        ' Any exception from the lookup is swallowed. intHandle then stays 0, so the first row is
        ' focused instead.
        Try
            intHandle = Me.advgridvMainView.LocateByDisplayText(0, gclTmp, SelectedItemStamp)
        Catch ex As Exception

        End Try

        If intHandle <> &H80000000 Then
            Me.advgridvMainView.FocusedRowHandle = intHandle
            Me.advgridvMainView.ExpandAllGroups()
        End If

    End Sub

#End Region

#Region "Toolbar Buttons and related Processes"

    ''' <summary>
    ''' Each action has two handlers, one per control, that call the same procedure. Behaviour
    ''' therefore stays identical whichever control the user clicks.
    ''' </summary>
    Private Sub cbtNewDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNewDocument.Click
        procNewDocument()
    End Sub

    Private Sub NewDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewDocument.Click
        procNewDocument()
    End Sub

    Private Sub cbtEditDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEditDocument.Click
        procEditDocument()
    End Sub

    Private Sub EditDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDocument.Click
        procEditDocument()
    End Sub


    Private Sub cbtDeleteDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDeleteDocument.Click
        procDeleteDocument()
    End Sub

    Private Sub DeleteDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDocument.Click
        procDeleteDocument()
    End Sub

    Private Sub ViewDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDocument.Click
        procViewDocument()
    End Sub


    ''' <summary>
    ''' The expiry date picker and its search button are enabled or disabled together, following the
    ''' check box.
    ''' </summary>
    Private Sub chkIsExpiryDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsExpiryDate.CheckedChanged
        Select Case CType(sender, DevExpress.XtraEditors.CheckEdit).Checked
            Case True
                Me.dtpExpiryDate.Enabled = True
                Me.cbtSearchByExpiry.Enabled = True
            Case False
                Me.dtpExpiryDate.Enabled = False
                Me.cbtSearchByExpiry.Enabled = False
        End Select
    End Sub


    ''' <summary>
    ''' Same pairing as the expiry check box, for the active-only date and its search button.
    ''' </summary>
    Private Sub chkIsActiveOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsActiveOnly.CheckedChanged
        Select Case CType(sender, DevExpress.XtraEditors.CheckEdit).Checked
            Case True
                Me.dtpActiveOnlyDate.Enabled = True
                Me.cbtSearchByActive.Enabled = True
            Case False
                Me.dtpActiveOnlyDate.Enabled = False
                Me.cbtSearchByActive.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the full list with procRefreshData(True). The loading flag stops FocusedRowChanged
    ''' from saving a key mid-load, and the cleared key then disables selection-dependent buttons.
    ''' No flagLastFilter value is recorded here.
    ''' </summary>
    Private Sub cbtShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtShowAll.Click
        Me.flagLoadingData = True
        procRefreshData(True)
        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        Me.flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Filters by the on-screen from/to dates. The expiry bound comes from the stored
    ''' datFinalExpiryDateTime rather than the expiry picker, and the text criteria are passed
    ''' empty.
    ''' </summary>
    Private Sub cbtSearchByDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByDate.Click
        Me.flagLoadingData = True
        procFilterBy("", "", "", "", "", Me.dtpFromDate.Value, Me.dtpToDate.Value, Me.datFinalExpiryDateTime, "", "", Me.dtpActiveOnlyDate.Value)
        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        Me.flagLoadingData = False
        Me.flagLastFilter = "Date"
    End Sub

    ''' <summary>
    ''' Filters by the expiry picker and uses the stored initial and final dates for the date range.
    ''' flagLastFilter is set only after the loading flag is cleared.
    ''' </summary>
    Private Sub cbtSearchByExpiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByExpiry.Click
        Me.flagLoadingData = True
        procFilterBy("", "", "", "", "", Me.datInitialDateTime, Me.datFinalDateTime, Me.dtpExpiryDate.Value, "", "", Me.dtpActiveOnlyDate.Value)
        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        Me.flagLoadingData = False
        Me.flagLastFilter = "Expiry"
    End Sub

    Private Sub cbtSearchByActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByActive.Click
        Me.flagLoadingData = True
        ' The date ranges come from the stored fields, so only the active date is taken from the
        ' screen.
        procFilterBy("", "", "", "", "", Me.datInitialDateTime, Me.datFinalDateTime, Me.datFinalExpiryDateTime, "", "", Me.dtpActiveOnlyDate.Value)
        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        Me.flagLoadingData = False
        Me.flagLastFilter = "Active"
    End Sub

    ''' <summary>
    ''' Applies every on-screen criterion at once: all combo texts and all date pickers. The filter
    ''' is recorded as "All".
    ''' </summary>
    Private Sub cbtSearchByAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByAll.Click
        Me.flagLoadingData = True
        procFilterBy(Me.cmbDocName.Text, Me.cmbDocRefNo.Text, Me.cmbDocDescription.Text, Me.cmbDocKeywords.Text, Me.cmbDocGroups.Text, Me.dtpFromDate.Value, Me.dtpToDate.Value, Me.dtpExpiryDate.Value, Me.cmbUrgencyStatus.Text, Me.cmbDocIncharged.Text, Me.dtpActiveOnlyDate.Value)
        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        Me.flagLoadingData = False
        Me.flagLastFilter = "All"
    End Sub

    ''' <summary>
    ''' Same sequence as Show All but calls procRefreshData(False), so the two buttons differ only
    ''' in that argument.
    ''' </summary>
    Private Sub cbtClearAllDocuments_Click(sender As Object, e As EventArgs) Handles cbtClearAllDocuments.Click
        Me.flagLoadingData = True
        procRefreshData(False)
        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        Me.flagLoadingData = False
    End Sub

#End Region

#Region "Main View Formatting and ToolTips"

    ''' <summary>
    ''' Bold font shared by all expiry highlights. It is created once, on first use, and reused on
    ''' every later paint.
    ''' </summary>
    Private fntExpiryBold As Font

    ''' <summary>
    ''' Only the base font passed on the first call shapes the cached bold font. Later calls ignore
    ''' their argument.
    ''' </summary>
    Private Function GetExpiryBoldFont(ByVal baseFont As Font) As Font
        If fntExpiryBold Is Nothing Then fntExpiryBold = New Font(baseFont, FontStyle.Bold)
        Return fntExpiryBold
    End Function

    ''' <summary>
    ''' Paints the urgency icon and colours expiry dates in bands measured in 30-day units from
    ''' today.
    ''' </summary>
    Private Sub advgridvMainView_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles advgridvMainView.CustomDrawCell
        If e.Column.FieldName = "colMyUrgent" AndAlso e.CellValue.ToString = "Urgent" Then
            ' Image 0 of the list is drawn at the cell's top-left corner. Any drawing error is
            ' ignored, so the cell still paints normally.
            Try
                e.Graphics.DrawImage(Me.imlIML.Images(0), e.Bounds.Location.X, e.Bounds.Location.Y)
            Catch ex As Exception

            End Try
        End If

        ' Cells left empty by CustomUnboundColumnData fail IsDate and get no colouring. The three
        ' date ranges do not overlap, so at most one style applies.
        If e.Column.FieldName = "colMYExpiryDate" And IsDate(e.CellValue) Then
            ' Yellow band: later than From months ahead, up to From+To months. With From=1 and
            ' To=2, a date 31 to 90 days from today turns yellow.
            If CDate(e.CellValue) <= Today.AddDays((frmZALVINIA.ZALVINIA.ExpiryRangeFrom + frmZALVINIA.ZALVINIA.ExpiryRangeTo) * 30) And CDate(e.CellValue) > Today.AddDays(frmZALVINIA.ZALVINIA.ExpiryRangeFrom * 30) Then
                Dim FontBold As Font = GetExpiryBoldFont(e.Appearance.Font)
                e.Appearance.ForeColor = Color.Yellow
                e.Appearance.Font = FontBold
                e.Appearance.BackColor = Color.LightGray
            End If

            ' Orange band: after today and within From months. With From=1, this covers dates 1 to
            ' 30 days ahead.
            If CDate(e.CellValue) <= Today.AddDays(frmZALVINIA.ZALVINIA.ExpiryRangeFrom * 30) And CDate(e.CellValue) > Today Then
                Dim FontBold As Font = GetExpiryBoldFont(e.Appearance.Font)
                e.Appearance.ForeColor = Color.Orange
                e.Appearance.Font = FontBold
                e.Appearance.BackColor = Color.LightGray
            End If

            ' Red: today or any earlier date, whatever the range settings.
            If CDate(e.CellValue) <= Today Then
                Dim FontBold As Font = GetExpiryBoldFont(e.Appearance.Font)
                e.Appearance.ForeColor = Color.Red
                e.Appearance.Font = FontBold
                e.Appearance.BackColor = Color.LightGray
            End If
        End If
    End Sub

    ''' <summary>
    ''' Supplies the two unbound columns from the Documents table. It indexes the table by
    ''' ListSourceRowIndex, so grid source rows must line up with that table's row order.
    ''' </summary>
    Private Sub advgridvMainView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles advgridvMainView.CustomUnboundColumnData
        If e.Column.FieldName = "colMYExpiryDate" And e.IsGetData Then
            Dim drView As DataRow = Me.dsDocs.Tables("Documents").Rows(e.ListSourceRowIndex)
            ' With IsExpiryDate false, e.Value is left unset and the cell stays blank, even if
            ' ExpiryDate holds a value.
            If CBool(drView.Item("IsExpiryDate")) Then
                e.Value = CDate(drView.Item("ExpiryDate"))
            End If

        End If

        ' The text "Urgent" is what CustomDrawCell tests before drawing the icon. Any other row
        ' gets an empty string.
        If e.Column.FieldName = "colMyUrgent" And e.IsGetData Then
            If CBool(Me.dsDocs.Tables("Documents").Rows(e.ListSourceRowIndex).Item("IsUrgent")) Then
                e.Value = "Urgent"
            Else
                e.Value = ""
            End If
        End If

    End Sub


    ''' <summary>
    ''' Opens the document in edit mode when the edit button is enabled and in view mode otherwise.
    ''' Nothing opens when no row is selected, for example after a double-click on a group row.
    ''' </summary>
    Private Sub advgridvMainView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles advgridvMainView.DoubleClick

        If Me.cbtEditDocument.Enabled Then
            If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey <> "" Then
                procEditDocument()
            End If
        Else
            If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey <> "" Then
                procViewDocument()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Records the focused document's key and refreshes the buttons, but only outside a data load.
    ''' </summary>
    Private Sub advgridvMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles advgridvMainView.FocusedRowChanged

        Dim drManager As DataRow
        If Not Me.flagLoadingData Then
            ' For a user-driven focus change, the orange highlight is cleared and the
            ' remote-selection flag is reset.
            Me.advgridvMainView.Appearance.FocusedRow.Reset()
            Me.flagIsRemoteSelect = False

            frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""

            ' Group rows have negative handles, so they leave the key empty. Data rows are mapped
            ' through GetDataSourceRowIndex to their Documents table row.
            If e.FocusedRowHandle >= 0 Then
                drManager = Me.dsDocs.Tables("Documents").Rows(Me.advgridvMainView.GetDataSourceRowIndex(e.FocusedRowHandle))
                frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = drManager.Item("ItemStamp").ToString()
            End If

            SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        Else
            ' During a load, the key is left untouched. The focused row turns orange only when
            ' flagIsRemoteSelect was set before the load.
            If Me.flagIsRemoteSelect Then
                Me.advgridvMainView.Appearance.FocusedRow.BackColor = Color.Orange
            Else
                Me.advgridvMainView.Appearance.FocusedRow.Reset()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Header button 0 acts as a toggle: checking it expands all groups and unchecking it collapses
    ''' them.
    ''' </summary>
    Private Sub gboxX_CustomButtonChecked(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonChecked
        Dim intButtonVisibleIndex As Integer = e.Button.Properties.VisibleIndex
        Select Case intButtonVisibleIndex
            Case 0
                Me.advgridvMainView.ExpandAllGroups()
        End Select
    End Sub

    Private Sub gboxX_CustomButtonUnchecked(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonUnchecked
        Dim intButtonVisibleIndex As Integer = e.Button.Properties.VisibleIndex
        Select Case intButtonVisibleIndex
            Case 0
                Me.advgridvMainView.CollapseAllGroups()
        End Select
    End Sub

    ''' <summary>
    ''' Header button 1 prints the grid; header button 2 opens help according to the viewer,
    ''' location and language settings.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick

        Dim intButtonVisibleIndex As Integer = e.Button.Properties.VisibleIndex
        Dim cursor_Former As System.Windows.Forms.Cursor

        Select Case intButtonVisibleIndex
            Case 1
                ' The wait cursor is shown while the print document is built. AutoFitToPagesWidth
                ' = 1 scales the grid to one page width.
                cursor_Former = Cursor.Current
                Cursor.Current = Cursors.WaitCursor

                Me.PrintableComponentDocuments.CreateDocument()
                Me.PrintableComponentDocuments.PrintingSystem.Document.AutoFitToPagesWidth = 1
                Me.PrintableComponentDocuments.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

                Cursor.Current = cursor_Former

            Case 2
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' The in-app help viewer counts as a managed frame, so it is limited in
                        ' the same way as other windows.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim HelpForm As New frmHelp

                            HelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            HelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' The on-line location falls back to the local server when the
                                    ' connection test fails. The help file is then chosen by
                                    ' language, and a language other than English or Polish leaves
                                    ' HelpFile unset.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = True Then
                                        HelpForm.HelpFilesLocation = "On-line"
                                    Else
                                        HelpForm.HelpFilesLocation = "Local server"
                                    End If

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "4000_Documents.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "4000_DocumentsPOL.html"
                                    End Select

                                Case "Local server"
                                    HelpForm.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "4000_Documents.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "4000_DocumentsPOL.html"
                                    End Select
                            End Select

                            HelpForm.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    ' In browser mode, the on-line path is opened without a connection test. The
                    ' local path is joined directly to the file name, so HelpDirectoryLocal must
                    ' end with a path separator.
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/4000_Documents.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/4000_DocumentsPOL.html")
                                End Select

                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "4000_Documents.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "4000_DocumentsPOL.html")
                                End Select
                        End Select

                End Select

        End Select
    End Sub


#End Region

    ''' <summary>
    ''' A click on the DocumentName column replaces any open document popup with a new one. A click
    ''' on any other cell only closes open popups.
    ''' </summary>
    Private Sub advgridvMainView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles advgridvMainView.RowCellClick
        If e.Column.FieldName = "DocumentName" Then
            ' this is to ensure that only one popup form docpproval will show
            For Each ss As Form In OwnedForms
                If ss.Tag Is "POPUP" Then
                    Try
                        CType(ss, popDocument).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next
            ' The popup shows the document held in the stored selection key, not necessarily the
            ' clicked row. It opens 230 pixels right of the click point and is owned by this form,
            ' so the loops above can find it.
            Dim frm As New popDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey, Vessel, "View", "DocumentManager", e.X + 230, e.Y) With {.Tag = "POPUP", .Owner = Me}
            frm.Show()

            Exit Sub
        End If

        ' this is to ensure that only one popup form docpproval will show
        For Each ss As Form In OwnedForms
            If ss.Tag Is "POPUP" Then
                Try
                    CType(ss, popDocument).Close()
                Catch ex As Exception
                End Try
            End If
        Next

    End Sub


#Region "Combo Searching"

    ''' <summary>
    ''' Only the button at index 1 runs the person-in-charge filter; other buttons on this combo do
    ''' nothing here.
    ''' </summary>
    Private Sub cmbDocIncharged_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbDocIncharged.ButtonClick
        If e.Button.Index = 1 Then 'combo is selected
            Me.flagLoadingData = True
            ' Only the in-charge text is applied; the date ranges come from the stored fields and
            ' the active date from the picker.
            procFilterBy("", "", "", "", "", Me.datInitialDateTime, Me.datFinalDateTime, Me.datFinalExpiryDateTime, "", Me.cmbDocIncharged.Text, Me.dtpActiveOnlyDate.Value)
            frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
            SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
            Me.flagLoadingData = False
            Me.flagLastFilter = "Incharged"
        End If
    End Sub

    ''' <summary>
    ''' Filters by urgency status when button 1 is pressed, with the other criteria neutral, and
    ''' records the filter as "Priority".
    ''' </summary>
    Private Sub cmbUrgencyStatus_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbUrgencyStatus.ButtonClick
        If e.Button.Index = 1 Then 'combo is selected
            Me.flagLoadingData = True
            procFilterBy("", "", "", "", "", Me.datInitialDateTime, Me.datFinalDateTime, Me.datFinalExpiryDateTime, Me.cmbUrgencyStatus.Text, "", Me.dtpActiveOnlyDate.Value)
            frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
            SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
            Me.flagLoadingData = False
            Me.flagLastFilter = "Priority"
        End If
    End Sub

    ''' <summary>
    ''' Unlike the in-charge and urgency combos, any button on this combo runs the name filter.
    ''' </summary>
    Private Sub cmbDocName_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbDocName.ButtonClick
        Me.flagLoadingData = True
        procFilterBy(Me.cmbDocName.Text, "", "", "", "", Me.datInitialDateTime, Me.datFinalDateTime, Me.datFinalExpiryDateTime, "", "", Me.dtpActiveOnlyDate.Value)
        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        Me.flagLoadingData = False
        Me.flagLastFilter = "Name"
    End Sub

    ''' <summary>
    ''' Runs the reference-number filter on any button press, with every other text criterion empty.
    ''' </summary>
    Private Sub cmbDocRefNo_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbDocRefNo.ButtonClick
        Me.flagLoadingData = True
        procFilterBy("", Me.cmbDocRefNo.Text, "", "", "", Me.datInitialDateTime, Me.datFinalDateTime, Me.datFinalExpiryDateTime, "", "", Me.dtpActiveOnlyDate.Value)
        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        Me.flagLoadingData = False
        Me.flagLastFilter = "ReferenceNumber"
    End Sub

    ''' <summary>
    ''' Runs the description filter on any button press, using the same stored date bounds as the
    ''' other single-field filters.
    ''' </summary>
    Private Sub cmbDocDescription_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbDocDescription.ButtonClick
        Me.flagLoadingData = True
        procFilterBy("", "", Me.cmbDocDescription.Text, "", "", Me.datInitialDateTime, Me.datFinalDateTime, Me.datFinalExpiryDateTime, "", "", Me.dtpActiveOnlyDate.Value)
        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        Me.flagLoadingData = False
        Me.flagLastFilter = "Description"
    End Sub


#End Region

#End Region

End Class
