' Shows one DR header record inside a user control: read-only labels in view mode, and editors
' tagged "E" that are shown in edit mode. RefreshData drives the control. It fills the user and
' voyage lists and the fuel and oil grids, copies the header fields into labels, and then
' procSetUpView chooses the layout. Each editor's change handler writes its value back to the
' matching label and calls procSetUncompleted. The DRIsLoadingData flag stops that call from
' unchecking Completed while the code itself loads values. Completion, resizing and selection go
' through the parent frmVessel form in MyVessel.
Imports IXNOVO.clsVoyage
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraReports.UI
Imports IXNOVO.clsFuelsMatrix
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.Utils.Commands.History
Imports System.Drawing.Drawing2D

Partial Public Class ctrlDRHeader
    Inherits System.Windows.Forms.UserControl

#Region "Methods"
#Region "Main Methods"
    ''' <summary>
    ''' Copies the header's item stamp, number, start date and edited/completed flags into this
    ''' control's properties. The control starts unselected and in the "View" status, one of the two
    ''' cases procSetUpView handles. Data is not loaded here; RefreshData does that.
    ''' </summary>
    Public Sub New(ByVal DatabaseConnectionString As String, ByVal VesselIMONo As String, ByRef DRHeader As clsDRHeader)

        ' Wywołanie wymagane przez projektanta.
        InitializeComponent()

        ' Dodaj wszelkie dodatkowe instrukcje inicjalizacji po wywołaniu funkcji InitializeComponent().

        Me.DRItemStamp = DRHeader.ItemStamp
        Me.DRNumber = DRHeader.Number
        Me.DRDate = DRHeader.DateDRBegin
        Me.DRStatusView = "View"
        Me.DRIsSelected = False
        Me.DRIsEdited = DRHeader.IsEdited
        Me.DRIsCompleted = DRHeader.IsCompleted
        Me.DRLocation = "T"
        Me.DRDatabaseConnectionString = DatabaseConnectionString
        Me.DRVesselIMONo = VesselIMONo

    End Sub

    Public Sub RefreshData(ByRef DRHeader As clsDRHeader)

        ' Clears the error marks left on editors by earlier validation, so a refreshed record
        ' starts without stale errors.
        Me.provErrEntry.Clear()

        ' The order matters. Lists and grids come first. procRefreshDataDRHeader must fill the
        ' labels before procSetUpView, because in edit mode procShiftFromVtoE copies those label
        ' texts into the editors.
        Call Me.procRefreshListsUsers()
        Call Me.procRefreshListsVoyages()
        Call Me.procRefreshFuels(DRHeader)
        Call Me.procRefreshOils(DRHeader)
        Call Me.procRefreshDataDRHeader(DRHeader)
        Call Me.procSetUpView()

        ' Set directly because dtpDRDateBegin_ValueChanged only fires when the value actually
        ' changes. If the new date equals the old one, the label would otherwise keep its earlier
        ' text.
        lblDRDateBegin.Text = dtpDRDateBegin.Value.ToShortDateString

    End Sub

    ''' <summary>
    ''' Fills the three name combos from user lists chosen by a position string. The lists are read
    ''' through the vessels connection string of frmZALVINIA.ZALVINIA, not this control's connection
    ''' string. Each entry is shown as last name, a space, then first name.
    ''' </summary>
    Private Sub procRefreshListsUsers()

        Dim strTempMomentary As String = ""
        Dim MAList As New clsUserList("Kapitan", frmZALVINIA.ZALVINIA.VesselsConnectionString, False)
        Dim CEList As New clsUserList("Starszy Mechanik", frmZALVINIA.ZALVINIA.VesselsConnectionString, False)
        Dim COList As New clsUserList("Starszy Oficer", frmZALVINIA.ZALVINIA.VesselsConnectionString, False)
        Dim i As Integer
        Dim Kapitan As clsPosition

        cmbMAName.Items.Clear()
        cmbCEName.Items.Clear()
        cmbCOName.Items.Clear()

        For i = 0 To MAList.Count - 1
            strTempMomentary = MAList(i).LastName + " " + MAList(i).FirstName
            cmbMAName.Items.Add(strTempMomentary)
            ' Overwritten on every pass, so it ends with the access level of the last user in the
            ' first list. An empty list leaves the previous value.
            _DROwnerAccessLevel = MAList(i).AccessLevel
        Next i

        ' Loads a position record by its position string and keeps its prefix in _DROwnerPrefix.
        Kapitan = New clsPosition
        Kapitan.LoadByPositionPOL("Kapitan")
        _DROwnerPrefix = Kapitan.Prefix

        For i = 0 To CEList.Count - 1
            strTempMomentary = CEList(i).LastName + " " + CEList(i).FirstName
            cmbCEName.Items.Add(strTempMomentary)
        Next i

        For i = 0 To COList.Count - 1
            strTempMomentary = COList(i).LastName + " " + COList(i).FirstName
            cmbCOName.Items.Add(strTempMomentary)
        Next i

    End Sub

    ''' <summary>
    ''' Refills both voyage combos from the Voyages table. Owner and charterer voyages are read
    ''' separately, newest DateBegin first, and deleted rows are excluded. Both combos are cleared
    ''' before the connection string is checked. An empty connection string therefore leaves them
    ''' empty, without even the "-none-" entry.
    ''' </summary>
    Private Sub procRefreshListsVoyages()

        cmbOwnerVoyageNo.Items.Clear()
        cmbChartererVoyageNo.Items.Clear()

        Dim objSQLCom As SqlClient.SqlCommand                         'OBIEKT SQLCOMMAND
        Dim strSQLCom As String                                     'STRING KOMENDY SQL
        Dim objSQLConn As SqlClient.SqlConnection                     'OBIEKT SQLCONNECTION
        Dim objSQLReader As SqlClient.SqlDataReader                   'OBIEKT DATAREADER
        Dim strTemp As String = ""                                  'STRING TEMPORARY
        Dim strTemp2 As String = ""                                  'STRING TEMPORARY

        'TWORZENIE POLACZENIA SQLCONNECTION

        If Me.DRDatabaseConnectionString <> "" Then

            objSQLConn = New SqlClient.SqlConnection(Me.DRDatabaseConnectionString)

        Else : Exit Sub

        End If

        'TWORZENIE STRINGU KOMENDY SQL
        strSQLCom = "SELECT VoyageNo, VoyageOwner FROM Voyages WHERE IsDeleted='False' AND VoyageOwner = 'Owner' ORDER BY DateBegin DESC"
        ' This second query differs only in the VoyageOwner filter. Both commands share
        ' objSQLConn.
        strTemp2 = "SELECT VoyageNo, VoyageOwner FROM Voyages WHERE IsDeleted='False' AND VoyageOwner = 'Charterer' ORDER BY DateBegin DESC"

        'TWORZENIE OBIEKTU SQLCOMMAND
        objSQLCom = New SqlClient.SqlCommand(strSQLCom, objSQLConn)
        Dim objSQLCom2 As New SqlClient.SqlCommand(strTemp2, objSQLConn)

        'SPRAWDZENIE POLACZENIA Z BAZA

        cmbOwnerVoyageNo.Items.Add("-none-")
        Try

            objSQLConn.Open()

            ' Rows with a NULL VoyageNo are skipped. Every other value is added as text in query
            ' order.
            objSQLReader = objSQLCom.ExecuteReader()

            Do While objSQLReader.Read()

                If objSQLReader.Item("VoyageNo") IsNot System.DBNull.Value Then cmbOwnerVoyageNo.Items.Add(objSQLReader.Item("VoyageNo").ToString)

            Loop

            objSQLReader.Close()

        Catch ex As Exception
            ' Errors are reported in a message box and the method carries on. The charterer list
            ' is still attempted and the connection is still closed.
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        cmbChartererVoyageNo.Items.Add("-none-")

        Try


            ' Reuses the connection opened in the first block. The first reader must be closed
            ' beforehand, since a SqlConnection by default allows only one open reader. If Open
            ' failed earlier, this call fails too and a second message box appears.
            objSQLReader = objSQLCom2.ExecuteReader()

            Do While objSQLReader.Read()

                If objSQLReader.Item("VoyageNo") IsNot System.DBNull.Value Then cmbChartererVoyageNo.Items.Add(objSQLReader.Item("VoyageNo").ToString)

            Loop

            objSQLReader.Close()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Closes the shared connection after both lists are read.
        objSQLConn.Close()


    End Sub

    ''' <summary>
    ''' Builds one fuel grid row for every entry of FuelsMatrix.FuelsCollection. Each of the five
    ''' consumer columns either shows zero with one decimal place or is greyed out when the fuel
    ''' does not refer to that consumer. j counts the greyed columns. When all five are greyed, the
    ''' row is hidden instead of getting a total. Example: a fuel referring only to main and
    ''' auxiliary engines gets j = 3, stays visible, and shows zero in those two columns and in
    ''' TotalFuel.
    ''' </summary>
    Private Sub procRefreshFuels(ByVal DRHeader As clsDRHeader)

        Dim i As Integer
        Dim j As Integer
        Dim strActualFuelItem As String = ""
        Dim iGridRowIndex As Integer 'Index of Grid Row to Fill with data

        Dim FuelDataGrid As System.Windows.Forms.DataGridView
        FuelDataGrid = Me.dbgFuelTotal

        FuelDataGrid.Rows.Clear()

        ' Cycling for All Fuels in FuelsMatrix Collection
        For i = 0 To DRHeader.FuelsMatrix.FuelsCollection.Count - 1

            ' Takes the key at position i and then looks the fuel up by that key. Rows are
            ' therefore added in the collection's enumeration order.
            strActualFuelItem = DRHeader.FuelsMatrix.FuelsCollection.ElementAt(i).Key

            ' Rows.Add returns the index of the new row, and all cell writes below use that index.
            iGridRowIndex = FuelDataGrid.Rows.Add(New DataGridViewRow)
            ' Declaration and reseting of Fuel Null Counter on each Fuel
            j = 0


            ' Write Fuel Name to Line
            FuelDataGrid.Rows(iGridRowIndex).Cells.Item("FuelName").Value = DRHeader.FuelsMatrix.FuelsCollection.Item(strActualFuelItem).FuelName


            ' Write information to MainEngines column

            'Check if this FUEL refers to Analyzed Column
            If DRHeader.FuelsMatrix.FuelsCollection.Item(strActualFuelItem).MERefers = False Then

                ' A greyed cell is left without a value.
                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("MainEnginesFuel").Style.BackColor = System.Drawing.Color.WhiteSmoke

                j=j+1

            Else

                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("MainEnginesFuel").Value = FormatNumber(0, 1)

            End If


            ' Write information to AuxEngines column

            If DRHeader.FuelsMatrix.FuelsCollection.Item(strActualFuelItem).AERefers = False Then

                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("AuxEnginesFuel").Style.BackColor = System.Drawing.Color.WhiteSmoke

                j=j+1

            Else

                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("AuxEnginesFuel").Value = FormatNumber(0, 1)

            End If


            ' Write information to Boiler column

            If DRHeader.FuelsMatrix.FuelsCollection.Item(strActualFuelItem).BoilerRefers = False Then

                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("BoilerFuel").Style.BackColor = System.Drawing.Color.WhiteSmoke

                j=j+1

            Else

                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("BoilerFuel").Value = FormatNumber(0, 1)

            End If


            ' Write information to Incinerator column

            If DRHeader.FuelsMatrix.FuelsCollection.Item(strActualFuelItem).IncineratorRefers = False Then

                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("IncineratorFuel").Style.BackColor = System.Drawing.Color.WhiteSmoke

                j=j+1

            Else

                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("IncineratorFuel").Value = FormatNumber(0, 1)

            End If

            ' Write information to Other column

            If DRHeader.FuelsMatrix.FuelsCollection.Item(strActualFuelItem).OtherRefers = False Then

                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("OtherFuel").Style.BackColor = System.Drawing.Color.WhiteSmoke

                j=j+1

            Else

                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("OtherFuel").Value = FormatNumber(0, 1)

            End If

            ' Write information to Total column
            If j = 5 Then

                ' The row is hidden, not skipped. Row i of this grid therefore always belongs to
                ' the i-th fuel of the collection.
                FuelDataGrid.Rows(iGridRowIndex).Visible = False

            Else

                FuelDataGrid.Rows(iGridRowIndex).Cells.Item("TotalFuel").Value = FormatNumber(0, 1)

            End If

        Next i

    End Sub

    ''' <summary>
    ''' Builds the oil grid, adding a row only for oils whose Refers flag is True. Unlike the fuel
    ''' grid, row indexes here do not line up with positions in OilsCollection. Each row gets the
    ''' name, a zero total with one decimal place, the group and the description.
    ''' </summary>
    Private Sub procRefreshOils(ByVal DRHeader As clsDRHeader)

        Dim i As Integer
        Dim strActualOilItem As String = ""
        Dim iGridRowIndex As Integer 'Index of Grid Row to Fill with data

        Dim OilDataGrid As System.Windows.Forms.DataGridView
        OilDataGrid = Me.dbgOilTotal

        OilDataGrid.Rows.Clear()

        ' Cycling for All Oils in OilsMatrix Collection
        For i = 0 To DRHeader.OilsMatrix.OilsCollection.Count - 1

            strActualOilItem = DRHeader.OilsMatrix.OilsCollection.ElementAt(i).Key

            If DRHeader.OilsMatrix.OilsCollection.Item(strActualOilItem).Refers = True Then
                iGridRowIndex = OilDataGrid.Rows.Add(New DataGridViewRow)

                ' Write Oil Name to Line
                OilDataGrid.Rows(iGridRowIndex).Cells.Item("OilName").Value = DRHeader.OilsMatrix.OilsCollection.Item(strActualOilItem).OilName
                OilDataGrid.Rows(iGridRowIndex).Cells.Item("TotalOil").Value = FormatNumber(0, 1)
                OilDataGrid.Rows(iGridRowIndex).Cells.Item("GroupOil").Value = DRHeader.OilsMatrix.OilsCollection.Item(strActualOilItem).OilGroup
                OilDataGrid.Rows(iGridRowIndex).Cells.Item("DescriptionOil").Value = DRHeader.OilsMatrix.OilsCollection.Item(strActualOilItem).OilDescription
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Copies the header's fields into the view-mode labels, checkbox and comments box. These
    ''' labels are the source procShiftFromVtoE later copies into the editors.
    ''' </summary>
    Private Sub procRefreshDataDRHeader(ByVal DRHeader As clsDRHeader)

        With DRHeader

            tlpanchkCompleted.Checked = .IsCompleted
            lblOnHireOffHire.Text = .Status
            tlpanlblDRNumber.Text = .Number

            ' The owner label is always set to "Master", whatever the header holds.
            tlpanlblOwner.Text = "Master"

            ' Setting the pickers raises their ValueChanged handlers. With DRIsLoadingData set,
            ' procSetUncompleted returns at once, so loading a record does not uncheck Completed.
            ' The handlers still update the date labels.
            Me.DRIsLoadingData = True
            dtpDRDateBegin.Value = .DateDRBegin
            dtpDRDateEnd.Value = .DateDREnd
            Me.DRIsLoadingData = False
            lblOwnerVoyageNo.Text = .OwnerVoyageNumber
            lblChartererVoyageNo.Text = .ChartererVoyageNumber

            lblFromUTC.Text = .HourFrom
            lblToUTC.Text = .HourTo

            lblMasterName.Text = .MasterName
            lblCEName.Text = .CEName
            lblCOName.Text = .COName

            lblInitialLat.Text = .InitialLat
            lblInitialLon.Text = .InitialLon
            lblFinalLat.Text = .FinalLat
            lblFinalLon.Text = .FinalLon

            lblDailyDistance.Text = .Distance.ToString

            txtVoyageComments.Text = .Comments

            ' Only the values "CET" and "LT" relabel the group box and the From/To column headers.
            ' Any other value leaves the captions as they were.
            Dim x = DRHeader.TimeType

            Select Case x
                Case "CET"

                    gboxVoyageData.Text = "General overview (Time CET)"
                    dbgGeneralOverview.Columns("DateFrom").HeaderText = "From time (CET)"
                    dbgGeneralOverview.Columns("DateTo").HeaderText = "To time (CET)"

                Case "LT"

                    gboxVoyageData.Text = "General overview (Time LT)"
                    dbgGeneralOverview.Columns("DateFrom").HeaderText = "From time (LT)"
                    dbgGeneralOverview.Columns("DateTo").HeaderText = "To time (LT)"

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Sets the layout from _DRStatusView. "View" hides every control tagged "E" in the five
    ''' containers and disables the import button. "Edit" first applies access rules by user level
    ''' and then shows the "E" controls only if editing was allowed. Both paths end by syncing the
    ''' status picture and the Completed checkbox with _DRIsCompleted.
    ''' </summary>
    Private Sub procSetUpView()

        Select Case _DRStatusView
            Case "View"

                For Each ctrl As Control In Me.gboxVoyageData.Controls
                    If ctrl.Tag Is "E" Then
                        ctrl.Visible = False
                    End If
                Next


                For Each ctrl As Control In Me.panVoyageNo.Controls
                    If ctrl.Tag Is "E" Then
                        ctrl.Visible = False
                    End If
                Next

                For Each ctrl As Control In Me.gboxUsersData.Controls
                    If ctrl.Tag Is "E" Then
                        ctrl.Visible = False
                    End If
                Next

                For Each ctrl As Control In Me.gboxFuelData.Controls
                    If ctrl.Tag Is "E" Then
                        ctrl.Visible = False
                    End If
                Next

                For Each ctrl As Control In Me.gboxNavigationalData.Controls
                    If ctrl.Tag Is "E" Then
                        ctrl.Visible = False
                    End If
                Next

                '' GWIZDKI
                Me.panBody.Enabled = True
                ' In view mode the editable body of the comments box is hidden and the Completed
                ' checkbox is not shown.
                Me.txtVoyageComments.TEXTBODY.Visible = False
                Me.tlpanchkCompleted.Visible = False
                Me.tlpanpicDREnablePicture.Image = Me.imlStatusDX.Images(3)
                ''' NAVIGATION BAR BUTTONS
                cbtImportEconomizer.Enabled = False


                'ZMIANA WYGLADU NA DOKLAD W EDYCJI
            Case "Edit"

                ' The current user's access level is converted to an integer. Levels 5–8 and 9
                ' both grant editing and differ only in the import button. Levels 0–4 deny
                ' editing. A level outside 0–9 matches no case, so access and _DRIsEdited stay as
                ' they were.
                Select Case CInt(frmZALVINIA.ZALVINIA.User.AccessLevel)
                    Case 5 To 8
                        Call procSetUpAccess("Granted")
                        Me.tlpanchkCompleted.Visible = True
                        _DRIsEdited = True
                        ''' NAVIGATION BAR BUTTONS
                        cbtImportEconomizer.Enabled = False
                    Case 9
                        Call procSetUpAccess("Granted")
                        Me.tlpanchkCompleted.Visible = True
                        _DRIsEdited = True
                        ''' NAVIGATION BAR BUTTONS
                        cbtImportEconomizer.Enabled = True
                    Case 0 To 4
                        Call procSetUpAccess("Denied")
                        Me.tlpanchkCompleted.Visible = False
                        _DRIsEdited = False
                        ' At levels 0–4 the import button is enabled only for logins whose first
                        ' two characters are "CE".
                        If frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) = "CE" Then
                            ''' NAVIGATION BAR BUTTONS
                            cbtImportEconomizer.Enabled = True
                        Else
                            ''' NAVIGATION BAR BUTTONS
                            cbtImportEconomizer.Enabled = False
                        End If
                End Select


                If _DRIsEdited = True Then

                    For Each ctrl As Control In Me.gboxVoyageData.Controls
                        If ctrl.Tag Is "E" Then
                            ctrl.Visible = True
                        End If
                    Next


                    For Each ctrl As Control In Me.panVoyageNo.Controls
                        If ctrl.Tag Is "E" Then
                            ctrl.Visible = True
                        End If
                    Next

                    For Each ctrl As Control In Me.gboxUsersData.Controls
                        If ctrl.Tag Is "E" Then
                            ctrl.Visible = True
                        End If
                    Next

                    For Each ctrl As Control In Me.gboxFuelData.Controls
                        If ctrl.Tag Is "E" Then
                            ctrl.Visible = True
                        End If
                    Next

                    For Each ctrl As Control In Me.gboxNavigationalData.Controls
                        If ctrl.Tag Is "E" Then
                            ctrl.Visible = True
                        End If
                    Next

                    ' Runs after the "E" editors are made visible. It loads them from the labels,
                    ' so they open showing the current record.
                    Call procShiftFromVtoE()

                    'GWIZDKI
                    Me.txtVoyageComments.TEXTBODY.Visible = True

                End If



        End Select

        'USTAWIENIE ZALATWIENIA
        If _DRIsCompleted = True Then
            ' Assigning Checked raises CheckedChanged only when the value differs. The checkbox
            ' handler sets _DRIsCompleted to match before calling back here, so this assignment
            ' does not loop.
            Me.tlpanpicDRStatusPicture.Image = Me.imlStatusDX.Images(2)
            Me.tlpanchkCompleted.Checked = True
        Else
            Me.tlpanpicDRStatusPicture.Image = Me.imlStatusDX.Images(0)
            Me.tlpanchkCompleted.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Copies each view label into its editor. DRIsLoadingData stays set throughout, so the
    ''' editors' change handlers, which write back to the labels and call procSetUncompleted, leave
    ''' the Completed checkbox alone.
    ''' </summary>
    Private Sub procShiftFromVtoE()

        Me.DRIsLoadingData = True

        ' Parses the short date string RefreshData wrote, using the current culture. The picker
        ' therefore gets midnight of that day, and any time of day in the header's start date is
        ' dropped.
        Me.dtpDRDateBegin.Value = CDate(lblDRDateBegin.Text)
        Me.cmbOnHireOffHire.Text = lblOnHireOffHire.Text
        Me.cmbOwnerVoyageNo.Text = lblOwnerVoyageNo.Text
        Me.cmbChartererVoyageNo.Text = lblChartererVoyageNo.Text
        Me.txtFromUTC.Text = lblFromUTC.Text
        Me.txtToUTC.Text = lblToUTC.Text

        Me.cmbMAName.Text = lblMasterName.Text
        Me.cmbCEName.Text = lblCEName.Text
        Me.cmbCOName.Text = lblCOName.Text

        Me.txtInitialLat.Text = lblInitialLat.Text
        Me.txtInitialLon.Text = lblInitialLon.Text
        Me.txtFinalLat.Text = lblFinalLat.Text
        Me.txtFinalLon.Text = lblFinalLon.Text

        Me.txtDailyDistance.Text = lblDailyDistance.Text

        Me.DRIsLoadingData = False

    End Sub

    ''' <summary>
    ''' "Denied" disables the four data group boxes and the comments box and shows image 1.
    ''' "Granted" enables them and shows image 3. Any other string changes nothing.
    ''' </summary>
    Private Sub procSetUpAccess(ByVal strStatusAccess As String)
        Select Case strStatusAccess
            Case "Denied"
                Me.gboxVoyageData.Enabled = False
                Me.gboxFuelData.Enabled = False
                Me.gboxUsersData.Enabled = False
                Me.gboxNavigationalData.Enabled = False

                Me.txtVoyageComments.Enabled = False

                Me.tlpanpicDREnablePicture.Image = Me.imlStatusDX.Images(1)
                Exit Select

            Case "Granted"
                Me.gboxVoyageData.Enabled = True
                Me.gboxFuelData.Enabled = True
                Me.gboxUsersData.Enabled = True
                Me.gboxNavigationalData.Enabled = True

                Me.txtVoyageComments.Enabled = True

                Me.tlpanpicDREnablePicture.Image = Me.imlStatusDX.Images(3)
                Exit Select

        End Select
    End Sub

    ''' <summary>
    ''' Runs whenever the comments box changes size. It makes the control end 5 pixels below the
    ''' comments box and then asks the parent frmVessel to re-layout its DR controls. If the parent
    ''' is not a frmVessel, TryCast yields Nothing, the call throws, and the empty Catch swallows
    ''' the exception.
    ''' </summary>
    Private Sub txtVoyageComments_Load(sender As Object, e As EventArgs) Handles txtVoyageComments.SizeChanged

        Me.Height = Me.panBody.Top + Me.txtVoyageComments.Top + Me.txtVoyageComments.Height + 5

        Try
            MyVessel = TryCast(Me.ParentForm, frmVessel)
            MyVessel.ResizeDRControls()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Unchecks Completed after a user edit, but only when no programmatic load is in progress and
    ''' the record is in edit mode. Unchecking raises tlpanchkCompleted_CheckedChanged, which clears
    ''' _DRIsCompleted and redraws the view.
    ''' </summary>
    Private Sub procSetUncompleted()
        If DRIsLoadingData = False Then
            If DRIsEdited Then
                Me.tlpanchkCompleted.Checked = False
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

