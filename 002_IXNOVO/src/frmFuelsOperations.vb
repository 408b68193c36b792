' Shows a vessel's fuel operations from the DRFuelOperation table in a grid, lets the user narrow
' them by fuel, kind, date range, voyage numbers and DR number, and offers edit or delete commands
' for the selected row. Loading the form loads the vessel from flgVesselItemStamp, fills the
' search lists and reads the full date range; procRefreshGrid and procFilterBy fill the grid, and
' procSetUpButtons enables commands from the selected row's kind, its date and the user's access
' level. The selected row's item stamp is kept in the main form's frame entry for this vessel,
' keyed by IMO number plus "FuelsOperations", and the edit and delete procedures read it from
' there. flagLoadingData silences the grid's selection handlers while the grid is rebuilt from
' code. flagLastFilter records which search ran last, so procReFilter can replay it after an edit
' or delete and the totals dialog can be told which filter applied.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Public Class frmFuelsOperations

    ''' <summary>
    ''' Item stamp of the vessel to show; it must be set before the form loads, because the Load
    ''' handler passes it to Vessel.LoadByItemStamp and everything else reads the vessel loaded from
    ''' it.
    ''' </summary>
    Public flgVesselItemStamp As String

    ''' <summary>
    ''' True while the grid is being filled or reselected from code; the SelectionChanged and
    ''' MouseClick handlers do nothing while it is set, so they cannot overwrite the stored
    ''' selection key or the button states with rows from a half-built grid. procRefreshData clears
    ''' it on return even when its caller had set it.
    ''' </summary>
    Dim flagLoadingData As Boolean = False 'Indica lo stato di carimento dei dati
    ''' <summary>
    ''' Holds "Refresh", "All", "None", "OperationKind", "OperationDate", "FuelName",
    ''' "OwnerVoyageNumber", "ChartererVoyageNumber" or "DRNumber" as set by the search handlers;
    ''' procReFilter replays the search it names and the totals dialog receives it as its filter
    ''' type.
    ''' </summary>
    Dim flagLastFilter As String 'Indica l'ultimo filtro utilizzato
    'Per memorizzare il veicolo attivo
    Dim Vessel As New clsVessel(New clsVesselPathCollection)
    'Per applicazione filtro
    Dim datInitialDateTime As Date = Date.Now 'Rappresenta la data iniziale del periodo trovato
    Dim datFinalDateTime As Date = Date.Now 'Rappresenta la data finale del periodo trovato
    ''' <summary>
    ''' Range handed to the totals dialog. procRefreshGrid sets it to the full range with the start
    ''' moved one minute earlier, procFilterBy to the dates of the rows it returned, and
    ''' cbtClearAllOperations to the current time at both ends.
    ''' </summary>
    Dim datInitialDateTimeForReport As Date = Date.Now 'Rappresenta la data iniziale per il report generale
    Dim datFinalDateTimeForReport As Date = Date.Now  'Rappresenta la data finale per il report generale
    Dim datInitialExpiryDateTime As Date = Date.Now 'Rappresenta la data iniziale del periodo lavorativo locatario
    Dim datFinalExpiryDateTime As Date = Date.Now 'Rappresenta la data finale del periodo lavorativo locatario

    'Per memorizzare la schermata attesa
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    Private Sub frmFuelsOperations_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        'Si verifica al cambio di attivazione
        'Utilizzato per pulire dalle form fantasma dopo la chiusura della MessageBox in secondo piano
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmFuelsOperations_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The grid clears its selection when the window is disposed, after its frame is closed below.
        flagLoadingData = True

        'Si verifica al momento della chiusura
        'Salva dimensioni e posizione della form
        Call SaveFormSize(Me, Nothing)
        'Aggiorna la lista delle form aperte
        frmZALVINIA.ZALVINIA.ManageFrame("Close", Vessel.VesselIMONo & "FuelsOperations", 1, "View")

    End Sub

    Private Sub frmFuelsOperations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dDPI As Drawing.Graphics = Me.CreateGraphics()

        ' Fonts are laid out for 96 DPI; at any other horizontal DPI each listed control's font
        ' size is multiplied by 100 divided by the DPI. Example: at 120 DPI a 9 pt font becomes 9
        ' * 100 / 120 = 7.5 pt. At 96 DPI nothing changes.
        If dDPI.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / dDPI.DpiX)
            ' The popup menu uses 96 instead of 100 in the ratio, so at 120 DPI its 9 pt font
            ' becomes 9 * 96 / 120 = 7.2 pt.
            Me.popmnuSurveys.Font = New Font(Me.popmnuSurveys.Font.FontFamily, Me.popmnuSurveys.Font.Size * 96 / dDPI.DpiX)
            Me.gboxCommands.Font = New Font(Me.gboxCommands.Font.FontFamily, Me.gboxCommands.Font.Size * 100 / dDPI.DpiX)
            Me.gboxSearch.Font = New Font(Me.gboxSearch.Font.FontFamily, Me.gboxSearch.Font.Size * 100 / dDPI.DpiX)
            Me.gboxX.Font = New Font(Me.gboxX.Font.FontFamily, Me.gboxX.Font.Size * 100 / dDPI.DpiX)
            Me.cbtSelectedTotals.Font = New Font(Me.cbtSelectedTotals.Font.FontFamily, Me.cbtSelectedTotals.Font.Size * 100 / dDPI.DpiX)
            Me.cbtEditDelivery.Font = New Font(Me.cbtEditDelivery.Font.FontFamily, Me.cbtEditDelivery.Font.Size * 100 / dDPI.DpiX)
            Me.cbtEditSC.Font = New Font(Me.cbtEditSC.Font.FontFamily, Me.cbtEditSC.Font.Size * 100 / dDPI.DpiX)
            Me.cbtDeleteDelivery.Font = New Font(Me.cbtDeleteDelivery.Font.FontFamily, Me.cbtDeleteDelivery.Font.Size * 100 / dDPI.DpiX)
            Me.cbtDeleteSC.Font = New Font(Me.cbtDeleteSC.Font.FontFamily, Me.cbtDeleteSC.Font.Size * 100 / dDPI.DpiX)
            Me.cbtSearchByOperation.Font = New Font(Me.cbtSearchByOperation.Font.FontFamily, Me.cbtSearchByOperation.Font.Size * 100 / dDPI.DpiX)
            Me.cbtSearchByDate.Font = New Font(Me.cbtSearchByDate.Font.FontFamily, Me.cbtSearchByDate.Font.Size * 100 / dDPI.DpiX)
            Me.cbtClearAllOperations.Font = New Font(Me.cbtClearAllOperations.Font.FontFamily, Me.cbtClearAllOperations.Font.Size * 100 / dDPI.DpiX)
            Me.cbtShowAllOperations.Font = New Font(Me.cbtShowAllOperations.Font.FontFamily, Me.cbtShowAllOperations.Font.Size * 100 / dDPI.DpiX)
            Me.cbtSearchByAll.Font = New Font(Me.cbtSearchByAll.Font.FontFamily, Me.cbtSearchByAll.Font.Size * 100 / dDPI.DpiX)
            Me.cmbFuels.Font = New Font(Me.cmbFuels.Font.FontFamily, Me.cmbFuels.Font.Size * 100 / dDPI.DpiX)
            Me.cmbOwnerVoyageNo.Font = New Font(Me.cmbOwnerVoyageNo.Font.FontFamily, Me.cmbOwnerVoyageNo.Font.Size * 100 / dDPI.DpiX)
            Me.cmbChartererVoyageNo.Font = New Font(Me.cmbChartererVoyageNo.Font.FontFamily, Me.cmbChartererVoyageNo.Font.Size * 100 / dDPI.DpiX)
            Me.chkConsumptions.Font = New Font(Me.chkConsumptions.Font.FontFamily, Me.chkConsumptions.Font.Size * 100 / dDPI.DpiX)
            Me.chkDeliveries.Font = New Font(Me.chkDeliveries.Font.FontFamily, Me.chkDeliveries.Font.Size * 100 / dDPI.DpiX)
            Me.chkSurveys.Font = New Font(Me.chkSurveys.Font.FontFamily, Me.chkSurveys.Font.Size * 100 / dDPI.DpiX)
            Me.dtpFromDate.Font = New Font(Me.dtpFromDate.Font.FontFamily, Me.dtpFromDate.Font.Size * 100 / dDPI.DpiX)
            Me.dtpToDate.Font = New Font(Me.dtpToDate.Font.FontFamily, Me.dtpToDate.Font.Size * 100 / dDPI.DpiX)
            Me.LabelControl2.Font = New Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100 / dDPI.DpiX)
            Me.LabelControl3.Font = New Font(Me.LabelControl3.Font.FontFamily, Me.LabelControl3.Font.Size * 100 / dDPI.DpiX)

        End If
        ' The Graphics object is only needed to read DpiX and is released here.
        dDPI.Dispose()

        ' Counterpart of the SaveFormSize call in FormClosed; it runs before any data is loaded.
        Call GetFormSize(Me, False)

        'Carica il veicolo attivo
        Vessel.LoadByItemStamp(flgVesselItemStamp)

        ' Vessel was loaded just above from flgVesselItemStamp; from here on its connection
        ' string, fuels, IMO number and MinEditDate are read from it, so the load has to come
        ' first.
        Me.Text = Vessel.VesselName & " - fuel's operations"

        'Carica i dati
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        Call procRefreshData(False)
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        'Abilita/Disabilita i bottoni di comando 
        Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")

    End Sub

    ''' <summary>
    ''' Resets the search controls to their defaults (lists reloaded, all kinds checked, empty DR
    ''' number) and reloads the grid. With Display True the grid is filled with every non-deleted
    ''' operation; with False it is emptied and only the date range is recomputed. Either way
    ''' flagLastFilter becomes "Refresh" and flagLoadingData ends False.
    ''' </summary>
    Public Sub procRefreshData(ByVal Display As Boolean)
        'Ricarica lo stato iniziale

        flagLoadingData = True 'Evita che le azioni lancino filtri

        'Ricarica le liste di possibile ricerca
        Call procRefreshCmbFuels()
        Call procRefreshCmbVoyages()

        ' All three kinds are checked again so a following cbtSearchByOperation or cbtSearchByAll
        ' includes consumptions, deliveries and surveys.
        chkConsumptions.Checked = True
        chkDeliveries.Checked = True
        chkSurveys.Checked = True

        cmbDRNumber.Text = ""

        Call procRefreshGrid(Display)

        flagLoadingData = False

        ' procReFilter answers "Refresh" by calling procRefreshData(True); the Show all and Clear
        ' handlers overwrite this with "All" and "None" right after calling this method.
        flagLastFilter = "Refresh"

    End Sub

    ''' <summary>
    ''' Enables the edit and delete commands, each button together with its popup menu item, for the
    ''' selected item stamp and its kind: D enables delivery edit and delete, S survey edit and
    ''' delete, C only consumption edit. An empty stamp or any other kind disables all of them. For
    ''' D, S and C the record is loaded from the database, and its commands stay enabled only if its
    ''' date is on or after Vessel.MinEditDate or the user's access level is "9"; a final permission
    ''' pass can then only disable more.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String, ByVal OperationKind As String)
        'Pulsanti e pulsanti di popup menu
        'Setup dei pulsanti
        Select Case SelectedItem
            ' No row selected: every command is switched off and no record is loaded.
            Case ""
                cbtEditSC.Enabled = False
                cbtDeleteSC.Enabled = False
                cbtEditDelivery.Enabled = False
                cbtDeleteDelivery.Enabled = False
                cbtEditConsumption.Enabled = False

                popmnuSurveys.Items.Item("EditSurvey").Enabled = False
                popmnuSurveys.Items.Item("DeleteSurvey").Enabled = False
                popmnuSurveys.Items.Item("EditDelivery").Enabled = False
                popmnuSurveys.Items.Item("DeleteDelivery").Enabled = False
                popmnuSurveys.Items.Item("EditConsumption").Enabled = False

            Case Else
                Select Case OperationKind
                    Case "D"
                        cbtEditSC.Enabled = False
                        cbtDeleteSC.Enabled = False
                        ' These enables are provisional; the date check below sets the delivery
                        ' commands again from the record's date.
                        cbtEditDelivery.Enabled = True
                        cbtDeleteDelivery.Enabled = True
                        cbtEditConsumption.Enabled = False

                        popmnuSurveys.Items.Item("EditSurvey").Enabled = False
                        popmnuSurveys.Items.Item("DeleteSurvey").Enabled = False
                        popmnuSurveys.Items.Item("EditDelivery").Enabled = True
                        popmnuSurveys.Items.Item("DeleteDelivery").Enabled = True
                        popmnuSurveys.Items.Item("EditConsumption").Enabled = False

                        ' The delivery is read from the vessel database by its item stamp.
                        ' Example: with MinEditDate on 1 March, a delivery dated 28 February stays
                        ' locked for a user at access level 5 but is editable and deletable at
                        ' level "9".
                        Dim tempDelivery As New clsDRFuelDelivery(SelectedItem, Vessel.DatabaseConnectionString, False)
                        If tempDelivery.OperationDate >= Vessel.MinEditDate Or frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
                            cbtEditDelivery.Enabled = True
                            cbtDeleteDelivery.Enabled = True
                            popmnuSurveys.Items.Item("EditDelivery").Enabled = True
                            popmnuSurveys.Items.Item("DeleteDelivery").Enabled = True

                        Else
                            cbtEditDelivery.Enabled = False
                            cbtDeleteDelivery.Enabled = False
                            popmnuSurveys.Items.Item("EditDelivery").Enabled = False
                            popmnuSurveys.Items.Item("DeleteDelivery").Enabled = False
                        End If

                    Case "S"
                        cbtEditSC.Enabled = True
                        cbtDeleteSC.Enabled = True
                        cbtEditDelivery.Enabled = False
                        cbtDeleteDelivery.Enabled = False
                        cbtEditConsumption.Enabled = False

                        popmnuSurveys.Items.Item("EditSurvey").Enabled = True
                        popmnuSurveys.Items.Item("DeleteSurvey").Enabled = True
                        popmnuSurveys.Items.Item("EditDelivery").Enabled = False
                        popmnuSurveys.Items.Item("DeleteDelivery").Enabled = False
                        popmnuSurveys.Items.Item("EditConsumption").Enabled = False

                        ' Surveys use the SC buttons and the EditSurvey and DeleteSurvey menu
                        ' items; the same date and access-level rule applies as for deliveries.
                        Dim tempSurvey As New clsDRFuelSurvey(SelectedItem, Vessel.DatabaseConnectionString, False)
                        If tempSurvey.OperationDate >= Vessel.MinEditDate Or frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
                            cbtEditSC.Enabled = True
                            cbtDeleteSC.Enabled = True
                            popmnuSurveys.Items.Item("EditSurvey").Enabled = True
                            popmnuSurveys.Items.Item("DeleteSurvey").Enabled = True
                        Else
                            cbtEditSC.Enabled = False
                            cbtDeleteSC.Enabled = False
                            popmnuSurveys.Items.Item("EditSurvey").Enabled = False
                            popmnuSurveys.Items.Item("DeleteSurvey").Enabled = False
                        End If

                    Case "C"
                        cbtEditSC.Enabled = False
                        cbtDeleteSC.Enabled = False
                        cbtEditDelivery.Enabled = False
                        cbtDeleteDelivery.Enabled = False
                        cbtEditConsumption.Enabled = True

                        popmnuSurveys.Items.Item("EditSurvey").Enabled = False
                        popmnuSurveys.Items.Item("DeleteSurvey").Enabled = False
                        popmnuSurveys.Items.Item("EditDelivery").Enabled = False
                        popmnuSurveys.Items.Item("DeleteDelivery").Enabled = False
                        popmnuSurveys.Items.Item("EditConsumption").Enabled = True

                        ' Kind C has only an edit command here, so only the consumption edit
                        ' button and menu item follow the date rule.
                        Dim tempOperation As New clsDRFuelOperation(SelectedItem, Vessel.DatabaseConnectionString, False)
                        If tempOperation.OperationDate >= Vessel.MinEditDate Or frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
                            cbtEditConsumption.Enabled = True
                            popmnuSurveys.Items.Item("EditConsumption").Enabled = True
                        Else
                            cbtEditConsumption.Enabled = False
                            popmnuSurveys.Items.Item("EditConsumption").Enabled = False
                        End If

                    ' Any kind other than D, S or C, including the empty kind passed when no row's
                    ' kind is known, disables all commands even when a stamp is selected.
                    Case Else
                        cbtEditSC.Enabled = False
                        cbtDeleteSC.Enabled = False
                        cbtEditDelivery.Enabled = False
                        cbtDeleteDelivery.Enabled = False
                        cbtEditConsumption.Enabled = False

                        popmnuSurveys.Items.Item("EditSurvey").Enabled = False
                        popmnuSurveys.Items.Item("DeleteSurvey").Enabled = False
                        popmnuSurveys.Items.Item("EditDelivery").Enabled = False
                        popmnuSurveys.Items.Item("DeleteDelivery").Enabled = False
                        popmnuSurveys.Items.Item("EditConsumption").Enabled = False

                End Select
        End Select

        'PERMESSI
        If cbtEditSC.Enabled = True Then cbtEditSC.Enabled = GetAccessGranted("FuelsOperations", "cbtEditSC", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        ' As with cbtEditSC just above, GetAccessGranted is asked only about a command that is
        ' still enabled, keyed by form name and control name, so a command the date rule disabled
        ' is never re-enabled here, and each enabled command costs one lookup.
        If cbtDeleteSC.Enabled = True Then cbtDeleteSC.Enabled = GetAccessGranted("FuelsOperations", "cbtDeleteSC", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtEditDelivery.Enabled = True Then cbtEditDelivery.Enabled = GetAccessGranted("FuelsOperations", "cbtEditDelivery", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtDeleteDelivery.Enabled = True Then cbtDeleteDelivery.Enabled = GetAccessGranted("FuelsOperations", "cbtDeleteDelivery", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtEditConsumption.Enabled = True Then cbtEditConsumption.Enabled = GetAccessGranted("FuelsOperations", "cbtEditConsumption", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' Menu items are checked under their own names, so a button and its matching menu item can
        ' be granted separately.
        If popmnuSurveys.Items.Item("EditSurvey").Enabled = True Then popmnuSurveys.Items.Item("EditSurvey").Enabled = GetAccessGranted("FuelsOperations", "EditSurvey", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuSurveys.Items.Item("DeleteSurvey").Enabled = True Then popmnuSurveys.Items.Item("DeleteSurvey").Enabled = GetAccessGranted("FuelsOperations", "DeleteSurvey", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuSurveys.Items.Item("EditDelivery").Enabled = True Then popmnuSurveys.Items.Item("EditDelivery").Enabled = GetAccessGranted("FuelsOperations", "EditDelivery", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuSurveys.Items.Item("DeleteDelivery").Enabled = True Then popmnuSurveys.Items.Item("DeleteDelivery").Enabled = GetAccessGranted("FuelsOperations", "DeleteDelivery", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuSurveys.Items.Item("EditConsumption").Enabled = True Then popmnuSurveys.Items.Item("EditConsumption").Enabled = GetAccessGranted("FuelsOperations", "EditConsumption", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub

    ''' <summary>
    ''' Reads every non-deleted row of DRFuelOperation in ascending date order. With Display True it
    ''' fills and stripes the grid; otherwise it empties the grid and only scans the dates. In both
    ''' modes the earliest and latest dates become the date pickers' limits and values and the
    ''' report range, then the stored selection is looked for in the grid and the commands are set
    ''' up for it. With an empty connection string no reading happens, only the selection step.
    ''' </summary>
    Private Sub procRefreshGrid(ByVal Display As Boolean)
        'Ricarica la griglia 

        Dim flgBackColor As Boolean
        Dim x As New Boolean
        Dim z As New Integer
        Dim MySelectedRow As DataGridViewRow

        ' x is True, so "Case x" below matches Display True and Case Else handles False.
        x = True 'Riproduce l'enum per Visibility.Visible
        ' z stays 0 until the first non-null OperationDate is read; that date seeds both ends of
        ' the range and later dates can only widen it.
        z = 0

        If Not Vessel.DatabaseConnectionString = "" Then

            Dim dbcVessel As New SqlConnection(Vessel.DatabaseConnectionString)

            'Setta i limiti del Dateedit
            dtpFromDate.Properties.MinValue = Date.Now.AddYears(-100)
            ' The pickers' limits are opened to a century each side of now before the read, so the
            ' previous range does not bound the values assigned after it.
            dtpFromDate.Properties.MaxValue = Date.Now.AddYears(100)
            dtpToDate.Properties.MinValue = Date.Now.AddYears(-100)
            dtpToDate.Properties.MaxValue = Date.Now.AddYears(100)

            ' IsDeleted='False' leaves deleted rows out; the ascending order puts the oldest
            ' operation first in the full view, whereas procFilterBy normally lists newest first.
            Dim StrSql As String = "SELECT * FROM DRFuelOperation WHERE IsDeleted='False' ORDER BY OperationDate"
            Dim dbcCommand As New SqlCommand(StrSql, dbcVessel) 'Non definisco un filtro
            Dim myDataReader As SqlDataReader
            Dim flgLoadedRows As Integer

            Try

                dbcVessel.Open()
                myDataReader = dbcCommand.ExecuteReader()
                ' The grid is cleared in both modes, so Display False leaves it empty.
                dbgOperations.Rows.Clear()

                Select Case Display
                    Case x 'Visualizza nella DBGrigliaView tutti gli elementi

                        While myDataReader.Read()

                            ' Rows.Add returns the new row's index, used to address its cells.
                            ' Each database NULL becomes an empty string and every other value is
                            ' stored as text, so dates and quantities in the grid are strings.
                            flgLoadedRows = dbgOperations.Rows.Add(New DataGridViewRow)

                            If myDataReader("ItemStamp") Is DBNull.Value Then
                                dbgOperations.Rows.Item(flgLoadedRows).Cells("ItemStamp").Value = ""
                            Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("ItemStamp").Value = myDataReader("ItemStamp").ToString
                            End If

                            If myDataReader("DRNumber") Is DBNull.Value Then
                                dbgOperations.Rows.Item(flgLoadedRows).Cells("DRNumber").Value = ""
                            Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("DRNumber").Value = myDataReader("DRNumber").ToString
                            End If

                            If myDataReader("OperationKind") Is DBNull.Value Then
                                dbgOperations.Rows.Item(flgLoadedRows).Cells("Operation").Value = ""
                            Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("Operation").Value = myDataReader("OperationKind").ToString
                            End If

                            If myDataReader("OperationDate") Is DBNull.Value Then
                                dbgOperations.Rows.Item(flgLoadedRows).Cells("OperationDate").Value = ""
                            Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("OperationDate").Value = myDataReader("OperationDate").ToString

                                ' Example: dates read as 5 Jan, 2 Feb and 9 Mar give
                                ' datInitialDateTime 5 Jan and datFinalDateTime 9 Mar. Rows with a
                                ' NULL date are shown but do not count toward the range.
                                If z = 0 Then
                                    datFinalDateTime = CDate(myDataReader("OperationDate"))
                                    datInitialDateTime = CDate(myDataReader("OperationDate"))
                                    z = z + 1
                                Else
                                    If CDate(myDataReader("OperationDate")) < datInitialDateTime Then datInitialDateTime = CDate(myDataReader("OperationDate"))
                                    If CDate(myDataReader("OperationDate")) > datFinalDateTime Then datFinalDateTime = CDate(myDataReader("OperationDate"))
                                End If

                            End If

                            If myDataReader("FuelName") Is DBNull.Value Then
                                dbgOperations.Rows.Item(flgLoadedRows).Cells("FuelName").Value = ""
                            Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("FuelName").Value = myDataReader("FuelName").ToString
                            End If

                            If myDataReader("DeviceName") Is DBNull.Value Then
                                dbgOperations.Rows.Item(flgLoadedRows).Cells("DeviceName").Value = ""
                            Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("DeviceName").Value = myDataReader("DeviceName").ToString
                            End If

                            If myDataReader("Quantity") Is DBNull.Value Then
                                dbgOperations.Rows.Item(flgLoadedRows).Cells("Quantity").Value = ""
                            Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("Quantity").Value = myDataReader("Quantity").ToString
                            End If

                            If myDataReader("Comments") Is DBNull.Value Then
                                dbgOperations.Rows.Item(flgLoadedRows).Cells("Comments").Value = ""
                            Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("Comments").Value = myDataReader("Comments").ToString
                            End If

                            If myDataReader("UserSignature") Is DBNull.Value Then
                                dbgOperations.Rows.Item(flgLoadedRows).Cells("User").Value = ""
                            Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("User").Value = myDataReader("UserSignature").ToString
                            End If

                        End While

                        'conta le righe e colora in altenato un giallo chiaro
                        For flgLoadedRows = 0 To dbgOperations.Rows.Count - 1 Step 1
                            ' flgBackColor starts False, so row 0 is White, row 1 GhostWhite and
                            ' so on alternately; dbgOperations_Sorted and procFilterBy apply the
                            ' same pattern.
                            If flgBackColor = True Then
                                dbgOperations.Rows.Item(flgLoadedRows).DefaultCellStyle.BackColor = Color.GhostWhite
                                flgBackColor = False
                            Else
                                dbgOperations.Rows.Item(flgLoadedRows).DefaultCellStyle.BackColor = Color.White
                                flgBackColor = True
                            End If
                        Next

                    Case Else
                        ' Display False: rows are only scanned for their dates, with the same
                        ' seeding and widening as above.
                        While myDataReader.Read()
                            If Not myDataReader("OperationDate") Is DBNull.Value Then

                                If z = 0 Then
                                    datFinalDateTime = CDate(myDataReader("OperationDate"))
                                    datInitialDateTime = CDate(myDataReader("OperationDate"))
                                    z = z + 1
                                Else
                                    If CDate(myDataReader("OperationDate")) < datInitialDateTime Then datInitialDateTime = CDate(myDataReader("OperationDate"))
                                    If CDate(myDataReader("OperationDate")) > datFinalDateTime Then datFinalDateTime = CDate(myDataReader("OperationDate"))
                                End If

                            End If
                        End While

                End Select

                myDataReader.Close()
                dbcVessel.Close()

                ' The pickers are both limited to and set to the dates found, so the date search
                ' starts out covering every operation. With no dated rows the fields keep earlier
                ' values, at first the form's creation time.
                With dtpFromDate
                    .Properties.MinValue = datInitialDateTime
                    .Properties.MaxValue = datFinalDateTime
                End With
                dtpToDate.Properties.MinValue = datInitialDateTime
                dtpToDate.Properties.MaxValue = datFinalDateTime

                dtpFromDate.EditValue = datInitialDateTime
                dtpToDate.EditValue = datFinalDateTime

                ' The report start is one minute before the earliest operation. Example: earliest
                ' 5 Jan 08:00 gives a report range from 5 Jan 07:59 to the latest date.
                datInitialDateTimeForReport = datInitialDateTime.AddMinutes(-1)
                datFinalDateTimeForReport = datFinalDateTime

            Catch ex As Exception
                ' A failure leaves the grid with whatever rows were added before it and skips the
                ' date updates; the error text is shown and the selection step below still runs.
                If myDataReader IsNot Nothing Then myDataReader.Close()
                dbcVessel.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        'Controlla l'ItemSelectedKey
        'imposta la MySelectedRow in modo corretto
        For Each MySelectedRow In dbgOperations.Rows
            ' Column 0 holds the item stamp, the same value the selection handlers store as the
            ' key; the matching row is selected and the search stops.
            If MySelectedRow.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey Then
                MySelectedRow.Selected = True
                Exit For
            End If

            ' With no stored key the first row's stamp is taken as the key, so the button setup
            ' below works on that row.
            If frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = "" Then
                If dbgOperations.Rows.Count > 0 Then frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = dbgOperations.Rows.Item(0).Cells(0).Value.ToString
            End If
        Next

        Try
            ' Column 2 holds the operation kind. When the grid is empty MySelectedRow was never
            ' assigned, the call throws, and the Catch sets up the buttons with an empty kind,
            ' which disables all commands.
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, MySelectedRow.Cells(2).Value.ToString)
        Catch ex As Exception
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End Try

    End Sub

    ''' <summary>
    ''' Fills the fuel list with an empty first entry, which procFilterBy treats as no fuel filter,
    ''' followed in FuelsCollection order by each fuel whose MERefers, AERefers, BoilerRefers,
    ''' IncineratorRefers or OtherRefers flag is True; a fuel with none of them set cannot be
    ''' picked.
    ''' </summary>
    Private Sub procRefreshCmbFuels()
        'Riempie la combo box 

        Dim CurrFuelOwned As clsFuel
        Dim intIndex As Integer

        'Pulisce la combobox
        cmbFuels.Properties.Items.Clear()
        'Aggiunge la riga vuota
        cmbFuels.Properties.Items.Add("")

        'Carica le select
        For intIndex = 0 To Vessel.VesselFuels.FuelsCollection.Count - 1 Step 1

            CurrFuelOwned = Vessel.VesselFuels.FuelsCollection.ElementAt(intIndex).Value

            If CurrFuelOwned.MERefers = True OrElse CurrFuelOwned.AERefers = True OrElse CurrFuelOwned.BoilerRefers = True OrElse CurrFuelOwned.IncineratorRefers = True OrElse CurrFuelOwned.OtherRefers = True Then
                cmbFuels.Properties.Items.Add(CurrFuelOwned.FuelName)
            End If

            CurrFuelOwned = Nothing

        Next

    End Sub

    ''' <summary>
    ''' Fills the owner and charterer voyage lists from the Voyages table, each starting with an
    ''' empty entry and "-none-", then voyage numbers in descending VoyageNo order with NULL numbers
    ''' skipped. Both queries share one connection opened in the first block; if opening fails, the
    ''' second query fails too and its own message is shown as well. With an empty connection string
    ''' both lists stay empty, without even the two fixed entries.
    ''' </summary>
    Private Sub procRefreshCmbVoyages()
        'Riempie la combo box con l'elenco dei viaggi dalla tabella voyage

        Dim dbcVessel As SqlConnection
        Dim dbrReader As SqlDataReader
        Dim strSqlOwner As String
        Dim strSqlCharter As String
        Dim dbcCmdOwner As SqlCommand
        Dim dbcCmdCharter As SqlCommand

        'Pulisce la combobox
        cmbOwnerVoyageNo.Properties.Items.Clear()
        cmbChartererVoyageNo.Properties.Items.Clear()

        If Not Vessel.DatabaseConnectionString = "" Then

            dbcVessel = New SqlConnection(Vessel.DatabaseConnectionString)
            strSqlOwner = "SELECT VoyageNo, VoyageOwner FROM Voyages WHERE VoyageOwner = 'Owner' ORDER BY VoyageNo DESC"
            strSqlCharter = "SELECT VoyageNo, VoyageOwner FROM Voyages WHERE VoyageOwner = 'Charterer' ORDER BY VoyageNo DESC"
            dbcCmdOwner = New SqlCommand(strSqlOwner, dbcVessel)
            dbcCmdCharter = New SqlCommand(strSqlCharter, dbcVessel)

            'Aggiunge la riga vuota
            cmbOwnerVoyageNo.Properties.Items.Add("")
            ' The empty entry means no voyage filter in procFilterBy; "-none-" has non-zero
            ' length, so it is passed on and filters for a voyage number equal to "-none-".
            cmbOwnerVoyageNo.Properties.Items.Add("-none-")

            Try

                dbcVessel.Open()
                dbrReader = dbcCmdOwner.ExecuteReader

                'Carica le select
                While dbrReader.Read
                    If Not dbrReader("VoyageNo") Is DBNull.Value Then cmbOwnerVoyageNo.Properties.Items.Add(dbrReader("VoyageNo").ToString())
                End While

                ' The reader is closed before the second ExecuteReader on the same connection,
                ' since a SqlConnection allows only one open reader unless multiple active result
                ' sets are enabled.
                dbrReader.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            'Aggiunge la riga vuota
            cmbChartererVoyageNo.Properties.Items.Add("")
            cmbChartererVoyageNo.Properties.Items.Add("-none-")

            Try

                dbrReader = dbcCmdCharter.ExecuteReader

                'Carica le select
                While dbrReader.Read
                    If Not dbrReader("VoyageNo") Is DBNull.Value Then cmbChartererVoyageNo.Properties.Items.Add(dbrReader("VoyageNo").ToString())
                End While

                dbrReader.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            dbcVessel.Close()

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from a parameterised query on DRFuelOperation. An empty FuelName, voyage
    ''' number or DR number drops that criterion, the three Enclose flags choose which kinds are
    ''' included, and the date range and IsDeleted='False' are applied in every case. It sets the
    ''' report range from the rows returned but leaves datInitialDateTime, datFinalDateTime and the
    ''' pickers untouched.
    ''' </summary>
    Private Sub procFilterBy(ByVal FuelName As String, ByVal EncloseConsumption As Boolean, ByVal EncloseDelivery As Boolean, ByVal EncloseSurvey As Boolean, ByVal InitialDate As Date, ByVal FinalDate As Date, ByVal OwnerVoyageNumber As String, ByVal ChartererVoyageNumber As String, ByVal DRNumber As String)
        'Filtra per Operation/Date/FuelName

        Dim strSql As String = "SELECT * FROM DRFuelOperation WHERE"
        Dim strFuelName As String = ""
        Dim strOpertationKind As String = ""
        Dim strDate As String = ""
        Dim strOwnerVoyageNo As String = ""
        Dim strChartererVoyageNo As String = ""
        Dim strDRNumber As String = ""
        Dim dbcVessel As SqlConnection
        Dim dbcCommand As SqlCommand
        Dim lngDateSpan As Long
        Dim myDataReader As SqlDataReader
        Dim flgLoadedRows As Integer
        Dim flgBackColor As Boolean

        If Not Vessel.DatabaseConnectionString = "" Then
            dbcVessel = New SqlConnection(Vessel.DatabaseConnectionString)

            'Compone la strSql in base al filtro richiesto
            'Seleziona il codice dell'operazione
            strSql = strSql 'Prepara il codice

            Select Case FuelName.Length
                ' An empty fuel name still needs a condition right after WHERE so the later
                ' clauses can start with AND; FuelName >= '' keeps every row whose FuelName is not
                ' NULL, since a NULL compares as unknown.
                Case 0 : strFuelName = " FuelName >= ''"
                Case Else : strFuelName = " FuelName=@FuelName"
            End Select

            ' An unchecked kind gets the value "Z" instead of its letter, so it drops out of the
            ' IN list as long as no row has kind Z. Example: only deliveries checked gives IN
            ' ('Z', 'D', 'Z').
            strOpertationKind = " AND OperationKind IN (@Consumption, @Delivery, @Survey)"

            Select Case OwnerVoyageNumber.Length
                Case 0 : strOwnerVoyageNo = ""
                Case Else : strOwnerVoyageNo = " AND OwnerVoyageNumber=@OwnerVoyageNumber"
            End Select

            Select Case ChartererVoyageNumber.Length
                Case 0 : strChartererVoyageNo = ""
                Case Else : strChartererVoyageNo = " AND ChartererVoyageNumber=@ChartererVoyageNumber"
            End Select

            Select Case DRNumber.Length
                Case 0 : strDRNumber = ""
                ' The DR number is matched as a substring, because its parameter is wrapped in %
                ' below: "12" matches "DR-0123".
                Case Else : strDRNumber = " AND DRNumber LIKE @DRNumber"
            End Select

            ' The difference of the two dates' binary forms decides the order: zero or more means
            ' the final date is on or after the initial one, and the rows come newest first.
            lngDateSpan = FinalDate.ToBinary - InitialDate.ToBinary

            If lngDateSpan >= 0 Then
                strDate = " AND IsDeleted='False' AND OperationDate BETWEEN @InitialDate AND @FinalDate ORDER BY OperationDate DESC"
            ElseIf lngDateSpan < 0 Then
                ' Reversed dates are swapped in the BETWEEN. Example: from 10 Mar to 1 Mar gives
                ' BETWEEN 1 Mar AND 10 Mar, listed oldest first.
                strDate = " AND IsDeleted='False' AND OperationDate BETWEEN @FinalDate AND @InitialDate ORDER BY OperationDate ASC"
            End If


            ' Example: fuel "HFO" and owner voyage "V12" with the rest empty give WHERE
            ' FuelName=@FuelName AND OwnerVoyageNumber=@OwnerVoyageNumber AND OperationKind IN
            ' (@Consumption, @Delivery, @Survey) AND IsDeleted='False' AND OperationDate BETWEEN
            ' @InitialDate AND @FinalDate ORDER BY OperationDate DESC.
            strSql = strSql & strFuelName & strOwnerVoyageNo & strChartererVoyageNo & strDRNumber & strOpertationKind & strDate

            dbcCommand = New SqlCommand(strSql, dbcVessel) 'Definisce il filtro

            ' Every parameter is added whether or not its clause is in the text; those the query
            ' does not reference are sent but have no effect on the result.
            dbcCommand.Parameters.AddWithValue("@FuelName", FuelName)
            If EncloseConsumption = True Then
                dbcCommand.Parameters.AddWithValue("@Consumption", "C")
            Else
                dbcCommand.Parameters.AddWithValue("@Consumption", "Z")
            End If
            If EncloseDelivery = True Then
                dbcCommand.Parameters.AddWithValue("@Delivery", "D")
            Else
                dbcCommand.Parameters.AddWithValue("@Delivery", "Z")
            End If
            If EncloseSurvey = True Then
                dbcCommand.Parameters.AddWithValue("@Survey", "S")
            Else
                dbcCommand.Parameters.AddWithValue("@Survey", "Z")
            End If
            dbcCommand.Parameters.AddWithValue("@OwnerVoyageNumber", OwnerVoyageNumber)
            dbcCommand.Parameters.AddWithValue("@ChartererVoyageNumber", ChartererVoyageNumber)
            dbcCommand.Parameters.AddWithValue("@DRNumber", "%" & DRNumber & "%")
            dbcCommand.Parameters.AddWithValue("@InitialDate", InitialDate)
            dbcCommand.Parameters.AddWithValue("@FinalDate", FinalDate)

            Try

                dbcVessel.Open()
                myDataReader = dbcCommand.ExecuteReader()
                ' The grid is cleared only after the reader opens, so an error opening or running
                ' the query leaves the previous rows on screen.
                dbgOperations.Rows.Clear()

                'Carica ordinando per Operation/Date/FuelName
                While myDataReader.Read

                    flgLoadedRows = dbgOperations.Rows.Add(New DataGridViewRow)

                    If myDataReader("ItemStamp") Is DBNull.Value Then
                        dbgOperations.Rows.Item(flgLoadedRows).Cells("ItemStamp").Value = ""
                    Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("ItemStamp").Value = myDataReader("ItemStamp").ToString
                    End If

                    If myDataReader("DRNumber") Is DBNull.Value Then
                        dbgOperations.Rows.Item(flgLoadedRows).Cells("DRNumber").Value = ""
                    Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("DRNumber").Value = myDataReader("DRNumber").ToString
                    End If

                    If myDataReader("OperationKind") Is DBNull.Value Then
                        dbgOperations.Rows.Item(flgLoadedRows).Cells("Operation").Value = ""
                    Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("Operation").Value = myDataReader("OperationKind").ToString
                    End If

                    If myDataReader("OperationDate") Is DBNull.Value Then
                        dbgOperations.Rows.Item(flgLoadedRows).Cells("OperationDate").Value = ""
                    Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("OperationDate").Value = myDataReader("OperationDate").ToString
                    End If

                    If myDataReader("FuelName") Is DBNull.Value Then
                        dbgOperations.Rows.Item(flgLoadedRows).Cells("FuelName").Value = ""
                    Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("FuelName").Value = myDataReader("FuelName").ToString
                    End If

                    If myDataReader("DeviceName") Is DBNull.Value Then
                        dbgOperations.Rows.Item(flgLoadedRows).Cells("DeviceName").Value = ""
                    Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("DeviceName").Value = myDataReader("DeviceName").ToString
                    End If

                    If myDataReader("Quantity") Is DBNull.Value Then
                        dbgOperations.Rows.Item(flgLoadedRows).Cells("Quantity").Value = ""
                    Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("Quantity").Value = myDataReader("Quantity").ToString
                    End If

                    If myDataReader("Comments") Is DBNull.Value Then
                        dbgOperations.Rows.Item(flgLoadedRows).Cells("Comments").Value = ""
                    Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("Comments").Value = myDataReader("Comments").ToString
                    End If

                    If myDataReader("UserSignature") Is DBNull.Value Then
                        dbgOperations.Rows.Item(flgLoadedRows).Cells("User").Value = ""
                    Else : dbgOperations.Rows.Item(flgLoadedRows).Cells("User").Value = myDataReader("UserSignature").ToString
                    End If

                    ' These are rewritten on every row read, so after the loop they follow grid
                    ' order. Under the DESC order row 0 is the newest and the last row the oldest;
                    ' under the ASC order it is the reverse. The oldest minus one minute becomes
                    ' the initial date. If no row is read, they keep their previous values.
                    If lngDateSpan >= 0 Then
                        ' The cells hold dates as text, so CDate parses them back with the current
                        ' culture. A row with a NULL date has an empty cell that CDate cannot
                        ' convert, and the Catch below then shows the error with the rows read so
                        ' far left in the grid.
                        datFinalDateTimeForReport = CDate(dbgOperations.Rows.Item(0).Cells("OperationDate").Value)
                        datInitialDateTimeForReport = CDate(dbgOperations.Rows.Item(dbgOperations.Rows.Count - 1).Cells("OperationDate").Value).AddMinutes(-1)
                    Else
                        datFinalDateTimeForReport = CDate(dbgOperations.Rows.Item(dbgOperations.Rows.Count - 1).Cells("OperationDate").Value)
                        datInitialDateTimeForReport = CDate(dbgOperations.Rows.Item(0).Cells("OperationDate").Value).AddMinutes(-1)
                    End If

                End While

                'conta le righe e colora in altenato un giallo chiaro
                For flgLoadedRows = 0 To dbgOperations.Rows.Count - 1 Step 1
                    ' Same White and GhostWhite alternation as in procRefreshGrid, starting with
                    ' White on row 0.
                    If flgBackColor = True Then
                        dbgOperations.Rows.Item(flgLoadedRows).DefaultCellStyle.BackColor = Color.GhostWhite
                        flgBackColor = False
                    Else
                        dbgOperations.Rows.Item(flgLoadedRows).DefaultCellStyle.BackColor = Color.White
                        flgBackColor = True
                    End If
                Next

                myDataReader.Close()
                dbcVessel.Close()

            Catch ex As Exception
                If myDataReader IsNot Nothing Then myDataReader.Close()
                dbcVessel.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Outside a load, each selection change clears the stored key, then stores column 0 of the
    ''' first selected row and sets up the commands for its kind from column 2. With no row selected
    ''' the key stays empty and every command is disabled. This is also how a selection made by
    ''' procReFilter's loop updates the key and buttons, since the flag is False by then.
    ''' </summary>
    Private Sub dbgOperations_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dbgOperations.SelectionChanged

        'Object Sender will be the object of type Datagridview.
        Dim CurrentDataGridView As DataGridView

        If flagLoadingData = False Then

            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""

            CurrentDataGridView = TryCast(sender, DataGridView)

            If CurrentDataGridView.SelectedRows.Count = 0 Then
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
                Exit Sub
            End If

            If CurrentDataGridView.SelectedRows(0).Selected = True Then
                frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = CurrentDataGridView.SelectedRows(0).Cells(0).Value.ToString
            End If

            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, CurrentDataGridView.SelectedRows(0).Cells(2).Value.ToString)

        End If

    End Sub

    ''' <summary>
    ''' Repeats the selection handler's work on every click, because a click on the row already
    ''' selected raises no SelectionChanged; the record, date rule and permissions are then checked
    ''' again from the database.
    ''' </summary>
    Private Sub dbgOperations_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dbgOperations.MouseClick

        'Object Sender will be the object of type Datagridview.
        Dim CurrentDataGridView As DataGridView

        If flagLoadingData = False Then

            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = ""

            CurrentDataGridView = TryCast(sender, DataGridView)

            If CurrentDataGridView.SelectedRows.Count = 0 Then
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
                Exit Sub
            End If

            If CurrentDataGridView.SelectedRows(0).Selected = True Then
                frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey = CurrentDataGridView.SelectedRows(0).Cells(0).Value.ToString
            End If

            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, CurrentDataGridView.SelectedRows(0).Cells(2).Value.ToString)

        End If

    End Sub

    ''' <summary>
    ''' Sorting moves rows together with their own back colours, so the stripes are recomputed in
    ''' the new order, starting with White on row 0.
    ''' </summary>
    Private Sub dbgOperations_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dbgOperations.Sorted

        Dim flgBackColor As Boolean

        'conta le righe e colora in altenato un giallo chiaro
        For flgLoadedRows As Integer = 0 To dbgOperations.Rows.Count - 1 Step 1
            If flgBackColor = True Then
                dbgOperations.Rows.Item(flgLoadedRows).DefaultCellStyle.BackColor = Color.GhostWhite
                flgBackColor = False
            Else
                dbgOperations.Rows.Item(flgLoadedRows).DefaultCellStyle.BackColor = Color.White
                flgBackColor = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Buttons and popup menu items call the same procedures; procSetUpButtons enables each pair
    ''' together, subject to separate permission checks.
    ''' </summary>
    Private Sub cbtEditSC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtEditSC.Click
        Call procEditSC()
    End Sub

    Private Sub cbtDeleteSC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtDeleteSC.Click
        Call procDeleteSC()
    End Sub

    Private Sub cbtEditDelivery_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtEditDelivery.Click
        Call procEditDelivery()
    End Sub

    Private Sub cbtDeleteDelivery_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtDeleteDelivery.Click
        Call procDeleteDelivery()
    End Sub

    Private Sub EditSurvey_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditSurvey.Click
        Call procEditSC()
    End Sub

    Private Sub DeleteSurvey_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteSurvey.Click
        Call procDeleteSC()
    End Sub

    Private Sub EditDelivery_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditDelivery.Click
        Call procEditDelivery()
    End Sub

    Private Sub DeleteDelivery_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteDelivery.Click
        Call procDeleteDelivery()
    End Sub

    Private Sub cbtEditConsumption_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtEditConsumption.Click
        Call procEditConsumption()
    End Sub

    Private Sub EditConsumption_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditConsumption.Click
        Call procEditConsumption()
    End Sub

    ''' <summary>
    ''' Opens the survey dialog in Edit mode for the stored key, with both dialog dates set to the
    ''' selected row's date, and replays the last search once the dialog closes, whatever it
    ''' returned. With no selected row SelectedRows(0) throws and only the message is shown. Of the
    ''' three edit dialogs, only this one is also told it was opened from "FuelsOperations".
    ''' </summary>
    Private Sub procEditSC()
        Try
            'Passiamo alla form di editing la SurveyID da ricercare
            Dim SurveyEdit As New dlgFuelSurveyNewEdit
            SurveyEdit.flagSurveyItemStamp = frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey
            SurveyEdit.flagVesselItemStamp = Vessel.ItemStamp
            SurveyEdit.flagOpenMode = "Edit"
            SurveyEdit.flagOpenFrom = "FuelsOperations"
            SurveyEdit.flagDateInitial = CDate(dbgOperations.SelectedRows(0).Cells("OperationDate").Value)
            SurveyEdit.flagDateFinal = CDate(dbgOperations.SelectedRows(0).Cells("OperationDate").Value)

            SurveyEdit.ShowDialog()
            Call procReFilter()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open survey windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the survey for the stored key, asks for confirmation, then calls UpdateDelete and
    ''' replays the last search before reporting success; answering No changes nothing.
    ''' </summary>
    Private Sub procDeleteSC()
        Dim tempSurvey As New clsDRFuelSurvey(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, Vessel.DatabaseConnectionString, False)
        Try
            If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected fuel survey?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                tempSurvey.UpdateDelete(False, "")
                Call procReFilter()
                DevExpress.XtraEditors.XtraMessageBox.Show("Fuel survey deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't delete fuel survey.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as procEditSC for the delivery dialog, keyed by the same stored item stamp.
    ''' </summary>
    Private Sub procEditDelivery()
        Try
            'Passiamo alla form di editing la SurveyID da ricercare
            Dim DeliveryEdit As New dlgFuelDeliveryNewEdit
            DeliveryEdit.flagDeliveryItemStamp = frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey
            DeliveryEdit.flagVesselItemStamp = Vessel.ItemStamp
            DeliveryEdit.flagOpenMode = "Edit"
            DeliveryEdit.flagDateInitial = CDate(dbgOperations.SelectedRows(0).Cells("OperationDate").Value)
            DeliveryEdit.flagDateFinal = CDate(dbgOperations.SelectedRows(0).Cells("OperationDate").Value)

            DeliveryEdit.ShowDialog()
            Call procReFilter()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open delivery windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as procDeleteSC for a delivery record.
    ''' </summary>
    Private Sub procDeleteDelivery()
        Dim tempDelivery As New clsDRFuelDelivery(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, Vessel.DatabaseConnectionString, False)
        Try

            If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected fuel delivery?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                tempDelivery.UpdateDelete(False, "")
                Call procReFilter()
                DevExpress.XtraEditors.XtraMessageBox.Show("Fuel delivery deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't delete fuel delivery.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as procEditSC for the consumption dialog; consumptions have no delete command in
    ''' this form.
    ''' </summary>
    Private Sub procEditConsumption()
        Try
            'Passiamo alla form di editing la SurveyID da ricercare
            Dim ConsumptionEdit As New dlgFuelConsumptionEdit
            ConsumptionEdit.flagConsumptionItemStamp = frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey
            ConsumptionEdit.flagVesselItemStamp = Vessel.ItemStamp
            ConsumptionEdit.flagOpenMode = "Edit"
            ConsumptionEdit.flagDateInitial = CDate(dbgOperations.SelectedRows(0).Cells("OperationDate").Value)
            ConsumptionEdit.flagDateFinal = CDate(dbgOperations.SelectedRows(0).Cells("OperationDate").Value)

            ConsumptionEdit.ShowDialog()
            Call procReFilter()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open consumption windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid with every operation and resets the search controls, then selects row 0, the
    ''' oldest since procRefreshGrid sorts ascending, and stores its stamp. procRefreshData has
    ''' already cleared flagLoadingData, so selecting row 0 also runs the selection handler; the
    ''' explicit setup afterwards gives the same result. "All" makes procReFilter replay the
    ''' combined search with the just-reset controls instead of a refresh.
    ''' </summary>
    Private Sub cbtShowAllOperations_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtShowAllOperations.Click
        'Riempe la grid
        flagLoadingData = True
        Call procRefreshData(True)
        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows.Item(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = dbgOperations.Rows.Item(0).Cells("ItemStamp").Value.ToString
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows.Item(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = ""
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False
        flagLastFilter = "All"
    End Sub

    ''' <summary>
    ''' procRefreshData(False) empties the grid, so the Else branch runs: the key is cleared and
    ''' every command disabled. The report range collapses to the current time at both ends, and
    ''' "None" makes procReFilter keep the grid empty.
    ''' </summary>
    Private Sub cbtClearAllOperations_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtClearAllOperations.Click
        'Riempe la grid
        flagLoadingData = True
        Call procRefreshData(False)
        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows.Item(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = dbgOperations.Rows.Item(0).Cells("ItemStamp").Value.ToString
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows.Item(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = ""
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False
        datInitialDateTimeForReport = DateTime.Now
        datFinalDateTimeForReport = DateTime.Now
        flagLastFilter = "None"
    End Sub

    ''' <summary>
    ''' Filters by the checked kinds only, over datInitialDateTime to datFinalDateTime from the last
    ''' reload, ignoring the pickers, fuel, voyages and DR number. Example: with only Surveys
    ''' checked the grid shows every non-deleted survey in that range, newest first, and that newest
    ''' row becomes the selection.
    ''' </summary>
    Private Sub cbtSearchByOperation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtSearchByOperation.Click
        flagLoadingData = True
        Call procFilterBy("", chkConsumptions.Checked, chkDeliveries.Checked, chkSurveys.Checked, datInitialDateTime, datFinalDateTime, "", "", "")
        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows.Item(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = dbgOperations.Rows.Item(0).Cells("ItemStamp").Value.ToString
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows.Item(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = ""
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False
        flagLastFilter = "OperationKind"
    End Sub

    ''' <summary>
    ''' Uses the pickers' dates with all three kinds and no other criterion; a From date after the
    ''' To date still works, because procFilterBy swaps the bounds and sorts oldest first.
    ''' </summary>
    Private Sub cbtSearchByDate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtSearchByDate.Click
        'Ricerca per data
        flagLoadingData = True
        Call procFilterBy("", True, True, True, dtpFromDate.DateTime, dtpToDate.DateTime, "", "", "")
        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows.Item(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = dbgOperations.Rows.Item(0).Cells("ItemStamp").Value.ToString
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows.Item(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = ""
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False
        flagLastFilter = "OperationDate"
    End Sub

    ''' <summary>
    ''' Applies every criterion at once from the current controls; an empty combo text drops its
    ''' criterion.
    ''' </summary>
    Private Sub cbtSearchByAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtSearchByAll.Click
        'Riconferma ultimo filtro
        flagLoadingData = True
        Call procFilterBy(cmbFuels.Text, chkConsumptions.Checked, chkDeliveries.Checked, chkSurveys.Checked, dtpFromDate.DateTime, dtpToDate.DateTime, cmbOwnerVoyageNo.Text, cmbChartererVoyageNo.Text, cmbDRNumber.Text)
        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows.Item(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = dbgOperations.Rows.Item(0).Cells("ItemStamp").Value.ToString
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows.Item(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = ""
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False
        flagLastFilter = "All"
    End Sub

    ''' <summary>
    ''' Repeats the search named by flagLastFilter with the controls' current values, so the grid
    ''' reflects an edit or delete. Unlike the click handlers it neither selects row 0 nor calls
    ''' procSetUpButtons; the loop below selects the row whose stamp equals the stored key, and that
    ''' selection raises SelectionChanged with flagLoadingData False, which recomputes the key and
    ''' the commands.
    ''' </summary>
    Private Sub procReFilter()
        'Ricarica la griglia dopo un aggiornamento del DB
        Select Case flagLastFilter
            ' No flag handling is needed here, as procRefreshData sets and clears flagLoadingData
            ' itself.
            Case "Refresh"
                Call procRefreshData(True)

            Case "FuelName"
                flagLoadingData = True
                Call procFilterBy(cmbFuels.Text, True, True, True, datInitialDateTime, datFinalDateTime, "", "", "")
                flagLoadingData = False
                flagLastFilter = "FuelName"

            Case "OperationKind"
                flagLoadingData = True
                Call procFilterBy("", chkConsumptions.Checked, chkDeliveries.Checked, chkSurveys.Checked, datInitialDateTime, datFinalDateTime, "", "", "")
                flagLoadingData = False
                flagLastFilter = "OperationKind"

            Case "OperationDate"
                flagLoadingData = True
                Call procFilterBy("", True, True, True, dtpFromDate.DateTime, dtpToDate.DateTime, "", "", "")
                flagLoadingData = False
                flagLastFilter = "OperationDate"

            Case "OwnerVoyageNumber"
                flagLoadingData = True
                Call procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, cmbOwnerVoyageNo.Text, "", "")
                flagLoadingData = False
                flagLastFilter = "OwnerVoyageNumber"

            Case "ChartererVoyageNumber"
                flagLoadingData = True
                Call procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, "", cmbChartererVoyageNo.Text, "")
                flagLoadingData = False
                flagLastFilter = "ChartererVoyageNumber"

            Case "DRNumber"
                flagLoadingData = True
                Call procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, "", "", cmbDRNumber.Text)
                flagLoadingData = False
                flagLastFilter = "DRNumber"

            Case "All"
                flagLoadingData = True
                Call procFilterBy(cmbFuels.Text, chkConsumptions.Checked, chkDeliveries.Checked, chkSurveys.Checked, dtpFromDate.DateTime, dtpToDate.DateTime, cmbOwnerVoyageNo.Text, cmbChartererVoyageNo.Text, cmbDRNumber.Text)
                flagLoadingData = False
                flagLastFilter = "All"

            ' None: the grid is emptied again, keeping the cleared state.
            Case "None"
                flagLoadingData = True
                Call procRefreshData(False)
                flagLoadingData = False
                flagLastFilter = "None"

            ' Any value not listed above falls back to the full list.
            Case Else
                flagLoadingData = True
                Call procRefreshData(True)
                flagLoadingData = False
        End Select

        ' Each row passed before the match is scrolled to the top in turn, so with the key at
        ' index 5 the view starts at row 4 with the selected row just below it; if no row matches,
        ' the view ends on the last row and nothing is selected here.
        For intIndex As Integer = 0 To dbgOperations.Rows.Count - 1 Step 1
            If dbgOperations.Rows(intIndex).Cells("ItemStamp").Value.ToString = frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey Then
                dbgOperations.Rows(intIndex).Selected = True
                Exit For
            Else
                dbgOperations.FirstDisplayedScrollingRowIndex = intIndex
            End If
        Next
    End Sub

    ''' <summary>
    ''' The totals dialog gets the report range from the last refresh, filter or clear, the current
    ''' voyage and DR number texts and the last filter's name, so a combo edited after the last
    ''' search is passed as typed even though the grid does not show its effect.
    ''' </summary>
    Private Sub cbtSelectedTotals_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtSelectedTotals.Click
        Dim MyForm As New dlgDREngineTotals
        MyForm.DateInitial = datInitialDateTimeForReport
        MyForm.DateFinal = datFinalDateTimeForReport
        MyForm.strOwnerVoyageNo = cmbOwnerVoyageNo.Text
        MyForm.strChartererVoyageNo = cmbChartererVoyageNo.Text
        MyForm.strDRNumber = cmbDRNumber.Text
        MyForm.VesselConnectionString = Vessel.DatabaseConnectionString
        MyForm.flgVesselItemStamp = Vessel.ItemStamp
        MyForm.strFilterType = flagLastFilter
        MyForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only the custom button at visible index 0 is handled. HelpFilesViewer chooses between the
    ''' built-in help form and Process.Start; any other viewer value does nothing.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Select Case e.Button.Properties.VisibleIndex
            Case 0

                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"

                        'Verifica la disponibilità della form
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            ' Reached only when ManageFrame accepted opening a Help frame;
                            ' otherwise the message below is shown. The help form gets the on-line
                            ' address built from HelpDirectoryOnLine and the local directory.
                            Dim frmXP As New frmHelp

                            frmXP.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmXP.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    'Test connection
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                        ' The connection test failed, so local server files are
                                        ' used even though on-line help is configured.
                                        frmXP.HelpFilesLocation = "Local server"
                                    Else
                                        frmXP.HelpFilesLocation = "On-line"
                                    End If

                                    ' Only English and Polish choose a page; for any other
                                    ' language HelpFile is left unset.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English" : frmXP.HelpFile = "3400_DailyReportDeliveries.html"
                                        Case "Polish" : frmXP.HelpFile = "3400_DailyReportDeliveriesPOL.html"
                                    End Select
                                Case "Local server"
                                    frmXP.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English" : frmXP.HelpFile = "3400_DailyReportDeliveries.html"
                                        Case "Polish" : frmXP.HelpFile = "3400_DailyReportDeliveriesPOL.html"
                                    End Select
                            End Select

                            frmXP.Show()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    ' The page address or local file path is handed to
                                    ' Process.Start, which opens it with the system's default
                                    ' handler.
                                    Case "English" : System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "3400_DailyReportDeliveries.html")
                                    Case "Polish" : System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "3400_DailyReportDeliveriesPOL.html")
                                End Select

                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English" : System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3400_DailyReportDeliveries.html")
                                    Case "Polish" : System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3400_DailyReportDeliveriesPOL.html")
                                End Select
                        End Select
                End Select
        End Select
    End Sub

