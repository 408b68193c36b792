' Shows one vessel's daily report periods as scheduler appointments and opens reports, a details
' pane or a map for the selected one. The constructor builds a clsDRCalendar and turns its items
' into appointments at once, in ranges handed to procGetPreliminaryAppointmentsData. When the form
' is shown, a BackgroundWorker runs GetRemainingData, and on completion
' procUpdateRemainingAppoitments appends the extra text and statuses to the matching appointments.
' Appointments and calendar items are linked only by the item stamp kept in custom field 0.
' Filter, search and the two view check boxes rebuild or re-render through the same routines,
' steered by the shared flag fields.
Imports System.IO.Compression
Imports DevExpress.DataProcessing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Handlers
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraTreeList.Data
Imports EvvotraFTP.net
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraPrinting
Imports System.Globalization
Imports DevExpress.XtraMap
Imports DevExpress.Map.Native
Imports DevExpress.Map
Imports DevExpress.XtraReports.UI

Public Class frmDRCalendar

    ''' <summary>
    ''' Current calendar data that every handler looks items up in by stamp; procGetDataCalendar
    ''' replaces it except in find mode, where the items flagged by Find must be kept.
    ''' </summary>
    Private DRCalendar As clsDRCalendar
    ''' <summary>
    ''' Its three items are read by index (0 View position, 1 Port report, 2 Operating report) in
    ''' procSetUpButtons and by caption in popupContextMenu_click, so order and captions must stay
    ''' in step with the constructor.
    ''' </summary>
    Private WithEvents popupContextMenu As New SchedulerPopupMenu
    Private Vessel As New clsVessel(New clsVesselPathCollection)

    Private flgDatabaseConnectionString As String

    ''' <summary>
    ''' Filter codes passed to clsDRCalendar: N, C, F or O, set from the combo in
    ''' cmbFilterCalendar_SelectedIndexChanged.
    ''' </summary>
    Private flagFilterType As String = "N" '(N)o filter, (F)uel, (O)il, (C)urrent location
    ''' <summary>
    ''' True after a search; procGetDataCalendar then keeps the current DRCalendar, and
    ''' procGetPreliminaryAppointmentsData builds only items whose IsFind is set.
    ''' </summary>
    Private flagIsFindMode As Boolean = False
    ''' <summary>
    ''' One of "None", "Details" or "Map", set by the two view check boxes; calCalendar_Click uses
    ''' it to choose what to render for the selection.
    ''' </summary>
    Private flagViewMode As String = "None"
    ''' <summary>
    ''' Set while procUpdateRemainingAppoitments rewrites appointments, so calCalendar_Click skips
    ''' map rendering during that time.
    ''' </summary>
    Private flagUpdatingAppointments As Boolean = False
    ''' <summary>
    ''' True once the background data has been merged into the items of the current DRCalendar. A
    ''' new DRCalendar clears it.
    ''' </summary>
    Private flagRemainingDataMerged As Boolean = False

    Private tempWaitFormManager As New SplashScreenManager

    ''' <summary>
    ''' Builds the whole first view synchronously behind a wait form; only the slower remaining data
    ''' is left for the background worker, which frmDRCalendar_Shown starts.
    ''' </summary>
    Public Sub New(ByVal nDatabaseConnectionString As String, ByVal nVesselItemStamp As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flgDatabaseConnectionString = nDatabaseConnectionString

        ' The vessel must be loaded first, because the title uses its name and procGetDataCalendar
        ' reads its connection string and timetable status.
        Vessel.LoadByItemStamp(nVesselItemStamp)

        ' The "preliminary" suffix marks that background data is still missing;
        ' procUpdateRemainingAppoitments resets the title without it.
        Me.Text = "Daily Report calendar" & " - " & Vessel.VesselName & " - preliminary"

        'labels i statuses reset
        GetLabelsStatuses()

        ' Captions are matched literally in popupContextMenu_click, and the add order fixes the
        ' indexes procSetUpButtons enables.
        popupContextMenu.Items.Add(New DXMenuItem("View position"))
        popupContextMenu.Items.Add(New DXMenuItem("Port report"))
        popupContextMenu.Items.Add(New DXMenuItem("Operating report"))

        flagFilterType = "N"
        ' Filter and search stay off until the background merge finishes, since both rebuild
        ' DRCalendar and the worker is still using it.
        cmbFilterCalendar.Enabled = False
        txtSearchCalendar.Enabled = False

        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        procGetDataCalendar(flagFilterType, flagIsFindMode)

        Dim ParseRangeCollection As New ArrayList
        ' Each range from modCom.ParseRangeToArray for the item count and 1000 gives RangeFrom and
        ' RangeTo bounds for one call; the storage is cleared only by the call whose RangeFrom is
        ' 0.
        ParseRangeCollection = modCom.ParseRangeToArray(DRCalendar.DRCalendarItemList.Count, 1000)

        For i = 0 To ParseRangeCollection.Count - 1
            Call procGetPreliminaryAppointmentsData(flagFilterType, flagIsFindMode, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeFrom, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeTo)
        Next

        ' This moves the view to the end date of the last item. With no item the view stays where
        ' it is.
        If DRCalendar.DRCalendarItemList.Count > 0 Then
            ' The last list item's end date decides where the calendar opens.
            calCalendar.GoToDate(DRCalendar.DRCalendarItemList(DRCalendar.DRCalendarItemList.Count - 1).DateEnd)
        End If

        SplashScreenManager.CloseForm()

    End Sub

    Private Sub frmDRCalendar_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Refreshes the main form whenever this window loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmDRCalendar_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Only requests cancellation when the worker is running; closing carries on at once.
        If backwCalendarData.IsBusy Then
            backwCalendarData.CancelAsync()
        End If

    End Sub

    Private Sub frmDRCalendar_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Stores the window size that modCom.GetFormSize restores in frmDRCalendar_Load.
        modCom.SaveFormSize(Me, Nothing)

    End Sub

    Private Sub frmDRCalendar_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim formGraphics As Graphics = MyBase.CreateGraphics()

        ' Font sizes are scaled by 96/DpiX so text keeps its designed physical size; at 120 DPI a
        ' 9 pt font becomes 9 * 96 / 120 = 7.2 pt. At 96 DPI nothing changes.
        If formGraphics.DpiX <> 96.0F Then

            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96.0F / formGraphics.DpiX)

            calCalendar.Font = New Font(calCalendar.Font.FontFamily, calCalendar.Font.Size * 96.0F / formGraphics.DpiX)
            mapDetailView.Font = New Font(mapDetailView.Font.FontFamily, mapDetailView.Font.Size * 96.0F / formGraphics.DpiX)
            cbtHelp.Font = New Font(cbtHelp.Font.FontFamily, cbtHelp.Font.Size * 96.0F / formGraphics.DpiX)
            cbtOperatingReport.Font = New Font(cbtOperatingReport.Font.FontFamily, cbtOperatingReport.Font.Size * 96.0F / formGraphics.DpiX)
            cbtPortReport.Font = New Font(cbtPortReport.Font.FontFamily, cbtPortReport.Font.Size * 96.0F / formGraphics.DpiX)
            cbtPrintCalendar.Font = New Font(cbtPrintCalendar.Font.FontFamily, cbtPrintCalendar.Font.Size * 96.0F / formGraphics.DpiX)
            cbtPrintDetails.Font = New Font(cbtPrintDetails.Font.FontFamily, cbtPrintDetails.Font.Size * 96.0F / formGraphics.DpiX)
            cbtPrintMap.Font = New Font(cbtPrintMap.Font.FontFamily, cbtPrintMap.Font.Size * 96.0F / formGraphics.DpiX)
            chkDetailView.Font = New Font(chkDetailView.Font.FontFamily, chkDetailView.Font.Size * 96.0F / formGraphics.DpiX)
            chkMapView.Font = New Font(chkMapView.Font.FontFamily, chkMapView.Font.Size * 96.0F / formGraphics.DpiX)
            cmbFilterCalendar.Font = New Font(cmbFilterCalendar.Font.FontFamily, cmbFilterCalendar.Font.Size * 96.0F / formGraphics.DpiX)
            txtSearchCalendar.Font = New Font(txtSearchCalendar.Font.FontFamily, txtSearchCalendar.Font.Size * 96.0F / formGraphics.DpiX)

        End If

        ' The Graphics object was created only to read the DPI and is released here.
        formGraphics.Dispose()

        ' Restores the saved size after the fonts are set, so the layout is measured with the
        ' final fonts.
        modCom.GetFormSize(Me, False)

    End Sub

    Private Sub frmDRCalendar_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Starting the background merge here rather than in the constructor lets the form and its
        ' preliminary appointments appear before the slower data is loaded.
        procSetUpButtons()
        procGetRemainingAppointmentsData()
    End Sub

    ''' <summary>
    ''' Rebuilds the scheduler labels and statuses in a fixed order; appointment code picks labels
    ''' by index 0 to 3 (Port, Sea, Maneuvering, Anchor) and statuses by index 0 to 3 (None,
    ''' Delivery, Survey, Delivery/Survey), so adding or reordering entries here shifts those
    ''' meanings.
    ''' </summary>
    Private Sub GetLabelsStatuses()
        With CalendarDataStorage

            ' labels reset
            .Labels.Clear()

            ' Create the Port label.
            .Labels.Add(System.Drawing.Color.LightYellow, "Port", "Port")

            ' Create the Sea label.
            .Labels.Add(System.Drawing.Color.DeepSkyBlue, "Sea", "Sea")

            ' Create the Maneuvering label.
            .Labels.Add(System.Drawing.Color.LightGray, "Maneuvering", "Maneuvering")

            ' Create the Anchor label.
            .Labels.Add(System.Drawing.Color.LightBlue, "Anchor", "Anchor")

            ' statuses reset
            .Statuses.Clear()

            ' Tiled image brushes give the status strip a hatched look for deliveries, surveys, or
            ' both.
            Dim backHatch As New System.Drawing.TextureBrush(My.Resources.calDel_16, System.Drawing.Drawing2D.WrapMode.Tile)
            Dim backHatch2 As New System.Drawing.TextureBrush(My.Resources.CalSur_16, System.Drawing.Drawing2D.WrapMode.Tile)
            Dim backHatch3 As New System.Drawing.TextureBrush(My.Resources.calDelSur_16, System.Drawing.Drawing2D.WrapMode.Tile)

            ' None.
            .Statuses.Add(System.Drawing.Color.Transparent, "None", "")

            ' Delivery.
            .Statuses.Add(backHatch, "Delivery", "Delivery")

            ' Survey.
            .Statuses.Add(backHatch2, "Survey", "Survey")

            ' Delivery/Survey.
            .Statuses.Add(backHatch3, "Delivery/Survey", "Delivery/Survey")

        End With

    End Sub

    ''' <summary>
    ''' In find mode nothing is rebuilt, so the IsFind flags set by DRCalendar.Find survive;
    ''' otherwise a fresh calendar is loaded for the filter code and the merge flag is cleared,
    ''' because its items lack background data.
    ''' </summary>
    Private Sub procGetDataCalendar(ByVal FilterType As String, ByVal IsFindMode As Boolean)
        If IsFindMode = False Then
            DRCalendar = New clsDRCalendar(Vessel.DatabaseConnectionString, FilterType, Vessel.VesselStatus.IsTimetableVessel)
            flagRemainingDataMerged = False
        End If
    End Sub

    ''' <summary>
    ''' Creates one appointment per list item from nFrom to nTo inclusive, with label, status and
    ''' description from the item's data as currently loaded.
    ''' </summary>
    Private Sub procGetPreliminaryAppointmentsData(ByVal FilterType As String, ByVal IsFindMode As Boolean, ByVal nFrom As Integer, ByVal nTo As Integer)
        Dim IsPrintReport As Boolean = True
        Dim PeriodTypesCounter As Integer = 0
        Dim IsPrelimianyAppointment As Boolean = True

        ' Only the range starting at 0 clears the storage, so later ranges append to the first
        ' one.
        If nFrom = 0 Then
            CalendarDataStorage.Appointments.Clear()
        End If

        For i = nFrom To nTo
            Select Case IsFindMode
                Case Is = True
                    ' IsPrintReport is always True here, so in find mode the item's IsFind alone
                    ' decides whether it gets an appointment.
                    If IsFindMode = IsPrintReport Then
                        IsPrelimianyAppointment = DRCalendar.DRCalendarItemList(i).IsFind
                    End If

                Case Else
                    IsPrelimianyAppointment = True
            End Select

            If IsPrelimianyAppointment = True Then
                Try
                    ' Reset per item so each appointment's status reflects only its own deliveries
                    ' and surveys.
                    PeriodTypesCounter = 0

                    ' Create a new appointment inside the appointment container.
                    Dim apt As Appointment = CalendarDataStorage.CreateAppointment(AppointmentType.Normal, Today.AddHours(0), Today.AddHours(1))
                    With DRCalendar.DRCalendarItemList(i)
                        ' Set appointment properties (subject, start, end,...).
                        apt.CustomFields.Item(0) = .DRCalendarItemStamp
                        ' Subject keeps the item type; procSetUpButtons compares it with "Port" to
                        ' enable the report commands.
                        apt.Subject = .Type
                        apt.Location = .PortName
                        ' Real period bounds replace the one-hour placeholder given at creation.
                        apt.Start = .DateHourBegin
                        apt.End = .DateHourEnd

                        ' A type other than the four listed leaves the default label on the
                        ' appointment.
                        Select Case .Type
                            Case Is = "Port"

                                apt.LabelKey = CalendarDataStorage.Labels.Items.Item(0).Id

                            Case Is = "Sea"

                                apt.LabelKey = CalendarDataStorage.Labels.Items.Item(1).Id

                            Case Is = "Maneuvering"

                                apt.LabelKey = CalendarDataStorage.Labels.Items.Item(2).Id

                            Case Is = "Anchor"

                                apt.LabelKey = CalendarDataStorage.Labels.Items.Item(3).Id

                        End Select

                        ' The description opens with begin and end as date and hour lines, then
                        ' adds sections for whichever item fields are filled.
                        apt.Description = apt.Description & .DateBegin.ToShortDateString & " " & .HourBegin & vbLf & .DateEnd.ToShortDateString & " " & .HourEnd

                        ' A zero distance is left out; otherwise it shows one decimal, e.g. 123.46
                        ' as 123.5.
                        If .DistanceGone <> 0 Then
                            apt.Description = apt.Description & vbLf & "Distance: " & FormatNumber(.DistanceGone, 1)
                        End If

                        ' Deliveries add 1 and surveys add 10, so the sum is 0, 1, 10 or 11 and
                        ' says which of the two are present.
                        If .FuelsDeliveries <> "" Or .OilsDeliveries <> "" Then
                            PeriodTypesCounter += 1
                            apt.Description = apt.Description & vbLf & "Deliveries:" & vbLf
                            If .FuelsDeliveries <> "" Then
                                apt.Description = apt.Description & .FuelsDeliveries & vbLf
                            End If
                            If .OilsDeliveries <> "" Then
                                apt.Description = apt.Description & .OilsDeliveries & vbLf
                            End If
                        End If

                        If .FuelsSurveys <> "" Or .OilsSurveys <> "" Then
                            PeriodTypesCounter += 10
                            apt.Description = apt.Description & vbLf & "Surveys:" & vbLf
                            If .FuelsSurveys <> "" Then
                                apt.Description = apt.Description & .FuelsSurveys & vbLf
                            End If
                            If .OilsSurveys <> "" Then
                                apt.Description = apt.Description & .OilsSurveys & vbLf
                            End If
                        End If

                        ' E.g. an item with a fuel delivery and an oil survey sums 1 + 10 = 11 and
                        ' gets status index 3, Delivery/Survey.
                        Select Case PeriodTypesCounter
                            Case Is = 0
                                apt.StatusKey = CalendarDataStorage.Statuses.Items.Item(0).Id
                            Case Is = 1
                                apt.StatusKey = CalendarDataStorage.Statuses.Items.Item(1).Id
                            Case Is = 10
                                apt.StatusKey = CalendarDataStorage.Statuses.Items.Item(2).Id
                            Case Is = 11
                                apt.StatusKey = CalendarDataStorage.Statuses.Items.Item(3).Id
                        End Select

                        ' Cargo text comes after the status is set and does not affect it.
                        If .CargoDischarged <> "" Then
                            apt.Description = apt.Description & vbLf & "Cargo discharged:" & vbLf
                            apt.Description = apt.Description & .CargoDischarged & vbLf
                        End If

                        If .CargoLoaded <> "" Then
                            apt.Description = apt.Description & vbLf & "Cargo loaded:" & vbLf
                            apt.Description = apt.Description & .CargoLoaded & vbLf
                        End If

                    End With

                    ' Add the appointment to the appointment container.
                    CalendarDataStorage.Appointments.Add(apt)
                Catch ex As Exception
                End Try
            End If

        Next
    End Sub

    ''' <summary>
    ''' Starts the background merge unless the current items already hold it, in which case the
    ''' disabled filter and search controls are switched back on here.
    ''' </summary>
    Private Sub procGetRemainingAppointmentsData()

        ' Items that already hold the background data, as a search finds them, were built whole
        ' and only need filter and search back.
        If flagRemainingDataMerged Then
            cmbFilterCalendar.Enabled = True
            txtSearchCalendar.Enabled = True
            Exit Sub
        End If

        ' The worker's completion handler performs the merge into the appointments and re-enables
        ' the controls.
        backwCalendarData.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Runs on the UI thread from RunWorkerCompleted, after GetRemainingData has filled the items.
    ''' </summary>
    Private Sub procUpdateRemainingAppoitments()

        Try

            flagUpdatingAppointments = True

            progAppointmentsUpdate.Properties.Minimum = 0
            ' Progress runs from 0 to RemainingCount + 1; with RemainingCount 3 the loop sets 2, 3
            ' and 4, ending at the maximum.
            progAppointmentsUpdate.Properties.Maximum = DRCalendar.RemainingCount + 1
            progAppointmentsUpdate.Visible = True
            progAppointmentsUpdate.Refresh()

            ' Items are updated from index RemainingCount - 1 down to 0, the first RemainingCount
            ' entries of the list, which the constructor left to GetRemainingData.
            For i = DRCalendar.RemainingCount - 1 To 0 Step -1

                ' The appointment is found by stamp, so indexes in the list and in the appointment
                ' storage need not match.
                procUpdateAppointment(DRCalendar.DRCalendarItemList(i))

                progAppointmentsUpdate.EditValue = DRCalendar.RemainingCount + 1 - i
                progAppointmentsUpdate.Refresh()

            Next

            ' Hidden and controls re-enabled only if the loop completes; an exception skips
            ' straight to the title change.
            progAppointmentsUpdate.Visible = False

            cmbFilterCalendar.Enabled = True
            txtSearchCalendar.Enabled = True

            flagUpdatingAppointments = False

        Catch ex As Exception

        End Try

        ' Outside the Try, so the "preliminary" suffix is dropped even when the update stops
        ' early.
        Me.Text = "Daily Report calendar" & " - " & Vessel.VesselName

    End Sub

    ''' <summary>
    ''' Finds the first appointment whose custom field 0 equals the item's stamp and appends the
    ''' delivery, survey and cargo sections after its existing description; with no match nothing
    ''' changes.
    ''' </summary>
    Private Sub procUpdateAppointment(ByRef nCalendarItem As clsDRCalendarItem)
        Dim PeriodTypesCounter As Integer = 0

        For i = 0 To CalendarDataStorage.Appointments.Count - 1
            ' Custom field 0 holds the stamp written when the appointment was created in
            ' procGetPreliminaryAppointmentsData.
            If CalendarDataStorage.Appointments.Item(i).CustomFields.Item(0).ToString = nCalendarItem.DRCalendarItemStamp Then
                With calCalendar.DataStorage.Appointments.Item(i)

                    If nCalendarItem.FuelsDeliveries <> "" Or nCalendarItem.OilsDeliveries <> "" Then
                        PeriodTypesCounter += 1
                        .Description = .Description & vbLf & "Deliveries:" & vbLf
                        If nCalendarItem.FuelsDeliveries <> "" Then
                            .Description = .Description & nCalendarItem.FuelsDeliveries & vbLf
                        End If
                        If nCalendarItem.OilsDeliveries <> "" Then
                            .Description = .Description & nCalendarItem.OilsDeliveries & vbLf
                        End If
                    End If

                    If nCalendarItem.FuelsSurveys <> "" Or nCalendarItem.OilsSurveys <> "" Then
                        PeriodTypesCounter += 10
                        .Description = .Description & vbLf & "Surveys:" & vbLf
                        If nCalendarItem.FuelsSurveys <> "" Then
                            .Description = .Description & nCalendarItem.FuelsSurveys & vbLf
                        End If
                        If nCalendarItem.OilsSurveys <> "" Then
                            .Description = .Description & nCalendarItem.OilsSurveys & vbLf
                        End If
                    End If

                    ' The status is recomputed from this item's fields alone, so a sum of 0 sets
                    ' it back to None.
                    Select Case PeriodTypesCounter
                        Case Is = 0
                            .StatusKey = CalendarDataStorage.Statuses.Items.Item(0).Id
                        Case Is = 1
                            .StatusKey = CalendarDataStorage.Statuses.Items.Item(1).Id
                        Case Is = 10
                            .StatusKey = CalendarDataStorage.Statuses.Items.Item(2).Id
                        Case Is = 11
                            .StatusKey = CalendarDataStorage.Statuses.Items.Item(3).Id
                    End Select

                    If nCalendarItem.CargoDischarged <> "" Then
                        .Description = .Description & vbLf & "Cargo discharged:" & vbLf
                        .Description = .Description & nCalendarItem.CargoDischarged & vbLf
                    End If

                    If nCalendarItem.CargoLoaded <> "" Then
                        .Description = .Description & vbLf & "Cargo loaded:" & vbLf
                        .Description = .Description & nCalendarItem.CargoLoaded & vbLf
                    End If

                End With
                ' Stops at the first match; later appointments with the same stamp are left
                ' untouched.
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a port report for one item and opens it in a separate ribbon preview, with the wait
    ''' cursor shown during the build.
    ''' </summary>
    Private Sub procShowPortReport(ByVal nDRCalendarItem As clsDRCalendarItem)
        Dim cuCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        Dim newRep As repPortReport = New repPortReport(Vessel, nDRCalendarItem)

        Dim newReportPrintTool As ReportPrintTool = New ReportPrintTool(newRep, False)

        ' The preview uses the main form's look and feel so it matches the application skin.
        newReportPrintTool.ShowRibbonPreview(Me, frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

        Cursor.Current = cuCursor
    End Sub

    ''' <summary>
    ''' Loads the calendar details report into the embedded document viewer instead of a separate
    ''' window; calCalendar_Click calls it in Details mode.
    ''' </summary>
    Private Sub procViewPortReport(ByVal nDRCalendarItem As clsDRCalendarItem)
        Dim cuCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        Dim newRep As repCalendarDetails = New repCalendarDetails(Vessel, nDRCalendarItem)
        docviewDetailsView.DocumentSource = newRep
        ' Starts document generation for the viewer after the source is assigned.
        docviewDetailsView.InitiateDocumentCreation()

        Cursor.Current = cuCursor
    End Sub

    ''' <summary>
    ''' Same flow as procShowPortReport, but with the operating report for the item.
    ''' </summary>
    Private Sub procShowOperatingReportNEW(ByVal nDRCalendarItem As clsDRCalendarItem)
        Dim cuCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        Dim newRep As repOperatingReport = New repOperatingReport(Vessel, nDRCalendarItem)
        Dim newReportOperatingPrintTool As ReportPrintTool = New ReportPrintTool(newRep, False)

        newReportOperatingPrintTool.ShowRibbonPreview(Me, frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

        Cursor.Current = cuCursor
    End Sub

    ''' <summary>
    ''' Enables commands and view panes from the current selection, connection state and check
    ''' boxes.
    ''' </summary>
    Private Sub procSetUpButtons()

        If calCalendar.SelectedAppointments.Count = 0 Then
            'port is not selected
            'port report menu
            popupContextMenu.Items(0).Enabled = False
            popupContextMenu.Items(1).Enabled = False
            popupContextMenu.Items(2).Enabled = False

            cbtPortReport.Enabled = False
            cbtOperatingReport.Enabled = False
        Else
            'port is selected
            'port report menu
            popupContextMenu.Items(0).Enabled = True

            ' Single expects exactly one selected appointment; report commands are enabled only
            ' for Port periods.
            If calCalendar.SelectedAppointments.Single.Subject = "Port" Then
                'port report menu
                popupContextMenu.Items(1).Enabled = True
                popupContextMenu.Items(2).Enabled = True

                cbtPortReport.Enabled = True
                cbtOperatingReport.Enabled = True

            Else
                'port report menu
                popupContextMenu.Items(1).Enabled = False
                popupContextMenu.Items(2).Enabled = False

                cbtPortReport.Enabled = False
                cbtOperatingReport.Enabled = False
            End If
        End If

        ' Without an internet connection the map is switched off; unchecking fires
        ' chkMapView_CheckedChanged, which resets the view mode.
        If frmZALVINIA.ZALVINIA.IsInternetConnection Then
            chkMapView.Enabled = True
        Else
            chkMapView.Checked = False
            chkMapView.Enabled = False
        End If

        'setting preview view
        If chkDetailView.Checked = True Then
            ' Column 1 of the panel holds the details viewer and column 2 the map.
            tabpanViews.Columns(1).Visible = True

            ' Printing details needs a generated document, so the button follows whether a source
            ' is loaded.
            If docviewDetailsView.DocumentSource Is Nothing Then
                cbtPrintDetails.Enabled = False
            Else
                cbtPrintDetails.Enabled = True
            End If

        Else
            tabpanViews.Columns(1).Visible = False
            cbtPrintDetails.Enabled = False
        End If

        'setting map view
        If chkMapView.Checked = True Then
            tabpanViews.Columns(2).Visible = True
            cbtPrintMap.Enabled = True
        Else
            tabpanViews.Columns(2).Visible = False
            cbtPrintMap.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Dispatches on the caption of the clicked item.
    ''' </summary>
    Private Sub popupContextMenu_click(ByVal sender As Object, ByVal e As DXMenuItemEventArgs) Handles popupContextMenu.ItemClick

        Select Case e.Item.Caption

            Case Is = "View position"
                ' Setting Checked raises chkMapView_CheckedChanged, which clears the details box
                ' and sets the view mode to Map before the positions are drawn.
                chkMapView.Checked = True

                Try

                    If calCalendar.SelectedAppointments.Count <> 0 Then

                        For i = 0 To DRCalendar.DRCalendarItemList.Count - 1
                            ' Every item whose stamp equals the selected appointment's custom
                            ' field 0 is processed; the loop does not stop at the first match.
                            If DRCalendar.DRCalendarItemList(i).DRCalendarItemStamp = calCalendar.SelectedAppointments.Single.CustomFields.Item(0).ToString Then

                                'load the positions of the calendar item
                                DRCalendar.DRCalendarItemList(i).GetPositions()

                                'reset Map Item Storage
                                Dim newMapItemStorage As New DevExpress.XtraMap.MapItemStorage
                                ' One callout is built per position, walking the list from last to
                                ' first.
                                Dim newMapCallout As DevExpress.XtraMap.MapItem

                                'add a callout for each existing position
                                For ii = DRCalendar.DRCalendarItemList(i).PositionsList.Count - 1 To 0 Step -1
                                    'label
                                    Dim newMapLabel As New DevExpress.XtraMap.MapCallout
                                    newMapLabel.Text = DRCalendar.DRCalendarItemList(i).PositionsList(ii).DateHour.ToShortDateString & " " & DRCalendar.DRCalendarItemList(i).PositionsList(ii).DateHour.ToShortTimeString
                                    newMapLabel.Text = newMapLabel.Text & vbLf & DRCalendar.DRCalendarItemList(i).PositionsList(ii).LatitudeTxt
                                    newMapLabel.Text = newMapLabel.Text & vbLf & DRCalendar.DRCalendarItemList(i).PositionsList(ii).LongitudeText
                                    If DRCalendar.DRCalendarItemList(i).Type <> "Port" Then
                                        ' Distance in nautical miles is added only for non-port
                                        ' periods.
                                        newMapLabel.Text = newMapLabel.Text & vbLf & FormatNumber(DRCalendar.DRCalendarItemList(i).PositionsList(ii).Distance, 1) & " NM"
                                    End If

                                    newMapLabel.Location = New DevExpress.XtraMap.GeoPoint(DRCalendar.DRCalendarItemList(i).PositionsList(ii).Latitude, DRCalendar.DRCalendarItemList(i).PositionsList(ii).Longitude)
                                    ' The callout icon is the first image in svgList.
                                    newMapLabel.SvgImage = svgList.Item(0)

                                    newMapCallout = newMapLabel

                                    'add to calls storage
                                    newMapItemStorage.Items.Add(newMapCallout)
                                Next

                                'send to map
                                If newMapItemStorage.Items.Count <> 0 Then
                                    Try
                                        ' The layer data is cleared before the new storage is
                                        ' assigned, and the view then zooms to fit the new
                                        ' callouts.
                                        ShipsPositions.Data = Nothing

                                        ShipsPositions.Data = newMapItemStorage

                                        mapDetailView.ZoomToFitLayerItems()
                                    Catch ex As Exception

                                    End Try
                                End If

                            End If
                        Next
                    Else
                        ' With no selection the map layer is emptied.
                        ShipsPositions.Data = Nothing
                    End If

                Catch ex As Exception

                End Try

            Case Is = "Port report"

                For i = 0 To DRCalendar.DRCalendarItemList.Count - 1
                    ' No selection check here; procSetUpButtons disables this item unless exactly
                    ' one Port appointment is selected.
                    If DRCalendar.DRCalendarItemList(i).DRCalendarItemStamp = calCalendar.SelectedAppointments.Single.CustomFields.Item(0).ToString Then
                        procShowPortReport(DRCalendar.DRCalendarItemList(i))
                    End If
                Next

            Case Is = "Operating report"
                For i = 0 To DRCalendar.DRCalendarItemList.Count - 1
                    If DRCalendar.DRCalendarItemList(i).DRCalendarItemStamp = calCalendar.SelectedAppointments.Single.CustomFields.Item(0).ToString Then
                        procShowOperatingReportNEW(DRCalendar.DRCalendarItemList(i))
                    End If
                Next

        End Select


    End Sub


    Private Sub calCalendar_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles calCalendar.PopupMenuShowing
        ' Replaces the scheduler's default context menu with the form's own three items.
        e.Menu = popupContextMenu
    End Sub

    ''' <summary>
    ''' Any filter change leaves find mode, clears the search text and rebuilds the calendar for the
    ''' chosen filter code.
    ''' </summary>
    Private Sub cmbFilterCalendar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilterCalendar.SelectedIndexChanged

        flagIsFindMode = False
        txtSearchCalendar.Text = ""
        cmbFilterCalendar.Enabled = False
        txtSearchCalendar.Enabled = False
        Select Case cmbFilterCalendar.EditValue.ToString

            ' "No filter" and "Ports only" rebuild and then start the background merge, which
            ' re-enables the controls when it finishes.
            Case Is = "No filter"
                flagFilterType = "N"
                procGetDataCalendar(flagFilterType, flagIsFindMode)
                Dim ParseRangeCollection2 As New ArrayList
                ParseRangeCollection2 = modCom.ParseRangeToArray(DRCalendar.DRCalendarItemList.Count, 1000)

                For i = 0 To ParseRangeCollection2.Count - 1
                    Call procGetPreliminaryAppointmentsData(flagFilterType, flagIsFindMode, DirectCast(ParseRangeCollection2.Item(i), modCom.structParseRangeDataRow).RangeFrom, DirectCast(ParseRangeCollection2.Item(i), modCom.structParseRangeDataRow).RangeTo)
                Next

                procGetRemainingAppointmentsData()

            Case Is = "Ports only"
                flagFilterType = "C"
                procGetDataCalendar(flagFilterType, flagIsFindMode)
                Dim ParseRangeCollection2 As New ArrayList
                ParseRangeCollection2 = modCom.ParseRangeToArray(DRCalendar.DRCalendarItemList.Count, 1000)

                For i = 0 To ParseRangeCollection2.Count - 1
                    Call procGetPreliminaryAppointmentsData(flagFilterType, flagIsFindMode, DirectCast(ParseRangeCollection2.Item(i), modCom.structParseRangeDataRow).RangeFrom, DirectCast(ParseRangeCollection2.Item(i), modCom.structParseRangeDataRow).RangeTo)
                Next

                procGetRemainingAppointmentsData()

            ' Fuel and oil filters start no background merge, so their appointments keep only what
            ' the preliminary pass wrote, and the controls are re-enabled at once.
            Case Is = "Fuel deliveries"
                flagFilterType = "F"
                procGetDataCalendar(flagFilterType, flagIsFindMode)
                Dim ParseRangeCollection As New ArrayList
                ParseRangeCollection = modCom.ParseRangeToArray(DRCalendar.DRCalendarItemList.Count, 1000)

                For i = 0 To ParseRangeCollection.Count - 1
                    Call procGetPreliminaryAppointmentsData(flagFilterType, flagIsFindMode, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeFrom, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeTo)
                Next

                cmbFilterCalendar.Enabled = True
                txtSearchCalendar.Enabled = True

            Case Is = "Oil deliveries"
                flagFilterType = "O"
                procGetDataCalendar(flagFilterType, flagIsFindMode)
                Dim ParseRangeCollection As New ArrayList
                ParseRangeCollection = modCom.ParseRangeToArray(DRCalendar.DRCalendarItemList.Count, 1000)

                For i = 0 To ParseRangeCollection.Count - 1
                    Call procGetPreliminaryAppointmentsData(flagFilterType, flagIsFindMode, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeFrom, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeTo)
                Next

                cmbFilterCalendar.Enabled = True
                txtSearchCalendar.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Buttons are set up before and after rendering, so the print-details state also reflects a
    ''' document source changed by the view code.
    ''' </summary>
    Private Sub calCalendar_Click(sender As Object, e As EventArgs) Handles calCalendar.Click

        procSetUpButtons()

        'set a view (details and map)

        Select Case flagViewMode

            Case Is = "None"
                'do nothing

            Case Is = "Details"

                ' In Details mode a selection loads its report into the viewer, and no selection
                ' clears the viewer.
                If calCalendar.SelectedAppointments.Count <> 0 Then

                    For i = 0 To DRCalendar.DRCalendarItemList.Count - 1
                        If DRCalendar.DRCalendarItemList(i).DRCalendarItemStamp = calCalendar.SelectedAppointments.Single.CustomFields.Item(0).ToString Then

                            procViewPortReport(DRCalendar.DRCalendarItemList(i))

                        End If
                    Next

                Else
                    docviewDetailsView.DocumentSource = Nothing
                End If

            Case Is = "Map"

                ' The map is not redrawn while remaining appointments are being merged.
                If flagUpdatingAppointments = False Then

                    Try

                        If calCalendar.SelectedAppointments.Count <> 0 Then

                            For i = 0 To DRCalendar.DRCalendarItemList.Count - 1
                                If DRCalendar.DRCalendarItemList(i).DRCalendarItemStamp = calCalendar.SelectedAppointments.Single.CustomFields.Item(0).ToString Then

                                    'load the positions of the calendar item
                                    DRCalendar.DRCalendarItemList(i).GetPositions()

                                    'reset Map Item Storage
                                    Dim newMapItemStorage As New DevExpress.XtraMap.MapItemStorage
                                    Dim newMapCallout As DevExpress.XtraMap.MapItem

                                    'add a callout for each existing position
                                    For ii = DRCalendar.DRCalendarItemList(i).PositionsList.Count - 1 To 0 Step -1
                                        'label
                                        Dim newMapLabel As New DevExpress.XtraMap.MapCallout
                                        newMapLabel.Text = DRCalendar.DRCalendarItemList(i).PositionsList(ii).DateHour.ToShortDateString & " " & DRCalendar.DRCalendarItemList(i).PositionsList(ii).DateHour.ToShortTimeString
                                        newMapLabel.Text = newMapLabel.Text & vbLf & DRCalendar.DRCalendarItemList(i).PositionsList(ii).LatitudeTxt
                                        newMapLabel.Text = newMapLabel.Text & vbLf & DRCalendar.DRCalendarItemList(i).PositionsList(ii).LongitudeText
                                        If DRCalendar.DRCalendarItemList(i).Type <> "Port" Then
                                            newMapLabel.Text = newMapLabel.Text & vbLf & FormatNumber(DRCalendar.DRCalendarItemList(i).PositionsList(ii).Distance, 1) & " NM"
                                        End If

                                        newMapLabel.Location = New DevExpress.XtraMap.GeoPoint(DRCalendar.DRCalendarItemList(i).PositionsList(ii).Latitude, DRCalendar.DRCalendarItemList(i).PositionsList(ii).Longitude)
                                        newMapLabel.SvgImage = svgList.Item(0)

                                        newMapCallout = newMapLabel

                                        'add to calls storage
                                        newMapItemStorage.Items.Add(newMapCallout)
                                    Next

                                    'send to map
                                    If newMapItemStorage.Items.Count <> 0 Then
                                        Try
                                            ShipsPositions.Data = Nothing

                                            ShipsPositions.Data = newMapItemStorage

                                            mapDetailView.ZoomToFitLayerItems()
                                        Catch ex As Exception

                                        End Try
                                    End If

                                End If
                            Next
                        Else
                            ShipsPositions.Data = Nothing
                        End If

                    Catch ex As Exception

                    End Try
                End If
        End Select

        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Button 0 runs a search and button 1 clears it; both disable filter and search until the
    ''' rebuild ends.
    ''' </summary>
    Private Sub txtSearchCalendar_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtSearchCalendar.ButtonClick

        Select Case e.Button.Index

            Case Is = 0 'Find
                flagIsFindMode = True
                cmbFilterCalendar.Enabled = False
                txtSearchCalendar.Enabled = False
                ' Find runs on the current calendar after earlier flags are cleared; the
                ' appointments built next show only items whose IsFind is set.
                DRCalendar.ResetFind()
                DRCalendar.Find(txtSearchCalendar.Text)

                ' Passing True keeps the calendar that now holds the find flags instead of loading
                ' a new one.
                procGetDataCalendar(flagFilterType, True)
                Dim ParseRangeCollection As New ArrayList
                ParseRangeCollection = modCom.ParseRangeToArray(DRCalendar.DRCalendarItemList.Count, 1000)

                For i = 0 To ParseRangeCollection.Count - 1
                    Call procGetPreliminaryAppointmentsData(flagFilterType, flagIsFindMode, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeFrom, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeTo)
                Next

                ' If the items were already merged this only re-enables the controls; otherwise
                ' the worker runs.
                procGetRemainingAppointmentsData()

            Case Is = 1 'Reset
                flagIsFindMode = False
                txtSearchCalendar.Text = ""
                cmbFilterCalendar.Enabled = False
                txtSearchCalendar.Enabled = False
                ' Passing False loads a fresh calendar and clears the merge flag, so the
                ' background merge runs again for it.
                procGetDataCalendar(flagFilterType, False)

                Dim ParseRangeCollection As New ArrayList
                ParseRangeCollection = modCom.ParseRangeToArray(DRCalendar.DRCalendarItemList.Count, 1000)

                For i = 0 To ParseRangeCollection.Count - 1
                    Call procGetPreliminaryAppointmentsData(flagFilterType, flagIsFindMode, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeFrom, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeTo)
                Next

                procGetRemainingAppointmentsData()

        End Select

    End Sub

    Private Sub txtSearchCalendar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearchCalendar.KeyPress
        ' Enter in the search box does the same as the Find button.
        If e.KeyChar = ChrW(Keys.Enter) Then
            flagIsFindMode = True
            cmbFilterCalendar.Enabled = False
            txtSearchCalendar.Enabled = False
            DRCalendar.ResetFind()
            DRCalendar.Find(txtSearchCalendar.Text)

            procGetDataCalendar(flagFilterType, True)

            Dim ParseRangeCollection As New ArrayList
            ParseRangeCollection = modCom.ParseRangeToArray(DRCalendar.DRCalendarItemList.Count, 1000)

            For i = 0 To ParseRangeCollection.Count - 1
                Call procGetPreliminaryAppointmentsData(flagFilterType, flagIsFindMode, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeFrom, DirectCast(ParseRangeCollection.Item(i), modCom.structParseRangeDataRow).RangeTo)
            Next

            procGetRemainingAppointmentsData()

        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches only DRCalendar, leaving all control updates to
    ''' RunWorkerCompleted.
    ''' </summary>
    Private Sub backwCalendarData_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles backwCalendarData.DoWork

        DRCalendar.GetRemainingData()

    End Sub

    Private Sub backwCalendarData_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backwCalendarData.RunWorkerCompleted

        ' The flag is set before the appointments are updated, so later searches on these items
        ' skip the worker.
        flagRemainingDataMerged = True
        Call procUpdateRemainingAppoitments()

    End Sub

    ''' <summary>
    ''' Enabled only when exactly one Port appointment is selected; opens the port report for the
    ''' item with the selected stamp.
    ''' </summary>
    Private Sub cbtPortReport_Click(sender As Object, e As EventArgs) Handles cbtPortReport.Click

        For i = 0 To DRCalendar.DRCalendarItemList.Count - 1
            If DRCalendar.DRCalendarItemList(i).DRCalendarItemStamp = calCalendar.SelectedAppointments.Single.CustomFields.Item(0).ToString Then
                procShowPortReport(DRCalendar.DRCalendarItemList(i))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same item lookup as the port report button, opening the operating report instead.
    ''' </summary>
    Private Sub cbtOperatingReport_Click(sender As Object, e As EventArgs) Handles cbtOperatingReport.Click

        For i = 0 To DRCalendar.DRCalendarItemList.Count - 1
            If DRCalendar.DRCalendarItemList(i).DRCalendarItemStamp = calCalendar.SelectedAppointments.Single.CustomFields.Item(0).ToString Then
                procShowOperatingReportNEW(DRCalendar.DRCalendarItemList(i))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Opens the help page for this form, either in the in-app help viewer or in the system
    ''' browser, by the main form's settings.
    ''' </summary>
    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case Is = "Help viewer"

                ' ManageFrame returning False means no more windows may be opened, and the user is
                ' told so.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim frmHelpNew As New frmHelp

                    frmHelpNew.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelpNew.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case Is = "On-line"
                            ' In the help viewer, an on-line setting falls back to the local
                            ' server when the connection test fails.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                frmHelpNew.HelpFilesLocation = "Local server"
                            Else
                                frmHelpNew.HelpFilesLocation = "On-line"
                            End If

                            ' Only English and Polish are handled; any other language leaves
                            ' HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmHelpNew.HelpFile = "3110_DailyReportCalendar.html"
                                Case Is = "Polish"
                                    frmHelpNew.HelpFile = "3110_DailyReportCalendarPOL.html"
                            End Select
                        Case Is = "Local server"
                            frmHelpNew.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmHelpNew.HelpFile = "3110_DailyReportCalendar.html"
                                Case Is = "Polish"
                                    frmHelpNew.HelpFile = "3110_DailyReportCalendarPOL.html"
                            End Select
                    End Select

                    frmHelpNew.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ' In the browser path the local directory is joined directly to the file name, so it
            ' must already end with a separator.
            Case Is = "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case Is = "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3110_DailyReportCalendar.html")
                            Case Is = "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3110_DailyReportCalendarPOL.html")
                        End Select
                    Case Is = "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3110_DailyReportCalendar.html")
                            Case Is = "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3110_DailyReportCalendarPOL.html")
                        End Select
                End Select
        End Select

    End Sub

    Private Sub cbtPrintCalendar_Click(sender As Object, e As EventArgs) Handles cbtPrintCalendar.Click

        ' Shows the scheduler's own print preview of the calendar.
        calCalendar.ShowPrintPreview()

    End Sub

    Private Sub cbtPrintDetails_Click(sender As Object, e As EventArgs) Handles cbtPrintDetails.Click

        ' The details viewer's source is cast to XtraReport; the button is enabled only while a
        ' source is loaded.
        XtraReportPreviewExtensions.PrintDialog(CType(docviewDetailsView.DocumentSource, XtraReport))

    End Sub

    Private Sub cbtPrintMap_Click(sender As Object, e As EventArgs) Handles cbtPrintMap.Click

        ' Prints the map control as currently displayed.
        mapDetailView.ShowPrintDialog()

    End Sub

    ''' <summary>
    ''' Each view check box clears the other before setting flagViewMode from its own state, then
    ''' refreshes the panes and buttons.
    ''' </summary>
    Private Sub chkDetailView_CheckedChanged(sender As Object, e As EventArgs) Handles chkDetailView.CheckedChanged

        chkMapView.Checked = False
        If chkDetailView.Checked = True Then
            flagViewMode = "Details"
        Else
            flagViewMode = "None"
        End If
        procSetUpButtons()

    End Sub

    Private Sub chkMapView_CheckedChanged(sender As Object, e As EventArgs) Handles chkMapView.CheckedChanged

        chkDetailView.Checked = False
        If chkMapView.Checked = True Then
            flagViewMode = "Map"
        Else
            flagViewMode = "None"
        End If
        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Shapes the hover flyout: reminder, dates and location are hidden, and the subject becomes
    ''' the port name when one is set.
    ''' </summary>
    Private Sub calCalendar_CustomizeAppointmentFlyout(sender As Object, e As CustomizeAppointmentFlyoutEventArgs) Handles calCalendar.CustomizeAppointmentFlyout

        e.ShowReminder = False

        e.ShowStartDate = False

        e.ShowEndDate = False

        e.ShowLocation = False

        If e.Appointment.Location <> "" Then
            e.Subject = e.Appointment.Location
        End If

        ' For periods with a port name, forward and aft departure drafts are added with two
        ' decimals, e.g. 7.456 shows as 7.46.
        For i = 0 To DRCalendar.DRCalendarItemList.Count - 1
            If DRCalendar.DRCalendarItemList(i).DRCalendarItemStamp = e.Appointment.CustomFields(0).ToString Then
                If e.Appointment.Location <> "" Then
                    e.Subject = e.Subject & vbLf & "Tf dep= " & FormatNumber(DRCalendar.DRCalendarItemList(i).DraftFWDDep, 2)
                    e.Subject = e.Subject & vbLf & "Ta dep= " & FormatNumber(DRCalendar.DRCalendarItemList(i).DraftAFTDep, 2)
                End If
            End If
        Next

    End Sub

End Class