#End Region

#Region "Validate Controls Values Method"

    ''' <summary>
    ''' Returns True when provErrEntry holds a message for the control. In that case it also shows
    ''' the message and moves focus to the control, so a caller can stop at the first invalid field.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else : Return False
        End If

    End Function

    ''' <summary>
    ''' Same test against provMessage, but it only moves focus and shows no message box.
    ''' </summary>
    Public Function funIsInvalidMessage(ByVal ValidatedControl As Control) As Boolean

        If provMessage.GetError(ValidatedControl).Length <> 0 Then
            ValidatedControl.Focus()
            Return True
        Else : Return False
        End If

    End Function


#Region "Control's Validation Procedures"

    ''' <summary>
    ''' The result is reported only through provErrEntry. cancel_event is passed ByVal, so setting
    ''' it changes only the local copy. Passing True forces the error even when the box has text.
    ''' </summary>
    Private Sub procValidateTxtNoEmpty(ByVal myTextBox As TextBox, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the text-box version, for a standard ComboBox.
    ''' </summary>
    Private Sub procValidateCmbNoEmpty(ByVal myCmb As ComboBox, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    ''' <summary>
    ''' Same rule again, for a DevExpress ComboBoxEdit.
    ''' </summary>
    Private Sub procValidateCmbDXNoEmpty(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    ''' <summary>
    ''' Any text IsNumeric rejects, including an empty string, gets the numeric error.
    ''' </summary>
    Private Sub procValidateTxtNumber(ByVal myTextBox As TextBox, ByVal cancel_event As Boolean)
        If Not IsNumeric(myTextBox.Text) Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Numeric values only !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Accepts only a five-character text that CDate can parse as a time. The text "  :" counts as
    ''' empty. Example: "07:30" passes, while "25:00" fails CDate and is marked as an improper
    ''' entry.
    ''' </summary>
    Private Sub procValidateTxtHour(ByVal myTextBox As MaskedTextBox, ByVal cancel_event As Boolean)
        If myTextBox.Text <> "  :" Then

            If myTextBox.Text.Length = 5 Then
                Try
                    Dim dtHour As Date = CDate(myTextBox.Text)
                Catch ex As Exception
                    cancel_event = True
                End Try
            Else
                cancel_event = True
            End If

        Else
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Improper data entry.")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

#End Region

#End Region
#End Region

#Region "Event Delegates"

#Region "CheckBox/TextBox Change Data Delegates"

    ''' <summary>
    ''' Reacts only while the record is being edited. Checking first asks the parent
    ''' DRItemsCompleted and then ValidateControls, and the second check is skipped if the first
    ''' fails. Unchecking skips both checks. A failure resets Checked to False, which re-enters this
    ''' handler unchecked, clears _DRIsCompleted and redraws. If the parent is not a frmVessel, the
    ''' exception is swallowed while ValidationState is still True, so completion goes ahead.
    ''' </summary>
    Private Sub tlpanchkCompleted_CheckedChanged(sender As Object, e As EventArgs) Handles tlpanchkCompleted.CheckedChanged

        Dim sender_checkbox As CheckBox = DirectCast(sender, CheckBox)
        Dim ValidationState As Boolean = True

        If DRIsEdited = True Then
            If sender_checkbox.Checked = True Then
                Try
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    If ValidationState = True Then ValidationState = MyVessel.DRItemsCompleted()
                    If ValidationState = True Then ValidationState = ValidateControls()
                Catch ex As Exception

                End Try
            End If

            If ValidationState = True Then
                Select Case sender_checkbox.Checked
                    Case True
                        Me._DRIsCompleted = True
                        Call Me.procSetUpView()
                    Case False
                        Me._DRIsCompleted = False
                        Call Me.procSetUpView()
                End Select
            Else
                Me.tlpanchkCompleted.Checked = False
            End If
        End If

    End Sub

#End Region

#Region "DataTime Picker Change Date Delegates"

    ''' <summary>
    ''' Keeps the view label in step with the picker and drops the Completed mark on a user change.
    ''' </summary>
    Private Sub dtpDRDateBegin_ValueChanged(sender As Object, e As EventArgs) Handles dtpDRDateBegin.ValueChanged
        Me.lblDRDateBegin.Text = Me.dtpDRDateBegin.Value.ToShortDateString
        Call procSetUncompleted()
    End Sub

    ''' <summary>
    ''' Same as for the start date, for the end date and its label.
    ''' </summary>
    Private Sub dtpDRDateEnd_ValueChanged(sender As Object, e As EventArgs) Handles dtpDRDateEnd.ValueChanged
        Me.lblDRDateEnd.Text = Me.dtpDRDateEnd.Value.ToShortDateString
        Call procSetUncompleted()
    End Sub
#End Region

#Region "ComboBoxes Changeing Method's"

    ''' <summary>
    ''' Only SelectedIndexChanged is handled, so the label follows list selections and not free
    ''' typing.
    ''' </summary>
    Private Sub cmbOwnerVoyageNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOwnerVoyageNo.SelectedIndexChanged


        Me.lblOwnerVoyageNo.Text = Me.cmbOwnerVoyageNo.Text
        Call procSetUncompleted()
    End Sub

    ''' <summary>
    ''' Same as for the owner voyage, for the charterer combo and its label.
    ''' </summary>
    Private Sub cmbChartererVoyageNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChartererVoyageNo.SelectedIndexChanged
        Me.lblChartererVoyageNo.Text = Me.cmbChartererVoyageNo.Text
        Call procSetUncompleted()
    End Sub


    ''' <summary>
    ''' Only button index 1 does anything here. It opens a modal information dialog for "HireStatus"
    ''' and disposes it once it closes.
    ''' </summary>
    Private Sub cmbOnHireOffHire_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbOnHireOffHire.ButtonClick

        With e
            Select Case .Button.Index
                Case 1
                    Dim x As New dlgMRVCargoDWTInfo("HireStatus")
                    x.ShowDialog()
                    x.Dispose()
            End Select
        End With


    End Sub

    ''' <summary>
    ''' Mirrors the hire status text into its label on every text change and drops the Completed
    ''' mark.
    ''' </summary>
    Private Sub cmbOnHireOffHire_TextChanged(sender As Object, e As EventArgs) Handles cmbOnHireOffHire.TextChanged
        Me.lblOnHireOffHire.Text = Me.cmbOnHireOffHire.Text
        Call procSetUncompleted()
    End Sub

#End Region

#Region "TextBoxes double-last ticks value delegates"

    ''' <summary>
    ''' A double-click fills in "00:00". The resulting TextChanged then updates the label and drops
    ''' Completed.
    ''' </summary>
    Private Sub txtFromUTC_DoubleClick(sender As Object, e As EventArgs) Handles txtFromUTC.DoubleClick
        txtFromUTC.Text = "00:00"
    End Sub

    ''' <summary>
    ''' Mirrors the start time into its label on every text change and drops the Completed mark.
    ''' </summary>
    Private Sub txtFromUTC_TextChanged(sender As Object, e As EventArgs) Handles txtFromUTC.TextChanged
        Me.lblFromUTC.Text = Me.txtFromUTC.Text
        Call procSetUncompleted()
    End Sub

    ''' <summary>
    ''' A double-click fills in "23:59". TextChanged then runs as for the From box.
    ''' </summary>
    Private Sub txtToUTC_DoubleClick(sender As Object, e As EventArgs) Handles txtToUTC.DoubleClick
        txtToUTC.Text = "23:59"
    End Sub

    ''' <summary>
    ''' Mirrors the end time into its label on every text change and drops the Completed mark.
    ''' </summary>
    Private Sub txtToUTC_TextChanged(sender As Object, e As EventArgs) Handles txtToUTC.TextChanged
        Me.lblToUTC.Text = Me.txtToUTC.Text
        Call procSetUncompleted()
    End Sub
#End Region

#Region "TextBox ManagersNames Changing Event Delegates"

    ''' <summary>
    ''' Handles both typing and list selection. It also resets the owner label to "Master" on each
    ''' change.
    ''' </summary>
    Private Sub cmbMasterName_TextChanged(sender As Object, e As EventArgs) Handles cmbMAName.TextChanged, cmbMAName.SelectedIndexChanged
        Me.lblMasterName.Text = Me.cmbMAName.Text
        Me.tlpanlblOwner.Text = "Master"
        Call procSetUncompleted()
    End Sub

    ''' <summary>
    ''' Handles both typing and list selection for this name combo, mirroring it into its label.
    ''' </summary>
    Private Sub cmbCEName_TextChanged(sender As Object, e As EventArgs) Handles cmbCEName.TextChanged, cmbCEName.SelectedIndexChanged
        Me.lblCEName.Text = Me.cmbCEName.Text
        Call procSetUncompleted()
    End Sub

    ''' <summary>
    ''' Same as the previous name combo, for cmbCOName and its label.
    ''' </summary>
    Private Sub cmbCOName_TextChanged(sender As Object, e As EventArgs) Handles cmbCOName.TextChanged, cmbCOName.SelectedIndexChanged
        Me.lblCOName.Text = Me.cmbCOName.Text
        Call procSetUncompleted()
    End Sub

#End Region

#Region "Button New Voyage Number Click Event Delegates"

    ''' <summary>
    ''' Both voyage texts are saved first because procRefreshListsVoyages clears the combos' items.
    ''' They are restored afterwards so the current choices survive the reload. VoyageOwner is set
    ''' to "Owner", which matches the owner query's filter.
    ''' </summary>
    Private Sub cbtNewOwnerVoyageNo_Click(sender As Object, e As EventArgs) Handles cbtNewOwnerVoyageNo.Click
        Dim OwnerText As String = Me.cmbOwnerVoyageNo.Text
        Dim ChartererText = Me.cmbChartererVoyageNo.Text
        Dim New_Edited_Voyage As New dlgVoyageNewEdit("New", "Control", Me._DRVesselIMONo, Me._DRDatabaseConnectionString)
        New_Edited_Voyage.VoyageEdited.LoadByItemStamp("", Me._DRDatabaseConnectionString)
        New_Edited_Voyage.VoyageEdited.VoyageOwner = "Owner"
        New_Edited_Voyage.ShowDialog()
        New_Edited_Voyage.Dispose()
        Call procRefreshListsVoyages()
        Me.cmbOwnerVoyageNo.Text = OwnerText
        Me.cmbChartererVoyageNo.Text = ChartererText
    End Sub

    ''' <summary>
    ''' Same flow as the owner button, but the new voyage gets VoyageOwner "Charterer", which
    ''' matches the charterer query.
    ''' </summary>
    Private Sub cbtNewChartererVoyageNo_Click(sender As Object, e As EventArgs) Handles cbtNewChartererVoyageNo.Click
        Dim OwnerText As String = Me.cmbOwnerVoyageNo.Text
        Dim ChartererText = Me.cmbChartererVoyageNo.Text
        Dim New_Edited_Voyage As New dlgVoyageNewEdit("New", "Control", Me._DRVesselIMONo, Me._DRDatabaseConnectionString)
        New_Edited_Voyage.VoyageEdited.LoadByItemStamp("", Me._DRDatabaseConnectionString)
        New_Edited_Voyage.VoyageEdited.VoyageOwner = "Charterer"
        New_Edited_Voyage.ShowDialog()
        New_Edited_Voyage.Dispose()
        Call procRefreshListsVoyages()
        Me.cmbOwnerVoyageNo.Text = OwnerText
        Me.cmbChartererVoyageNo.Text = ChartererText
    End Sub

#End Region

#Region "Button Select DR Click Event Delegates"

    ''' <summary>
    ''' Toggles this record's selection. Selecting stores this control's item stamp on the parent
    ''' form. Deselecting stores an empty stamp and clears the flag. In both cases the parent's
    ''' SelectDRItem is then called with that stamp.
    ''' </summary>
    Private Sub cbtSelect_Click(sender As Object, e As EventArgs) Handles cbtSelect.Click

        MyVessel = TryCast(Me.ParentForm, frmVessel)


        Select Case DRIsSelected
            Case False
                ' Ustaw jako zaznaczony
                DRIsSelected = True
                MyVessel.flagDRItemStampSelected = _DRItemStamp
                MyVessel.flagIsDRItemSelected = True
            Case True
                ' Ustaw jako niezaznaczony
                DRIsSelected = False
                MyVessel.flagDRItemStampSelected = ""
                MyVessel.flagIsDRItemSelected = False

        End Select

        MyVessel.SelectDRItem(MyVessel.flagDRItemStampSelected)

    End Sub

#End Region

#End Region

End Class
