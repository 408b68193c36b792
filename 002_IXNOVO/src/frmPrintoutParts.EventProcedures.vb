' Drives the parts printout form: it fills the option combos from the database, reacts to option
' controls by enabling inputs and grouping or showing grid columns, and hands each search button
' to the class's procGetData procedures. flagOpenMode is either "AllParts" or "ComponentParts",
' and it decides which options stay usable, which reload runs and which report the print dialog
' gets. The grid's unbound columns are filled per row from PartsList and read flagLanguage,
' flagShowInStockQuantity, flagShowLocations and flagShowExpiryDate, so those lists and flags must
' be set before the grid asks for data. Clicking a row selects the same component and part in an
' open components manager window.
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors

Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.ComTypes
Imports System.Resources
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.Map.Dashboard


Partial Public Class frmPrintoutParts
    Inherits DevExpress.XtraEditors.XtraForm

#Region "PROCEDURES"

    ''' <summary>
    ''' In "ComponentParts" mode the grouping combo, the location and expiry panels and the three
    ''' broad search buttons are disabled, which keeps the list tied to one component. "AllParts"
    ''' leaves the controls as the designer set them. The last step enables the location checklist
    ''' to match the radio group, as rbtgroupLocations_SelectedIndexChanged does, but it clears no
    ''' text or checks.
    ''' </summary>
    Private Sub procSetUpButtons()

        Select Case flagOpenMode
            Case "AllParts" : ' ALL PARTS
            Case "ComponentParts" : ' PARTS FOR COMPONENT
                cmbGroupBy.Enabled = False
                panLocation.Enabled = False
                panExpiry.Enabled = False
                cbtDefaultSearch.Enabled = False
                cbtShowAllParts.Enabled = False
                cbtSearchAllCriteria.Enabled = False
        End Select

        If rbtgroupLocations.SelectedIndex = 0 Then
            cmbchkSelectedLocations.Enabled = False
        Else
            cmbchkSelectedLocations.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Reads every non-deleted part number into PartsNumbersArrayList and gives that same list to
    ''' both the From and To combos, so both offer identical entries in identical order. Nothing
    ''' happens when the database connection string is empty. On a failure the error text is shown
    ''' and the combos may be left empty.
    ''' </summary>
    Private Sub procReloadCmbNumbers()

        If Vessel.DatabaseConnectionString <> "" Then

            Dim strConnection As String = Vessel.DatabaseConnectionString
            Dim objSqlConnection1 As New SqlConnection(strConnection)
            Dim strSqlCommand1 As String
            Dim objSqlCommand1 As SqlCommand
            Dim objSqlDataReader1 As SqlDataReader

            Try

                ' The order is component owner first, then tree number. The combos show numbers in
                ' that order, not alphabetically.
                strSqlCommand1 = "SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_IsDeleted='False' AND MAC_IsPart='True' ORDER BY MAC_ComponentNumberOwner ASC, MAC_ComponentTreeNumber ASC"
                objSqlCommand1 = New SqlCommand(strSqlCommand1, objSqlConnection1)
                objSqlConnection1.Open()
                objSqlDataReader1 = objSqlCommand1.ExecuteReader

                ' Clear combo list:
                cmbNumberFrom.Properties.Items.Clear()
                ' Both combos are cleared before they are refilled, so calling this again does not
                ' stack entries in the combos themselves.
                cmbNumberTo.Properties.Items.Clear()

                Do While objSqlDataReader1.Read
                    ' Rows with a NULL number are skipped, so the combos can hold fewer entries
                    ' than the query returned.
                    If objSqlDataReader1.Item("MAC_ComponentNumber") IsNot DBNull.Value Then

                        'add to your arraylist which holds the components:
                        PartsNumbersArrayList.Add(objSqlDataReader1.Item("MAC_ComponentNumber").ToString())

                    End If
                Loop

                ' Add items to combo list:
                cmbNumberFrom.Properties.Items.AddRange(PartsNumbersArrayList)
                cmbNumberTo.Properties.Items.AddRange(PartsNumbersArrayList)

                ' The reader is closed before its connection. The next use of the connection in
                ' this method depends only on the connection.
                objSqlDataReader1.Close()
                objSqlConnection1.Close()

            Catch ex As Exception

                ' The reader is still Nothing if Open or ExecuteReader threw, so the check keeps
                ' the handler itself from failing. Closing a connection that never opened is
                ' allowed in ADO.NET.
                If objSqlDataReader1 IsNot Nothing Then objSqlDataReader1.Close()
                objSqlConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Fills the "selected locations" checklist with non-deleted location titles in alphabetical
    ''' order, read from the vessel database connection. It follows the same clear-then-read pattern
    ''' and the same error handling as the numbers loader.
    ''' </summary>
    Private Sub procReloadCmbLocations()

        If Vessel.DatabaseConnectionString <> "" Then

            Dim strConnection As String = Vessel.DatabaseConnectionString
            Dim objSqlConnection1 As New SqlConnection(strConnection)
            Dim strSqlCommand1 As String
            Dim objSqlCommand1 As SqlCommand
            Dim objSqlDataReader1 As SqlDataReader

            Try

                strSqlCommand1 = "SELECT MAL_LocationTitle FROM MALocations WHERE MAL_IsDeleted='False' ORDER BY MAL_LocationTitle ASC"
                objSqlCommand1 = New SqlCommand(strSqlCommand1, objSqlConnection1)
                objSqlConnection1.Open()
                objSqlDataReader1 = objSqlCommand1.ExecuteReader

                ' Clear combo list:
                cmbchkSelectedLocations.Properties.Items.Clear()

                Do While objSqlDataReader1.Read
                    If objSqlDataReader1.Item("MAL_LocationTitle") IsNot DBNull.Value Then
                        ' Add to combo list:
                        cmbchkSelectedLocations.Properties.Items.Add(objSqlDataReader1.Item("MAL_LocationTitle").ToString())
                    End If
                Loop

                objSqlDataReader1.Close()
                objSqlConnection1.Close()

            Catch ex As Exception

                If objSqlDataReader1 IsNot Nothing Then objSqlDataReader1.Close()
                objSqlConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Devices come from VesselsConnectionString, not DatabaseConnectionString, so it is that
    ''' string's emptiness that skips this load. Deleted devices are filtered out.
    ''' </summary>
    Private Sub procReloadCmbDevices()

        If Vessel.VesselsConnectionString <> "" Then

            Dim strConnection As String = Vessel.VesselsConnectionString
            Dim objSqlConnection1 As New SqlConnection(strConnection)
            Dim strSqlCommand1 As String
            Dim objSqlCommand1 As SqlCommand
            Dim objSqlDataReader1 As SqlDataReader

            Try

                strSqlCommand1 = "SELECT MAV_DeviceTitle FROM MADevices WHERE MAV_IsDeleted='False' ORDER BY MAV_DeviceTitle ASC"
                objSqlCommand1 = New SqlCommand(strSqlCommand1, objSqlConnection1)
                objSqlConnection1.Open()
                objSqlDataReader1 = objSqlCommand1.ExecuteReader

                ' Clear combo list:
                cmbchkDevices.Properties.Items.Clear()

                Do While objSqlDataReader1.Read
                    If objSqlDataReader1.Item("MAV_DeviceTitle") IsNot DBNull.Value Then
                        ' Add to combo list:
                        cmbchkDevices.Properties.Items.Add(objSqlDataReader1.Item("MAV_DeviceTitle").ToString())
                    End If
                Loop

                objSqlDataReader1.Close()
                objSqlConnection1.Close()

            Catch ex As Exception

                If objSqlDataReader1 IsNot Nothing Then objSqlDataReader1.Close()
                objSqlConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Also reads through VesselsConnectionString. Unlike the other loaders, the query has no
    ''' deleted filter, so every component type row with a non-NULL title is listed.
    ''' </summary>
    Private Sub procReloadCmbComponentTypes()

        If Vessel.VesselsConnectionString <> "" Then

            Dim strConnection As String = Vessel.VesselsConnectionString
            Dim objSqlConnection1 As New SqlConnection(strConnection)
            Dim strSqlCommand1 As String
            Dim objSqlCommand1 As SqlCommand
            Dim objSqlDataReader1 As SqlDataReader

            Try

                strSqlCommand1 = "SELECT MAY_ComponentTypeTitle FROM MAComponentTypes ORDER BY MAY_ComponentTypeTitle ASC"
                objSqlCommand1 = New SqlCommand(strSqlCommand1, objSqlConnection1)
                objSqlConnection1.Open()
                objSqlDataReader1 = objSqlCommand1.ExecuteReader

                ' Clear combo list:
                cmbchkComponentTypes.Properties.Items.Clear()

                Do While objSqlDataReader1.Read
                    If objSqlDataReader1.Item("MAY_ComponentTypeTitle") IsNot DBNull.Value Then
                        ' Add to combo list:
                        cmbchkComponentTypes.Properties.Items.Add(objSqlDataReader1.Item("MAY_ComponentTypeTitle").ToString())
                    End If
                Loop

                objSqlDataReader1.Close()
                objSqlConnection1.Close()

            Catch ex As Exception

                If objSqlDataReader1 IsNot Nothing Then objSqlDataReader1.Close()
                objSqlConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

