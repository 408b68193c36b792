' Shows and edits one maintenance log report item in a pop-up form built on DevExpress editors.
' The constructor takes the caller's clsMALogReportItem, a vessel, an open mode ("New", "Edit" or
' "View") and screen coordinates. It reads the report source from the item and loads the related
' component, plus either a planned job or a work order. On Load the form scales fonts, places
' itself, then runs procGetReportData, procSetUpView and procSetUpButtons in that order: the first
' fills the item in New mode and copies it into the editors, the second sets caption and title,
' and the third decides which editors and buttons are usable. flagLoadingData stays True from
' construction to the end of Load so change handlers ignore those programmatic assignments, while
' the Validating and TextChanged handlers keep per-control error text on provErrEntry that
' funIsInvalidField reports back.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.IO

''' <summary>
''' Startup runs one way: the constructor resolves the source objects, and Load pushes the item into
''' the editors. Later handlers mostly adjust editors and error text; the external file button
''' clears the item's file name, and the component dialog receives the item itself.
''' </summary>
Public Class popJobReport

    ''' <summary>
    ''' True from the start of the constructor until the end of popJobReport_Load. The TextChanged
    ''' and CheckedChanged handlers test it so that values assigned while filling the form set no
    ''' error text and don't overwrite the percent and confirmer fields.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Public so the owner can set it. popJobReport_FormClosing uses it to tell a close with the
    ''' flag False, which only sets it True, from a close with the flag already True, which shows
    ''' SplashUpdated first.
    ''' </summary>
    Public flagCanClose As Boolean = False

    ''' <summary>
    ''' One of "New", "Edit" or "View". procGetReportData, procSetUpButtons, the window title and
    ''' FormClosing all branch on this exact text, and any other value skips every mode-specific
    ''' branch.
    ''' </summary>
    Public flagOpenMode As String
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Copied from the item's ReportSource only when it is "Planned job", "Unplanned job" or "Work
    ''' order". For any other value it stays empty and no source-specific setup runs in the later
    ''' steps.
    ''' </summary>
    Private flagEditReportSource As String = ""
    Private strComponentNumber As String = ""
    Private strComponentTitle As String = ""
    Private flagFilePathToEnclose As String = ""
    ''' <summary>
    ''' Holds the item's ExternalReportFile as it was when the form opened. Clearing the file later
    ''' through cbtCancelExternalFile changes only the item, not this field.
    ''' </summary>
    Private flagFileToEnclose As String = ""

    ''' <summary>
    ''' Screen position handed in by the opener and passed to SetFormLocation during Load.
    ''' </summary>
    Private X As Integer
    Private Y As Integer

    ''' <summary>
    ''' Supplies the connection strings for loading, the vessel name for the title and the path list
    ''' used to find enclosed files.
    ''' </summary>
    Private Vessel As clsVessel

    ''' <summary>
    ''' Loaded in the constructor from the item's ComponentNumber. Its number and title fill
    ''' strComponentNumber and strComponentTitle, and its RunHours seeds new unplanned and work
    ''' order reports.
    ''' </summary>
    Private JobReportedComponent As clsMAComponent
    ''' <summary>
    ''' Set only when the report source is "Planned job". Every use of it sits inside a "Planned
    ''' job" branch, so it stays Nothing for the other sources.
    ''' </summary>
    Private JobReported As clsMAJob
    ''' <summary>
    ''' Set only when the report source is "Work order". The work order branches read its number,
    ''' title and WorkOrderJobSource.
    ''' </summary>
    Private WorkOrderReported As clsWOWorkOrderHeader

    Public JobReportNewEdit As clsMALogReportItem
    ''' <summary>
    ''' Built from the same ItemStamp as the edited item. The view and edit handlers compare its
    ''' AdvancedReport and ExternalReportFile with the edited item's values to choose which vessel
    ''' path to open the file from.
    ''' </summary>
    Private JobReportNewEditGhost As clsMALogReportItem

    Private strHeader As String = ""
    ''' <summary>
    ''' Component number and title joined by one space; component "C01" titled "Pump" gives "C01
    ''' Pump".
    ''' </summary>
    Private strSubheader As String = ""

    ''' <summary>
    ''' Sets flagLoadingData before InitializeComponent so that change events raised while designer
    ''' values are applied are ignored. The order matters: the ghost item and the component are both
    ''' built from JobReportNewEdit, so the item must be assigned first. The component lookup uses
    ''' the item's ComponentNumber for every source, planned jobs included.
    ''' </summary>
    Public Sub New(ByRef relJobReportEdited As clsMALogReportItem, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)

        flagLoadingData = True

        InitializeComponent()

        ' Starts the date editor with no error text; the DateTimeChanged and Validating handlers
        ' set or clear it later.
        provErrEntry.SetError(dtpDate, "")

        X = nX
        Y = nY

        flagCanClose = False

        Vessel = relVessel

        JobReportNewEdit = relJobReportEdited
        JobReportNewEditGhost = New clsMALogReportItem(JobReportNewEdit.ItemStamp, Vessel, False)

        JobReportedComponent = New clsMAComponent(JobReportNewEdit.ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)

        ' Matches the exact source text. Each matching case also records it in
        ' flagEditReportSource, which the later steps use instead of reading the item again.
        Select Case JobReportNewEdit.ReportSource
            Case "Planned job"
                JobReported = New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                ' Loaded by the item's JobNumber, so a planned-job item must already carry its job
                ' number when the form opens in New mode. procGetReportData later copies the job's
                ' fields into the item.
                JobReported.LoadByNumber(JobReportNewEdit.JobNumber, True)
                flagEditReportSource = JobReportNewEdit.ReportSource
            Case "Unplanned job"
                flagEditReportSource = JobReportNewEdit.ReportSource
            Case "Work order"
                ' The header is built for the item's component with a fixed "Polish" text
                ' argument, then loaded by the item's JobNumber, which therefore holds the work
                ' order number for this source.
                WorkOrderReported = New clsWOWorkOrderHeader(Vessel, JobReportNewEdit.ComponentNumber, "Polish", False)
                WorkOrderReported.LoadByNumber(JobReportNewEdit.JobNumber, True)
                flagEditReportSource = JobReportNewEdit.ReportSource
        End Select

        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        flagFileToEnclose = JobReportNewEdit.ExternalReportFile

        strComponentNumber = JobReportedComponent.ComponentNumber
        strComponentTitle = JobReportedComponent.ComponentTitleUni

        strSubheader = strComponentNumber + " " + strComponentTitle

    End Sub

    ''' <summary>
    ''' Never cancels the close. In "View" mode it returns at once. Otherwise a close while
    ''' flagCanClose is False only sets the flag to True, and a close while it is already True first
    ''' shows SplashUpdated modally over this form. An owner that sets flagCanClose True before
    ''' closing gets the splash; a first close by the user does not.
    ''' </summary>
    Private Sub popJobReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If flagOpenMode = "View" Then
            Exit Sub
        End If

        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Runs once when the form is shown. The three proc calls must come before flagLoadingData is
    ''' cleared, because they assign editor values that would otherwise fire the change handlers.
    ''' </summary>
    Private Sub popJobReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' g is used only to read the horizontal DPI and is disposed right after the scaling block.
        Dim g As Graphics = Me.CreateGraphics()

        'fix for screens with 120 dpi
        If g.DpiX = 96 Then
            ' At 96 DPI the designer font sizes are kept and only the border style is set.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            ' Any other DPI shrinks each listed font by 100 / DpiX; at 120 DPI an 8.25 pt font
            ' becomes 8.25 * 100 / 120 = 6.875 pt. Only the controls named here are rescaled, so a
            ' control added to the form keeps its designer size unless a matching line is added.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            ' The first two group captions are rebuilt in bold. The other fonts use the
            ' two-argument Font constructor, which gives the regular style.
            gboxReport.AppearanceCaption.Font = New Font(gboxReport.AppearanceCaption.Font.FontFamily, gboxReport.AppearanceCaption.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            gboxConfirm.AppearanceCaption.Font = New Font(gboxConfirm.AppearanceCaption.Font.FontFamily, gboxConfirm.AppearanceCaption.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            gboxAdvancedReport.AppearanceCaption.Font = New Font(gboxAdvancedReport.AppearanceCaption.Font.FontFamily, gboxAdvancedReport.AppearanceCaption.Font.Size * 100 / g.DpiX)
            gboxAutomation.AppearanceCaption.Font = New Font(gboxAutomation.AppearanceCaption.Font.FontFamily, gboxAutomation.AppearanceCaption.Font.Size * 100 / g.DpiX)
            cbtEditAdvancedReport.Font = New Font(cbtEditAdvancedReport.Font.FontFamily, cbtEditAdvancedReport.Font.Size * 100 / g.DpiX)
            cbtViewAdvancedReport.Font = New Font(cbtViewAdvancedReport.Font.FontFamily, cbtViewAdvancedReport.Font.Size * 100 / g.DpiX)
            cbtViewExternalReportFile.Font = New Font(cbtViewExternalReportFile.Font.FontFamily, cbtViewExternalReportFile.Font.Size * 100 / g.DpiX)
            cbtCancelExternalFile.Font = New Font(cbtCancelExternalFile.Font.FontFamily, cbtCancelExternalFile.Font.Size * 100 / g.DpiX)

            txtlblNumber.Font = New Font(txtlblNumber.Font.FontFamily, txtlblNumber.Font.Size * 100 / g.DpiX)
            txtTitle.Font = New Font(txtTitle.Font.FontFamily, txtTitle.Font.Size * 100 / g.DpiX)
            txtDescription.Font = New Font(txtDescription.Font.FontFamily, txtDescription.Font.Size * 100 / g.DpiX)
            dtpDate.Font = New Font(dtpDate.Font.FontFamily, dtpDate.Font.Size * 100 / g.DpiX)
            spinRunHours.Font = New Font(spinRunHours.Font.FontFamily, spinRunHours.Font.Size * 100 / g.DpiX)
            spinPercentCompleted.Font = New Font(spinPercentCompleted.Font.FontFamily, spinPercentCompleted.Font.Size * 100 / g.DpiX)
            txtlblAPNCode.Font = New Font(txtlblAPNCode.Font.FontFamily, txtlblAPNCode.Font.Size * 100 / g.DpiX)
            spinAPNValue.Font = New Font(spinAPNValue.Font.FontFamily, spinAPNValue.Font.Size * 100 / g.DpiX)
            cmbAPNResult.Font = New Font(cmbAPNResult.Font.FontFamily, cmbAPNResult.Font.Size * 100 / g.DpiX)
            chkExchangeAdvancedReport.Font = New Font(chkExchangeAdvancedReport.Font.FontFamily, chkExchangeAdvancedReport.Font.Size * 100 / g.DpiX)
            txtlblReportedBy.Font = New Font(txtlblReportedBy.Font.FontFamily, txtlblReportedBy.Font.Size * 100 / g.DpiX)
            chkConfirmReport.Font = New Font(chkConfirmReport.Font.FontFamily, chkConfirmReport.Font.Size * 100 / g.DpiX)
            txtlblConfirmedBy.Font = New Font(txtlblConfirmedBy.Font.FontFamily, txtlblConfirmedBy.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        g.Dispose()

        SetFormLocation(Me, X, Y)

        ' procGetReportData has to run before procSetUpButtons, because the button setup reads
        ' JobNumber, AdvancedReport and ExternalReportFile from the item that the data step fills
        ' in New mode.
        procGetReportData()

        procSetUpView()

        procSetUpButtons()

        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' In "New" mode it first fills the item from its source (planned job, component or work
    ''' order), with today's date and the signed-in user. In every mode it then copies the item's
    ''' fields into the editors, so Edit and View show what the item already holds.
    ''' </summary>
    Private Sub procGetReportData()

        Select Case flagOpenMode
            Case "New"
                Select Case flagEditReportSource
                    Case "Planned job"
                        With JobReportNewEdit
                            'report preview data
                            .JobNumber = JobReported.JobNumber
                            ' Number, title and component come from the loaded planned job, not
                            ' from the component built in the constructor.
                            .JobTitle = JobReported.JobTitle
                            .ComponentNumber = JobReported.ComponentNumber
                            .ComponentTitle = JobReported.ComponentTitle
                            .DateTime = Date.Today
                            .LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
                            .LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
                            .IsConfirmRequired = JobReported.IsConfirmRequired
                            ' A job needing confirmation starts half done and incomplete (percent
                            ' 50, IsReportCompleted False); otherwise it gets 100 and True.
                            ' chkConfirmReport_CheckedChanged uses the same 50 and 100 when
                            ' confirmation is toggled.
                            If .IsConfirmRequired Then
                                .WorkOrderPercent = 50
                                .IsReportCompleted = False
                            Else
                                .WorkOrderPercent = 100
                                .IsReportCompleted = True
                            End If
                            ' Run hours come from the job's ActualRunHours here; the unplanned and
                            ' work order cases use the component's RunHours instead.
                            .RunHours = JobReported.ActualRunHours
                            .ReportSource = "Planned job"

                            'automation data
                            Select Case JobReported.JobNumber.Substring(0, 1)
                                ' Only job numbers starting with "A" or "M" take the job's
                                ' APNCode; any other first letter leaves APNCode as the item
                                ' already had it. Substring(0, 1) needs a JobNumber of at least
                                ' one character, otherwise it throws.
                                Case "A"
                                    .APNCode = JobReported.APNCode
                                Case "M"
                                    .APNCode = JobReported.APNCode
                            End Select
                        End With
                    Case "Unplanned job"
                        With JobReportNewEdit
                            'report preview data
                            .JobNumber = "UM 00000"
                            ' An unplanned report gets the fixed number "UM 00000" and an empty
                            ' title for the user to type. procSetUpButtons makes the title
                            ' editable only for this source.
                            .JobTitle = ""
                            .ComponentNumber = strComponentNumber
                            .ComponentTitle = strComponentTitle
                            .DateTime = Date.Today
                            .LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
                            .LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
                            .IsConfirmRequired = False
                            .WorkOrderPercent = 100
                            .IsReportCompleted = True
                            .RunHours = JobReportedComponent.RunHours
                            .ReportSource = "Unplanned job"
                        End With
                    Case "Work order"
                        With JobReportNewEdit
                            'report preview data
                            .JobNumber = WorkOrderReported.WorkOrderNumber
                            ' Work order reports take number and title from the loaded header, and
                            ' component data from the constructor's component.
                            .JobTitle = WorkOrderReported.WorkOrderTitle
                            .ComponentNumber = strComponentNumber
                            .ComponentTitle = strComponentTitle
                            .DateTime = Date.Today
                            .LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
                            .LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
                            .IsConfirmRequired = False
                            .WorkOrderPercent = 100
                            .IsReportCompleted = True
                            .RunHours = JobReportedComponent.RunHours
                            .ReportSource = "Work order"
                        End With
                End Select
        End Select

        ' Runs in every mode. flagLoadingData is still True here, so these assignments don't
        ' trigger the range checks or the confirm handler.
        With JobReportNewEdit
            txtlblNumber.Text = .JobNumber
            txtTitle.Text = .JobTitle

            dtpDate.DateTime = .DateTime

            ' No range error is raised here even for values outside the spin limits, because the
            ' TextChanged checks are skipped while loading. The Validating handlers apply the
            ' check when focus leaves the editor.
            spinRunHours.Value = .RunHours
            spinPercentCompleted.Value = .WorkOrderPercent

            txtDescription.Text = .Details

            txtlblReportedBy.Text = .LogUserName
            txtlblConfirmedBy.Text = .LogConfirmName

            ' The confirm box shows whether a confirmer name exists. Setting Checked here leaves
            ' the percent alone because the CheckedChanged handler is muted during load. An empty
            ' LogConfirmName leaves the box unchecked and the percent at the item's value.
            If .LogConfirmName <> "" Then
                chkConfirmReport.Checked = True
            Else
                chkConfirmReport.Checked = False
            End If

            txtlblAPNCode.Text = .APNCode
            spinAPNValue.Value = .APNValue

            cmbAPNResult.Text = .APNResult
        End With


    End Sub

    ''' <summary>
    ''' Chooses the group caption image and builds the window title from vessel name, header text,
    ''' job or work order number and open mode. Vessel "V1", planned job "A123" without confirmation
    ''' and mode "Edit" give "V1 Planned maintenance report A123 - [Edit]". It then caps the date
    ''' editor at today, so a report can't be dated in the future.
    ''' </summary>
    Private Sub procSetUpView()

        Select Case flagEditReportSource

            Case "Planned job"
                ' The caption image depends on the job's confirmation flag. The indexes follow
                ' imlIML's image order, so reordering that list changes the icons.
                If JobReported.IsConfirmRequired = True Then
                    gboxReport.CaptionImage = imlIML.Images(4)
                    strHeader = "Planned maintenance report with confirmation"
                Else
                    gboxReport.CaptionImage = imlIML.Images(3)
                    strHeader = "Planned maintenance report"
                End If
                Me.Text = Vessel.VesselName + " " + strHeader + " " + JobReported.JobNumber + " - " + "[" + flagOpenMode + "]"

            Case "Unplanned job"
                gboxReport.CaptionImage = imlIML.Images(5)
                strHeader = "Unplanned maintenance report"
                ' No number appears in the title here, since every new unplanned report carries
                ' the same fixed number.
                Me.Text = Vessel.VesselName + " " + strHeader + " - " + "[" + flagOpenMode + "]"

            Case "Work order"
                ' Both branches use the same header text. Only the caption image differs,
                ' depending on whether the header has a non-empty WorkOrderJobSource.
                If WorkOrderReported.WorkOrderJobSource <> "" Then
                    gboxReport.CaptionImage = imlIML.Images(3)
                    strHeader = "Work order report"
                Else
                    gboxReport.CaptionImage = imlIML.Images(6)
                    strHeader = "Work order report"
                End If
                Me.Text = Vessel.VesselName + " " + strHeader + " " + WorkOrderReported.WorkOrderNumber + " - " + "[" + flagOpenMode + "]"
        End Select

        'limit date
        dtpDate.Properties.MaxValue = Date.Today

    End Sub

    ''' <summary>
    ''' Sets read-only and enabled states from the open mode and report source, then shows whether
    ''' an advanced report and an external file are enclosed. It is called from Load and again from
    ''' cbtCancelExternalFile_Click, so states a branch does not set keep their previous value
    ''' across calls. The confirm group can be enabled in one case only: Edit of a planned job that
    ''' needs confirmation, for a user whose position matches the job's ConfirmPosition or whose
    ''' AccessLevel is "9".
    ''' </summary>
    Private Sub procSetUpButtons()

        Select Case flagOpenMode
            Case "New"
                Select Case flagEditReportSource
                    Case "Planned job"

                        ' Planned titles come from the job and stay fixed. Percent completed is
                        ' read-only because the confirm checkbox drives it.
                        txtTitle.Properties.ReadOnly = True
                        txtDescription.Properties.ReadOnly = False
                        txtDescription.Focus()
                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        spinPercentCompleted.Properties.ReadOnly = True

                        ' New planned reports can't switch component. The Edit branches turn this
                        ' button on, and the access check at the end can still turn it off.
                        cbtChangeComponent.Enabled = False

                        ' Prefixes "A" and "M" enable the APN editors and every other prefix
                        ' disables them. ReadOnly is False in all three cases, so Enabled alone
                        ' decides whether they can be edited.
                        Select Case JobReportNewEdit.JobNumber.Substring(0, 1)
                            Case "A"
                                txtlblAPNCode.Enabled = True
                                spinAPNValue.Enabled = True
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = True
                                cmbAPNResult.Properties.ReadOnly = False
                            Case "M"
                                txtlblAPNCode.Enabled = True
                                spinAPNValue.Enabled = True
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = True
                                cmbAPNResult.Properties.ReadOnly = False
                            Case Else
                                txtlblAPNCode.Enabled = False
                                spinAPNValue.Enabled = False
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = False
                                cmbAPNResult.Properties.ReadOnly = False
                        End Select

                        ' An enclosed advanced report enables view and edit and lets the exchange
                        ' checkbox change. Without one, both buttons are off and the checkbox is
                        ' read-only.
                        If JobReportNewEdit.AdvancedReport <> "" Then
                            cbtViewAdvancedReport.Enabled = True
                            cbtEditAdvancedReport.Enabled = True
                            lblAdvancedReportInfo.Text = "Enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = False
                        Else
                            cbtViewAdvancedReport.Enabled = False
                            cbtEditAdvancedReport.Enabled = False
                            lblAdvancedReportInfo.Text = "Not enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = True
                        End If

                        ' Reads the item's current ExternalReportFile. After cbtCancelExternalFile
                        ' clears it and calls back here, the view and cancel buttons turn off and
                        ' the label reads "Not enclosed".
                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        ' Confirmation is not available while the report is new, whatever the
                        ' source.
                        gboxConfirm.Enabled = False

                    Case "Unplanned job"

                        ' Unplanned reports get no title from a job, so the title is editable and
                        ' takes the focus first.
                        txtTitle.Properties.ReadOnly = False
                        txtTitle.Focus()
                        txtDescription.Properties.ReadOnly = False
                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        spinPercentCompleted.Properties.ReadOnly = True

                        txtlblAPNCode.Enabled = False
                        spinAPNValue.Enabled = False
                        spinAPNValue.Properties.ReadOnly = False
                        cmbAPNResult.Enabled = False
                        cmbAPNResult.Properties.ReadOnly = False

                        If JobReportNewEdit.AdvancedReport <> "" Then
                            cbtViewAdvancedReport.Enabled = True
                            cbtEditAdvancedReport.Enabled = True
                            lblAdvancedReportInfo.Text = "Enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = False
                        Else
                            cbtViewAdvancedReport.Enabled = False
                            cbtEditAdvancedReport.Enabled = False
                            lblAdvancedReportInfo.Text = "Not enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = True
                        End If

                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        gboxConfirm.Enabled = False

                    Case "Work order"

                        txtTitle.Properties.ReadOnly = True
                        txtDescription.Properties.ReadOnly = False
                        txtDescription.Focus()
                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        ' Work orders are the only source whose percent completed can be typed by
                        ' hand in New and Edit; the other sources keep it read-only.
                        spinPercentCompleted.Properties.ReadOnly = False

                        txtlblAPNCode.Enabled = False
                        spinAPNValue.Enabled = False
                        spinAPNValue.Properties.ReadOnly = False
                        cmbAPNResult.Enabled = False
                        cmbAPNResult.Properties.ReadOnly = False

                        If JobReportNewEdit.AdvancedReport <> "" Then
                            cbtViewAdvancedReport.Enabled = True
                            cbtEditAdvancedReport.Enabled = True
                            lblAdvancedReportInfo.Text = "Enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = False
                        Else
                            cbtViewAdvancedReport.Enabled = False
                            cbtEditAdvancedReport.Enabled = False
                            lblAdvancedReportInfo.Text = "Not enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = True
                        End If

                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        gboxConfirm.Enabled = False
                End Select

            ' Edit follows the New rules per source, but enables cbtChangeComponent for every
            ' source. For planned jobs it may also open the confirm section.
            Case "Edit"
                Select Case flagEditReportSource

                    Case "Planned job"

                        txtTitle.Properties.ReadOnly = True
                        txtDescription.Properties.ReadOnly = False
                        txtDescription.Focus()
                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        spinPercentCompleted.Properties.ReadOnly = True

                        cbtChangeComponent.Enabled = True

                        Select Case JobReportNewEdit.JobNumber.Substring(0, 1)
                            Case "A"
                                txtlblAPNCode.Enabled = True
                                spinAPNValue.Enabled = True
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = True
                                cmbAPNResult.Properties.ReadOnly = False
                            Case "M"
                                txtlblAPNCode.Enabled = True
                                spinAPNValue.Enabled = True
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = True
                                cmbAPNResult.Properties.ReadOnly = False
                            Case Else
                                txtlblAPNCode.Enabled = False
                                spinAPNValue.Enabled = False
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = False
                                cmbAPNResult.Properties.ReadOnly = False
                        End Select

                        If JobReportNewEdit.AdvancedReport <> "" Then
                            cbtViewAdvancedReport.Enabled = True
                            cbtEditAdvancedReport.Enabled = True
                            lblAdvancedReportInfo.Text = "Enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = False
                        Else
                            cbtViewAdvancedReport.Enabled = False
                            cbtEditAdvancedReport.Enabled = False
                            lblAdvancedReportInfo.Text = "Not enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = True
                        End If

                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        'confirm section
                        If JobReported.IsConfirmRequired = True Then
                            ' Compares the job's ConfirmPosition with the signed-in user's
                            ' Position, or accepts an AccessLevel of exactly "9". A user with a
                            ' different position but AccessLevel "9" can still confirm.
                            If JobReported.ConfirmPosition = frmZALVINIA.ZALVINIA.User.Position Or frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
                                gboxConfirm.Enabled = True
                            Else
                                gboxConfirm.Enabled = False
                            End If
                        Else
                            gboxConfirm.Enabled = False
                        End If

                    Case "Unplanned job"

                        txtTitle.Properties.ReadOnly = False
                        txtTitle.Focus()
                        txtDescription.Properties.ReadOnly = False
                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        spinPercentCompleted.Properties.ReadOnly = True

                        cbtChangeComponent.Enabled = True

                        txtlblAPNCode.Enabled = False
                        spinAPNValue.Enabled = False
                        spinAPNValue.Properties.ReadOnly = False
                        cmbAPNResult.Enabled = False
                        cmbAPNResult.Properties.ReadOnly = False

                        If JobReportNewEdit.AdvancedReport <> "" Then
                            cbtViewAdvancedReport.Enabled = True
                            cbtEditAdvancedReport.Enabled = True
                            lblAdvancedReportInfo.Text = "Enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = False
                        Else
                            cbtViewAdvancedReport.Enabled = False
                            cbtEditAdvancedReport.Enabled = False
                            lblAdvancedReportInfo.Text = "Not enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = True
                        End If

                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        gboxConfirm.Enabled = False

                    Case "Work order"

                        txtTitle.Properties.ReadOnly = True
                        txtDescription.Properties.ReadOnly = False
                        txtDescription.Focus()
                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        spinPercentCompleted.Properties.ReadOnly = False

                        cbtChangeComponent.Enabled = True

                        txtlblAPNCode.Enabled = False
                        spinAPNValue.Enabled = False
                        spinAPNValue.Properties.ReadOnly = False
                        cmbAPNResult.Enabled = False
                        cmbAPNResult.Properties.ReadOnly = False

                        If JobReportNewEdit.AdvancedReport <> "" Then
                            cbtViewAdvancedReport.Enabled = True
                            cbtEditAdvancedReport.Enabled = True
                            lblAdvancedReportInfo.Text = "Enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = False
                        Else
                            cbtViewAdvancedReport.Enabled = False
                            cbtEditAdvancedReport.Enabled = False
                            lblAdvancedReportInfo.Text = "Not enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = True
                        End If

                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        gboxConfirm.Enabled = False
                End Select

            ' View ignores the report source: every text, date and number editor is read-only, and
            ' the APN editors are enabled only so their values show. Only the view buttons can be
            ' on.
            Case "View"

                txtTitle.Properties.ReadOnly = True
                txtDescription.Properties.ReadOnly = True
                dtpDate.Properties.ReadOnly = True
                spinRunHours.Properties.ReadOnly = True
                spinPercentCompleted.Properties.ReadOnly = True

                cbtChangeComponent.Enabled = False

                chkExchangeAdvancedReport.Properties.ReadOnly = True

                txtlblAPNCode.Enabled = True
                spinAPNValue.Enabled = True
                spinAPNValue.Properties.ReadOnly = True
                cmbAPNResult.Enabled = True
                cmbAPNResult.Properties.ReadOnly = True

                If JobReportNewEdit.AdvancedReport <> "" Then
                    cbtViewAdvancedReport.Enabled = True
                    cbtEditAdvancedReport.Enabled = False
                    lblAdvancedReportInfo.Text = "Enclosed"
                Else
                    cbtViewAdvancedReport.Enabled = False
                    cbtEditAdvancedReport.Enabled = False
                    lblAdvancedReportInfo.Text = "Not enclosed"
                End If

                If JobReportNewEdit.ExternalReportFile <> "" Then
                    cbtViewExternalReportFile.Enabled = True
                    cbtCancelExternalFile.Enabled = False
                    lblEnclosedFileInfo.Text = "Enclosed"
                Else
                    cbtViewExternalReportFile.Enabled = False
                    cbtCancelExternalFile.Enabled = False
                    lblEnclosedFileInfo.Text = "Not enclosed"
                End If

                gboxConfirm.Enabled = False

        End Select

        'if no access to change component
        If cbtChangeComponent.Enabled = True Then
            ' Runs only when a branch above enabled the button, so access rights can narrow the
            ' mode rules but never widen them. The lookup uses the literal key
            ' "dlgJobReportNewEdit" with the user's access level.
            cbtChangeComponent.Enabled = GetAccessGranted("dlgJobReportNewEdit", "cbtChangeComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

    End Sub

    ''' <summary>
    ''' Checks one control: any non-empty error text on provErrEntry counts as invalid, is shown in
    ''' a message box after a fixed prefix, and moves focus to that control. Length is used as a
    ''' Boolean, so zero means valid and any positive length means invalid.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
        Else
            funIsInvalidField = False
        End If

    End Function

    ''' <summary>
    ''' Sets error text when the text box is empty or when the passed flag is already True, and
    ''' clears it otherwise. funIsInvalidField later reads this error text.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length() = 0 Then cancel_event = True

        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the text box check, applied to the multi-line description editor.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length() = 0 Then cancel_event = True

        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    ''' <summary>
    ''' Marks the spin editor when its value is below MinValue or above MaxValue; a value equal to
    ''' either bound passes. With MinValue 0 and MaxValue 100, a value of 100 clears the error and
    ''' 101 sets it.
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(ByVal mySpin As SpinEdit, ByVal cancel_event As Boolean)
        If mySpin.Value < mySpin.Properties.MinValue Or mySpin.Value > mySpin.Properties.MaxValue Then cancel_event = True

        If cancel_event = True Then
            provErrEntry.SetError(mySpin, "Value out of range!")
        Else
            provErrEntry.SetError(mySpin, "")
        End If

    End Sub

    ''' <summary>
    ''' A date editor counts as empty when its EditValue is Nothing; any set date passes.
    ''' </summary>
    Private Sub procValidateDtpNoEmptyDX(ByVal myDtpDate As DateEdit, ByVal cancel_event As Boolean)
        If myDtpDate.EditValue Is Nothing Then cancel_event = True

        If cancel_event = True Then
            provErrEntry.SetError(myDtpDate, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myDtpDate, "")
        End If

    End Sub

    ''' <summary>
    ''' Checks only the length of the displayed text, not whether it matches an item in the list.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As ComboBoxEdit, ByVal cancel_event As Boolean)

        If myCmb.Text.Length() = 0 Then cancel_event = True

        If cancel_event = True Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If

    End Sub

    ''' <summary>
    ''' Each Validating handler casts the sender to the editor type it is wired to and passes it to
    ''' the matching check. The DirectCast throws if the handler is attached to a different editor
    ''' type.
    ''' </summary>
    Private Sub txtTitle_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtTitle.Validating

        Dim ValidatedControl As TextEdit = DirectCast(sender, TextEdit)

        procValidateTxtNoEmptyDX(ValidatedControl, e.Cancel)

    End Sub
    Private Sub txtDescription_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtDescription.Validating

        Dim ValidatedControl As MemoEdit = DirectCast(sender, MemoEdit)

        procValidateMemoNoEmptyDX(ValidatedControl, e.Cancel)

    End Sub

    Private Sub dtpDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpDate.Validating

        Dim ValidatedControl As DateEdit = DirectCast(sender, DateEdit)

        procValidateDtpNoEmptyDX(ValidatedControl, e.Cancel)

    End Sub

    ''' <summary>
    ''' Range check while typing, skipped during load. It uses the same inclusive bounds as
    ''' procValidateSpinInRangeDX, so the error shown while typing matches the one set when focus
    ''' leaves.
    ''' </summary>
    Private Sub spinRunHours_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spinRunHours.TextChanged

        If Not flagLoadingData Then
            If spinRunHours.Value >= spinRunHours.Properties.MinValue And spinRunHours.Value <= spinRunHours.Properties.MaxValue Then
                provErrEntry.SetError(spinRunHours, "")
            Else
                provErrEntry.SetError(spinRunHours, "Value out of range!")
            End If
        End If

    End Sub

    Private Sub spinRunHours_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinRunHours.Validating

        Dim ValidatedControl As SpinEdit = DirectCast(sender, SpinEdit)

        procValidateSpinInRangeDX(ValidatedControl, e.Cancel)

    End Sub

    ''' <summary>
    ''' Also fires when chkConfirmReport_CheckedChanged sets 50 or 100, which rechecks the range at
    ''' that moment.
    ''' </summary>
    Private Sub spinPercentCompleted_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spinPercentCompleted.TextChanged

        If Not flagLoadingData Then
            If spinPercentCompleted.Value >= spinPercentCompleted.Properties.MinValue And spinPercentCompleted.Value <= spinPercentCompleted.Properties.MaxValue Then
                provErrEntry.SetError(spinPercentCompleted, "")
            Else
                provErrEntry.SetError(spinPercentCompleted, "Value out of range!")
            End If
        End If

    End Sub

    Private Sub spinPercentCompleted_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinPercentCompleted.Validating

        Dim ValidatedControl As SpinEdit = DirectCast(sender, SpinEdit)

        procValidateSpinInRangeDX(ValidatedControl, e.Cancel)

    End Sub

    ''' <summary>
    ''' The APN value gets the same inclusive range check as the other spins, whether or not the APN
    ''' editors are enabled.
    ''' </summary>
    Private Sub spinAPNValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spinAPNValue.TextChanged

        If Not flagLoadingData Then
            If spinAPNValue.Value >= spinAPNValue.Properties.MinValue And spinAPNValue.Value <= spinAPNValue.Properties.MaxValue Then
                provErrEntry.SetError(spinAPNValue, "")
            Else
                provErrEntry.SetError(spinAPNValue, "Value out of range!")
            End If
        End If

    End Sub

    Private Sub spinAPNValue_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinAPNValue.Validating

        Dim ValidatedControl As SpinEdit = DirectCast(sender, SpinEdit)

        procValidateSpinInRangeDX(ValidatedControl, e.Cancel)

    End Sub

    ''' <summary>
    ''' Requires a non-empty result text each time the combo is validated.
    ''' </summary>
    Private Sub cmbAPNResult_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbAPNResult.Validating

        Dim ValidatedControl As ComboBoxEdit = DirectCast(sender, ComboBoxEdit)

        procValidateCmbNoEmptyDX(ValidatedControl, e.Cancel)

    End Sub

    ''' <summary>
    ''' Picks the folder by comparing the file name with the ghost item: an unchanged name is looked
    ''' up under vessel path index 2, a changed one under index 5. The path is built by plain
    ''' concatenation, so the stored Path must already end with a separator. An existing file is
    ''' started with "-w" as its argument string; a missing file or an empty name only shows a
    ''' message.
    ''' </summary>
    Private Sub cbtViewAdvancedReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtViewAdvancedReport.Click

        Dim flagIsPathOK As Boolean = True

        If Not JobReportNewEdit.AdvancedReport = "" Then

            If JobReportNewEdit.AdvancedReport = JobReportNewEditGhost.AdvancedReport Then
                Select Case New FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport).Exists
                    Case True
                        If Not flagIsPathOK Then
                            Exit Sub
                        End If
                        System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport, "-w")
                    Case False
                        XtraMessageBox.Show("File not found!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Select
            Else
                Select Case New FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport).Exists
                    Case True
                        If Not flagIsPathOK Then
                            Exit Sub
                        End If
                        System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport, "-w")
                    Case False
                        XtraMessageBox.Show("File not found!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Select
            End If
        Else
            XtraMessageBox.Show("Nothing to view!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same folder choice and existence check as viewing, but starts the file with no
    ''' arguments. An empty name still shows the "Nothing to view!" text.
    ''' </summary>
    Private Sub cbtEditAdvancedReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtEditAdvancedReport.Click

        Dim flagIsPathOK As Boolean = True

        If Not JobReportNewEdit.AdvancedReport = "" Then

            If JobReportNewEdit.AdvancedReport = JobReportNewEditGhost.AdvancedReport Then
                Select Case New FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport).Exists
                    Case True
                        If Not flagIsPathOK Then
                            Exit Sub
                        End If
                        System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport)
                    Case False
                        XtraMessageBox.Show("File not found!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Select
            Else
                Select Case New FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport).Exists
                    Case True
                        If Not flagIsPathOK Then
                            Exit Sub
                        End If
                        System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport)
                    Case False
                        XtraMessageBox.Show("File not found!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Select
            End If
        Else
            XtraMessageBox.Show("Nothing to view!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Applies the advanced report viewer's rules to the external file: path index 2 when the name
    ''' matches the ghost item, index 5 otherwise, started with "-w".
    ''' </summary>
    Private Sub cbtViewExternalReportFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtViewExternalReportFile.Click

        Dim flagIsPathOK As Boolean = True

        If Not JobReportNewEdit.ExternalReportFile = "" Then

            If JobReportNewEdit.ExternalReportFile = JobReportNewEditGhost.ExternalReportFile Then
                Select Case New FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.ExternalReportFile).Exists
                    Case True
                        If Not flagIsPathOK Then
                            Exit Sub
                        End If
                        System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.ExternalReportFile, "-w")
                    Case False
                        XtraMessageBox.Show("File not found!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Select
            Else
                Select Case New FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.ExternalReportFile).Exists
                    Case True
                        If Not flagIsPathOK Then
                            Exit Sub
                        End If
                        System.Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.ExternalReportFile, "-w")
                    Case False
                        XtraMessageBox.Show("File not found!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Select
            End If
        Else
            XtraMessageBox.Show("Nothing to view!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Clears only the item's file name, not any file on disk. It then reruns procSetUpButtons so
    ''' the label and buttons match; that rerun also reapplies focus and read-only states for the
    ''' current mode.
    ''' </summary>
    Private Sub cbtCancelExternalFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtCancelExternalFile.Click

        JobReportNewEdit.ExternalReportFile = ""
        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Unlike the spin handlers, this one is not muted by flagLoadingData, so it also runs when
    ''' procGetReportData sets the date during load. A cleared date sets the same message as the
    ''' Validating check.
    ''' </summary>
    Private Sub dtpDate_DateTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.DateTimeChanged
        If dtpDate.EditValue Is Nothing Then
            provErrEntry.SetError(dtpDate, "Empty field not alowed !")
        Else
            provErrEntry.SetError(dtpDate, "")
        End If

    End Sub

    ''' <summary>
    ''' Acts only after load. Checking sets the percent to 100 and shows the signed-in user's
    ''' signature as confirmer; unchecking returns the percent to 50 and clears the name. This
    ''' matches the 50/100 split procGetReportData uses for jobs needing confirmation, and only the
    ''' editors change here, not JobReportNewEdit.
    ''' </summary>
    Private Sub chkConfirmReport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkConfirmReport.CheckedChanged

        If Not flagLoadingData Then
            If chkConfirmReport.Checked Then
                spinPercentCompleted.Value = 100
                txtlblConfirmedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature
            Else
                spinPercentCompleted.Value = 50
                txtlblConfirmedBy.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the component change dialog modally with the edited item and the vessel, then disposes
    ''' it after it closes. A form shown with ShowDialog is not disposed automatically on close,
    ''' hence the explicit call.
    ''' </summary>
    Private Sub cbtChangeComponent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtChangeComponent.Click

        Dim myChildForm As New dlgReportComponentChange(JobReportNewEdit, Vessel)
        myChildForm.ShowDialog(Me)
        myChildForm.Dispose()

    End Sub

End Class