#Region "Modifiche ai filtri"

    ''' <summary>
    ''' Only the combo's button at index 1 runs the search; clicks on other buttons do nothing here.
    ''' The fuel search covers all kinds over the full range from the last reload and ignores the
    ''' other controls.
    ''' </summary>
    Private Sub cmbFuels_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles cmbFuels.ButtonClick
        'Si verifica al click di uno dei pulsanti della combobox
        If e.Button.Index = 1 Then
            'Filtra per FuelName
            flagLoadingData = True
            Call procFilterBy(cmbFuels.Text, True, True, True, datInitialDateTime, datFinalDateTime, "", "", "")
            If dbgOperations.Rows.Count <> 0 Then
                dbgOperations.Rows.Item(0).Selected = True
                frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = dbgOperations.Rows.Item(0).Cells("ItemStamp").Value.ToString
                'Abilita/Disabilita i bottoni di comando 
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows.Item(0).Cells("Operation").Value.ToString)
            Else
                frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = ""
                'Abilita/Disabilita i bottoni di comando 
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
            End If
            flagLoadingData = False
            flagLastFilter = "FuelName"
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the owner voyage number: button 1 only, all kinds, full range from the last
    ''' reload.
    ''' </summary>
    Private Sub cmbOwnerVoyageNo_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles cmbOwnerVoyageNo.ButtonClick
        'Si verifica al click di uno dei pulsanti della combobox
        If e.Button.Index = 1 Then
            'Filtra per OwnerVoyageNumber
            flagLoadingData = True
            Call procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, cmbOwnerVoyageNo.Text, "", "")
            If dbgOperations.Rows.Count <> 0 Then
                dbgOperations.Rows.Item(0).Selected = True
                frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = dbgOperations.Rows.Item(0).Cells("ItemStamp").Value.ToString
                'Abilita/Disabilita i bottoni di comando 
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows.Item(0).Cells("Operation").Value.ToString)
            Else
                frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = ""
                'Abilita/Disabilita i bottoni di comando 
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
            End If
            flagLoadingData = False
            flagLastFilter = "OwnerVoyageNumber"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the charterer voyage number: button 1 only, all kinds, full range from the
    ''' last reload.
    ''' </summary>
    Private Sub cmbChartererVoyageNo_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles cmbChartererVoyageNo.ButtonClick
        'Si verifica al click di uno dei pulsanti della combobox
        If e.Button.Index = 1 Then
            'Filtra per ChartererVoyageNumber
            flagLoadingData = True
            Call procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, "", cmbChartererVoyageNo.Text, "")
            If dbgOperations.Rows.Count <> 0 Then
                dbgOperations.Rows.Item(0).Selected = True
                frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = dbgOperations.Rows.Item(0).Cells("ItemStamp").Value.ToString
                'Abilita/Disabilita i bottoni di comando 
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows.Item(0).Cells("Operation").Value.ToString)
            Else
                frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = ""
                'Abilita/Disabilita i bottoni di comando 
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
            End If
            flagLoadingData = False
            flagLastFilter = "ChartererVoyageNumber"
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other combos, any button click on the DR number box runs the search, matching its
    ''' text as a substring over the full range from the last reload.
    ''' </summary>
    Private Sub cmbDRNumber_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles cmbDRNumber.ButtonClick
        'Filtra per DRNumber
        flagLoadingData = True
        Call procFilterBy("", True, True, True, datInitialDateTime, datFinalDateTime, "", "", cmbDRNumber.Text)
        If dbgOperations.Rows.Count <> 0 Then
            dbgOperations.Rows.Item(0).Selected = True
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = dbgOperations.Rows.Item(0).Cells("ItemStamp").Value.ToString
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, dbgOperations.Rows.Item(0).Cells("Operation").Value.ToString)
        Else
            frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys(("dbgOperations")).ItemKey = ""
            'Abilita/Disabilita i bottoni di comando 
            Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "FuelsOperations").ItemSelectedKeys.Item("dbgOperations").ItemKey, "")
        End If
        flagLoadingData = False
        flagLastFilter = "DRNumber"
    End Sub

#End Region

End Class