#End Region

#Region "EVENT PROCEDURES - LEFT PANEL"

    ''' <summary>
    ''' Index 0 (all locations) blanks the checklist text and disables it. Index 1 enables it and
    ''' unchecks every item, so each switch to "selected" starts from an empty selection. Any other
    ''' index changes nothing.
    ''' </summary>
    Private Sub rbtgroupLocations_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupLocations.SelectedIndexChanged

        Select Case rbtgroupLocations.SelectedIndex

            Case 0 ' all locations
                cmbchkSelectedLocations.Text = ""
                cmbchkSelectedLocations.Enabled = False
            Case 1 ' selected locations
                cmbchkSelectedLocations.Enabled = True
                ' Uncheck all items:
                For count = 0 To cmbchkSelectedLocations.Properties.Items.Count - 1
                    cmbchkSelectedLocations.Properties.Items(count).CheckState = CheckState.Unchecked
                Next

        End Select

    End Sub

    ''' <summary>
    ''' The expiry date picker and its search button are always enabled or disabled together,
    ''' following the checkbox, so a date search can only run with the checkbox ticked.
    ''' </summary>
    Private Sub chkIsExpiryDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsExpiryDate.CheckedChanged

        If chkIsExpiryDate.Checked = True Then

            ' Activate expiry date:
            dtpExpiryDate.Enabled = True
            ' Activate expiry date search button:
            cbtSearchByExpiryDate.Enabled = True

        Else

            ' Deactivate expiry date:
            dtpExpiryDate.Enabled = False
            ' Deactivate expiry date search button:
            cbtSearchByExpiryDate.Enabled = False

        End If

    End Sub

#End Region

#Region "EVENT PROCEDURES - GROUPS SECTION"

    ''' <summary>
    ''' Each case first sets GroupIndex to -1 on every column, which removes any earlier grouping,
    ''' and then sets one column to 0. This leaves at most one group level. The match is on the
    ''' combo text, so these strings must equal the item captions exactly, including "(no
    ''' groupping)". Any other text leaves the current grouping untouched.
    ''' </summary>
    Private Sub cmbGroupBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroupBy.SelectedIndexChanged

        Select Case cmbGroupBy.Text

            Case "(no groupping)"
                ' deactivate groupping:
                For count = 0 To gviewMainView.Columns.Count - 1
                    gviewMainView.Columns.Item(count).GroupIndex = -1
                Next

            Case "Locations"
                ' deactivate groupping:
                For count = 0 To gviewMainView.Columns.Count - 1
                    gviewMainView.Columns.Item(count).GroupIndex = -1
                Next
                ' activate groupping:
                gviewMainView.Columns.Item("mycolLocation").GroupIndex = 0

            Case "Expiry date"
                ' deactivate groupping:
                For count = 0 To gviewMainView.Columns.Count - 1
                    gviewMainView.Columns.Item(count).GroupIndex = -1
                Next
                ' activate groupping:
                gviewMainView.Columns.Item("mycolExpiryDate").GroupIndex = 0

            ' Grouping by component ticks chkComponentShow. If that changes the check state, its
            ' handler makes ComponentNumberOwner visible in position 1, and then the column
            ' becomes the single group level.
            Case "Component" ' ---------------------------------------------------------------------

                ' deactivate groupping:
                For count = 0 To gviewMainView.Columns.Count - 1
                    gviewMainView.Columns.Item(count).GroupIndex = -1
                Next
                ' show ComponentNumberOwner column:
                chkComponentShow.Checked = True
                ' activate groupping:
                gviewMainView.Columns.Item("ComponentNumberOwner").GroupIndex = 0

        End Select

    End Sub

    ''' <summary>
    ''' The owner column is put back at VisibleIndex 1, the second visible position, each time it is
    ''' shown. Hiding it does not change the position of the other columns.
    ''' </summary>
    Private Sub chkComponentShow_CheckedChanged(sender As Object, e As EventArgs) Handles chkComponentShow.CheckedChanged

        If chkComponentShow.Checked = True Then
            gviewMainView.Columns.Item("ComponentNumberOwner").Visible = True
            gviewMainView.Columns.Item("ComponentNumberOwner").VisibleIndex = 1
        Else
            gviewMainView.Columns.Item("ComponentNumberOwner").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The device, component type and description toggles only switch column visibility. Where a
    ''' column reappears is left to the grid. The description checkbox drives the "Remarks" column.
    ''' </summary>
    Private Sub chkDeviceShow_CheckedChanged(sender As Object, e As EventArgs) Handles chkDeviceShow.CheckedChanged

        If chkDeviceShow.Checked = True Then
            gviewMainView.Columns.Item("DeviceTitle").Visible = True
        Else
            gviewMainView.Columns.Item("DeviceTitle").Visible = False
        End If

    End Sub

    Private Sub chkComponentTypeShow_CheckedChanged(sender As Object, e As EventArgs) Handles chkComponentTypeShow.CheckedChanged

        If chkComponentTypeShow.Checked = True Then
            gviewMainView.Columns.Item("ComponentType").Visible = True
        Else
            gviewMainView.Columns.Item("ComponentType").Visible = False
        End If

    End Sub

    Private Sub chkDescriptionShow_CheckedChanged(sender As Object, e As EventArgs) Handles chkDescriptionShow.CheckedChanged

        If chkDescriptionShow.Checked = True Then
            gviewMainView.Columns.Item("Remarks").Visible = True
        Else
            gviewMainView.Columns.Item("Remarks").Visible = False
        End If

    End Sub

#End Region

#Region "EVENT PROCEDURES - SEARCH OPTION SECTION"

    ''' <summary>
    ''' The search handlers hold no logic of their own. Each one calls a single procGetData
    ''' procedure, so filtering changes belong in those procedures.
    ''' </summary>
    Private Sub cbtSearchByLocation_Click(sender As Object, e As EventArgs) Handles cbtSearchByLocation.Click
        procGetDataLocations()
    End Sub

    Private Sub cbtSearchByExpiryDate_Click(sender As Object, e As EventArgs) Handles cbtSearchByExpiryDate.Click
        procGetDataExpiry()
    End Sub

    Private Sub cbtSearchByDevice_Click(sender As Object, e As EventArgs) Handles cbtSearchByDevice.Click
        procGetDataDevice()
    End Sub

    ''' <summary>
    ''' This handler is named like a combo but handles a Click event, the same way as the search
    ''' buttons around it.
    ''' </summary>
    Private Sub cmbSearchByComponentType_Click(sender As Object, e As EventArgs) Handles cmbSearchByComponentType.Click
        procGetDataComponentTypes()
    End Sub

    Private Sub cbtSearchByNumbers_Click(sender As Object, e As EventArgs) Handles cbtSearchByNumbers.Click
        procGetDataNumbers()
    End Sub

#End Region

#Region "EVENT PROCEDURES - SELECTION SECTION"

    ''' <summary>
    ''' The selection buttons also only delegate. cbtSearchAllCriteria shares procGetDataAll with
    ''' the "AllParts" language reload in cmbLanguage_SelectedIndexChanged.
    ''' </summary>
    Private Sub cbtDefaultSearch_Click(sender As Object, e As EventArgs) Handles cbtDefaultSearch.Click
        procGetDataDefault()
    End Sub

    Private Sub cbtShowAllParts_Click(sender As Object, e As EventArgs) Handles cbtShowAllParts.Click
        procGetDataAllParts()
    End Sub

    Private Sub cbtSearchAllCriteria_Click(sender As Object, e As EventArgs) Handles cbtSearchAllCriteria.Click
        procGetDataAll()
    End Sub

#End Region

#Region "EVENT PROCEDURES - GROUP BOXES CUSTOM BUTTONS"

    ''' <summary>
    ''' The custom button at VisibleIndex 1 acts as a toggle: checking it expands every group and
    ''' unchecking it collapses them. Matching is by visible position, so reordering the group box
    ''' buttons changes which button does this.
    ''' </summary>
    Private Sub gboxX_CustomButtonChecked(sender As Object, e As BaseButtonEventArgs) Handles gboxX.CustomButtonChecked

        Select Case e.Button.Properties.VisibleIndex

            Case 1
                gviewMainView.ExpandAllGroups()

        End Select

    End Sub

    Private Sub gboxX_CustomButtonUnchecked(sender As Object, e As BaseButtonEventArgs) Handles gboxX.CustomButtonUnchecked

        Select Case e.Button.Properties.VisibleIndex

            Case 1
                gviewMainView.CollapseAllGroups()

        End Select

    End Sub

    ''' <summary>
    ''' Only the button at VisibleIndex 0 is handled here, and it opens help. The choice depends on
    ''' the viewer setting, then the file location, then the language. Only "English" and "Polish"
    ''' map to a file; any other language leaves HelpFile unset in the viewer and starts nothing in
    ''' the browser.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles gboxX.CustomButtonClick

        Select Case e.Button.Properties.VisibleIndex

            Case 0 ' HELP

                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

                    Case "Help viewer" ' ON-LINE

                        ' If ManageFrame returns False for this help request, no viewer is created
                        ' and the user sees the "Can't open more windows." message.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                            Dim objHelp As New frmHelp
                            objHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                            objHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                                Case "On-line"
                                    ' The on-line location falls back to "Local server" when
                                    ' TestInternetConnection fails. The web browser branch below
                                    ' has no such fallback.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        objHelp.HelpFilesLocation = "Local server"
                                    Else
                                        objHelp.HelpFilesLocation = "On-line"
                                    End If
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            objHelp.HelpFile = "12000_PrintParts.html"
                                        Case "Polish"
                                            objHelp.HelpFile = "12000_PrintPartsPOL.html"
                                    End Select

                                Case "Local server"
                                    objHelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            objHelp.HelpFile = "12000_PrintParts.html"
                                        Case "Polish"
                                            objHelp.HelpFile = "12000_PrintPartsPOL.html"
                                    End Select

                            End Select

                            objHelp.Show()

                        Else

                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    ' Process.Start hands the address or path to the shell's default handler. The
                    ' local path is joined by plain concatenation, so HelpDirectoryLocal must
                    ' already end with a path separator.
                    Case "Web browser"

                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/12000_PrintParts.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/12000_PrintPartsPOL.html")
                                End Select

                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "12000_PrintParts.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "12000_PrintPartsPOL.html")
                                End Select

                        End Select

                End Select

        End Select

    End Sub

#End Region

#Region "EVENT PROCEDURES - MAIN GRID"

    ''' <summary>
    ''' The mode picks the report key: "PrintoutParts" for all parts or "PrintoutPartsForComponent"
    ''' for one component. The RTF header, footer and database language go to the dialog with it.
    ''' The wait cursor is put back before the dialog is shown modeless with this form as owner.
    ''' </summary>
    Private Sub cbtPrintPartsList_Click(sender As Object, e As EventArgs) Handles cbtPrintPartsList.Click

        Dim csr As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        Select Case flagOpenMode

            Case "AllParts" ' ALL PARTS
                Dim objdlg = New dlgPrintHeaderFooter("PrintoutParts", strRtfHeader, strRtfFooter, Vessel.VesselStatus.DBLanguage)
                Cursor.Current = csr
                objdlg.Show(Me)

            Case "ComponentParts" ' PARTS FOR COMPONENT
                Dim objdlg = New dlgPrintHeaderFooter("PrintoutPartsForComponent", strRtfHeader, strRtfFooter, Vessel.VesselStatus.DBLanguage)
                Cursor.Current = csr
                objdlg.Show(Me)

        End Select

    End Sub

    ''' <summary>
    ''' The grid calls this for every unbound cell. e.ListSourceRowIndex is used directly as an
    ''' index into PartsList, so PartsList must match the grid's data source row for row. Only reads
    ''' (IsGetData) are answered; edits to these columns are ignored.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData

        ' When the stock flag is off, the cell gets an empty string instead of a number.
        If e.Column.FieldName = "mycolInStock" And e.IsGetData = True Then
            If flagShowInStockQuantity = True Then
                Dim objpart As clsMAComponent = PartsList(e.ListSourceRowIndex)
                e.Value = objpart.InStock
            Else
                e.Value = ""
            End If
        End If

        If e.Column.FieldName = "mycolComponentTitle" And e.IsGetData = True Then

            Dim objpart As clsMAComponent = PartsList(e.ListSourceRowIndex)
            ' "Polish" reads ComponentTitleUni and "English" reads ComponentTitleEng. Any other
            ' flagLanguage leaves e.Value unset, so the cell stays blank.
            Select Case flagLanguage
                Case "Polish"
                    e.Value = objpart.ComponentTitleUni
                Case "English"
                    e.Value = objpart.ComponentTitleEng
            End Select

        End If

        If e.Column.FieldName = "mycolUnit" And e.IsGetData = True Then

            Dim objpart As clsMAComponent = PartsList(e.ListSourceRowIndex)
            ' The unit title follows the same language switch through the part's Unit object.
            ' UnitTitle serves Polish and UnitTitleEng serves English.
            Select Case flagLanguage
                Case "Polish"
                    e.Value = objpart.Unit.UnitTitle
                Case "English"
                    e.Value = objpart.Unit.UnitTitleEng
            End Select

        End If

        ' With locations hidden, every row shows "-". Grouping by location then puts all rows into
        ' one "-" group.
        If e.Column.FieldName = "mycolLocation" And e.IsGetData = True Then
            If flagShowLocations = True Then
                Dim objpart As clsMAComponent = PartsList(e.ListSourceRowIndex)
                e.Value = objpart.Location.LocationTitle
            Else
                e.Value = "-"
            End If
        End If

        ' The date is turned into short-date text, so sorting and grouping on this column follow
        ' strings, not dates. With the flag off, a part that has an expiry date shows "---- - -- -
        ' --" and a part without one shows "". For example, three expiring parts then fall into
        ' one group when grouped by expiry date.
        If e.Column.FieldName = "mycolExpiryDate" And e.IsGetData = True Then
            If flagShowExpiryDate = True Then
                Dim objpart As clsMAComponent = PartsList(e.ListSourceRowIndex)
                If objpart.IsExpiryDate = True Then
                    e.Value = objpart.ExpiryDate.ToShortDateString
                Else
                    e.Value = ""
                End If
            Else
                If PartsList(e.ListSourceRowIndex).IsExpiryDate = True Then
                    e.Value = "---- - -- - --"
                Else
                    e.Value = ""
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The focused row's component number is used to load a fresh clsMAComponent from the database,
    ''' which supplies ItemStamp and ComponentNumberOwner. Integer.MinValue is treated as "no data
    ''' row", leaving both values empty, and nothing further happens unless both are non-empty.
    ''' </summary>
    Private Sub gviewMainView_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles gviewMainView.RowClick

        Dim strPartNumber As String = ""
        Dim strComponentNumberOwner As String = ""
        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Dim objcomponent As New clsMAComponent(PartsList(gviewMainView.GetFocusedDataSourceRowIndex).ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False, False)
            strPartNumber = objcomponent.ItemStamp
            strComponentNumberOwner = objcomponent.ComponentNumberOwner
        Else
            strPartNumber = ""
            strComponentNumberOwner = ""
        End If
        ' Every open form whose caption is exactly the vessel name plus " - components manager"
        ' gets the owner component selected first and then the part. Renaming that window's
        ' caption stops this link.
        If strPartNumber <> "" And strComponentNumberOwner <> "" Then
            For count As Integer = 0 To Application.OpenForms.Count - 1
                If Application.OpenForms(count).Text = Vessel.VesselName + " - components manager" Then
                    Dim objfrmcomponentsmanager As frmComponentsManager = Application.OpenForms(count)
                    objfrmcomponentsmanager.RemoteSelectComponent(strComponentNumberOwner)
                    objfrmcomponentsmanager.RemoteSelectPart(strPartNumber)
                End If
            Next
        End If
    End Sub

#End Region

#Region "EVENT PROCEDURES - COMBOS"

    ''' <summary>
    ''' The combo text becomes flagLanguage, which the unbound title and unit columns read. The data
    ''' is then reloaded for the current mode, and flagLoadingData is True only while that reload
    ''' runs.
    ''' </summary>
    Private Sub cmbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLanguage.SelectedIndexChanged
        flagLanguage = cmbLanguage.Text
        flagLoadingData = True
        Select Case flagOpenMode
            Case "AllParts" : ' ALL PARTS
                procGetDataAll()
            Case "ComponentParts" : ' PARTS FOR COMPONENT
                procGetDataForComponent()
        End Select
        flagLoadingData = False
    End Sub

#End Region

End Class
