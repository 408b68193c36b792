' Shows one job layout of a vessel in a small tool window and lets the user edit it, opened in
' "New", "Edit" or "View" mode. The constructor stores the layout, the vessel and a screen
' position. Load then scales fonts to the screen DPI, fills the position, department,
' advanced-report and APN-code lists, copies the layout into the controls, and finally calls
' procSetUpButtons to decide which editors are writable. flagLoadingData stays True from
' construction until Load ends. This keeps the change handlers silent while data is being shown;
' afterwards they write the type number, period letter and report stamp back into JobLayoutEdited
' and rerun procSetUpButtons. The Validating and TextChanged handlers only leave messages on
' provErrEntry, which the public funIsInvalidField reads back.
Imports System.IO
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports EvvotraFTP
Imports EvvotraZIP
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports DevExpress.XtraEditors

Public Class popJobLayout

    ''' <summary>
    ''' Raised in the constructor and cleared only at the end of Load. Every change handler that
    ''' writes into JobLayoutEdited checks it first, so values placed into the controls by code are
    ''' not taken for user edits.
    ''' </summary>
    Private flagLoadingData As Boolean = False '- informs if data is beeing loaded
    Private flagIsLayoutFromFile As Boolean = False '- informs if layout is from file (used for job update from DemoPack)

    ''' <summary>
    ''' Read in FormClosing: when it is already True as closing starts, the update splash is shown
    ''' before the form closes. Because it is public, the opener can set it before calling Close.
    ''' </summary>
    Public flagCanClose As Boolean = False '- informs if form can be closed (used to close form after exit if no changes or after SAVE button click)
    ''' <summary>
    ''' Compared with "New", "Edit" and "View" in procSetUpButtons and with "View" in FormClosing,
    ''' and shown in the window caption. Any other text matches no mode there and leaves every
    ''' editor writable.
    ''' </summary>
    Public flagOpenMode As String '- informs about form open mode
    Public flagOpenFrom As String = "" '- informs about form opener

    ''' <summary>
    ''' Screen position supplied by the opener and passed to SetFormLocation during Load.
    ''' </summary>
    Private X As Integer
    Private Y As Integer

    ''' <summary>
    ''' Supplies both connection strings. VesselsConnectionString serves positions, departments and
    ''' APN codes; DatabaseConnectionString serves advanced reports. It also supplies VesselName for
    ''' the caption and ItemStamp for the report window key.
    ''' </summary>
    Private Vessel As clsVessel

    ''' <summary>
    ''' The layout on show. procGetJobLayoutData reads from it, and the type, period and report
    ''' handlers write straight into it as the user edits.
    ''' </summary>
    Private JobLayoutEdited As clsMAJobLayout
    Private AdvancedReportEdited As clsMAAdvancedReport
    Private TrendsEdited As clsMATrendsList

    ''' <summary>
    ''' flagLoadingData is raised before InitializeComponent, so change events fired while the
    ''' designer code sets up controls are ignored as well. The advanced report and trends list
    ''' start as new objects, not taken from the layout.
    ''' </summary>
    Public Sub New(ByRef relJobLayoutEdited As clsMAJobLayout, relVessel As clsVessel, relOpenMode As String, relOpenFrom As String, nX As Integer, nY As Integer)

        Me.flagLoadingData = True

        ' Ten wywołanie jest wymagane przez projektanta.
        InitializeComponent()

        ' Dodaj wszelkie inicjatory po wywołaniu InitializeComponent().

        Me.X = nX
        Me.Y = nY

        Me.flagCanClose = False

        Me.Vessel = relVessel

        Me.JobLayoutEdited = relJobLayoutEdited
        Me.AdvancedReportEdited = New clsMAAdvancedReport(Me.Vessel.DatabaseConnectionString)
        Me.TrendsEdited = New clsMATrendsList()

        Me.flagOpenMode = relOpenMode
        Me.flagOpenFrom = relOpenFrom
    End Sub

    ''' <summary>
    ''' Order matters here. The list sources are filled before procGetJobLayoutData writes values
    ''' into the same controls. procSetUpButtons runs last because it reads cmbPeriod.Text and the
    ''' layout code that those steps have just set.
    ''' </summary>
    Private Sub popJobLayout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '-incrise fonts (for greater DPI settings) -----------
        Dim Graphic As Graphics = CreateGraphics()
        ' At exactly 96 DPI the designer fonts are kept. At any other DPI each listed font size is
        ' multiplied by 100 / DpiX. For example, a 9 pt font becomes 9 * 100 / 120 = 7.5 pt at 120
        ' DPI and 6.25 pt at 144 DPI. The two group captions and the number label are also forced
        ' to bold.
        If Graphic.DpiX = 96 Then 'default font

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else

            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / Graphic.DpiX)

            gboxJobLayoutGeneral.AppearanceCaption.Font = New Font(gboxJobLayoutGeneral.AppearanceCaption.Font.FontFamily, gboxJobLayoutGeneral.AppearanceCaption.Font.Size * 100 / Graphic.DpiX, FontStyle.Bold)
            gboxPeriod.AppearanceCaption.Font = New Font(gboxPeriod.AppearanceCaption.Font.FontFamily, gboxPeriod.AppearanceCaption.Font.Size * 100 / Graphic.DpiX, FontStyle.Bold)

            cbtViewAdvancedReport.Font = New Font(cbtViewAdvancedReport.Font.FontFamily, cbtViewAdvancedReport.Font.Size * 100 / Graphic.DpiX)

            txtJobLayoutTitle.Font = New Font(txtJobLayoutTitle.Font.FontFamily, txtJobLayoutTitle.Font.Size * 100 / Graphic.DpiX)
            cmbAdvancedReportTitle.Font = New Font(cmbAdvancedReportTitle.Font.FontFamily, cmbAdvancedReportTitle.Font.Size * 100 / Graphic.DpiX)
            txtDescription.Font = New Font(txtDescription.Font.FontFamily, txtDescription.Font.Size * 100 / Graphic.DpiX)

            txtlblJobLayoutNumber.Font = New Font(txtlblJobLayoutNumber.Font.FontFamily, txtlblJobLayoutNumber.Font.Size * 100 / Graphic.DpiX, FontStyle.Bold)
            cmbJobLayoutType.Font = New Font(cmbJobLayoutType.Font.FontFamily, cmbJobLayoutType.Font.Size * 100 / Graphic.DpiX)
            cmbDepartment.Font = New Font(cmbDepartment.Font.FontFamily, cmbDepartment.Font.Size * 100 / Graphic.DpiX)
            cmbIncharged.Font = New Font(cmbIncharged.Font.FontFamily, cmbIncharged.Font.Size * 100 / Graphic.DpiX)
            cmbAPNCode.Font = New Font(cmbAPNCode.Font.FontFamily, cmbAPNCode.Font.Size * 100 / Graphic.DpiX)

            cmbPeriod.Font = New Font(cmbPeriod.Font.FontFamily, cmbPeriod.Font.Size * 100 / Graphic.DpiX)
            spinPeriodDate.Font = New Font(spinPeriodDate.Font.FontFamily, spinPeriodDate.Font.Size * 100 / Graphic.DpiX)
            spinPeriodHours.Font = New Font(spinPeriodHours.Font.FontFamily, spinPeriodHours.Font.Size * 100 / Graphic.DpiX)
            spinRunHoursAlert.Font = New Font(spinRunHoursAlert.Font.FontFamily, spinRunHoursAlert.Font.Size * 100 / Graphic.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        ' The Graphics object from CreateGraphics was only needed for DpiX, so it is released
        ' before positioning and data loading.
        Graphic.Dispose()


        SetFormLocation(Me, X, Y)

        procReloadCmbUsers()
        procReloadCmbDepartments()
        procReloadCmbAdvancedReportsTitles()
        procReloadCmbAPNCodes()
        procGetJobLayoutData()
        procSetUpButtons()

        ' Cleared only after procSetUpButtons, so from here on user edits in the controls reach
        ' JobLayoutEdited.
        flagLoadingData = False
    End Sub

    Private Sub popJobLayout_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        ' The main form is repainted each time this window loses activation.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub popJobLayout_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs once closing is final, whichever branch FormClosing took.
        SaveFormSize(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Outside View mode, closing is never cancelled, because e.Cancel ends False in both branches.
    ''' The branches differ only in whether the update splash is shown first. In View mode this
    ''' handler does nothing.
    ''' </summary>
    Private Sub popJobLayout_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        '-stop closing and if not save changes
        If Me.flagOpenMode <> "View" Then
            ' First pass with the flag False: the flag is set and the window closes without any
            ' splash.
            If flagCanClose = False Then 'first run click cross to close
                flagCanClose = True 'no procChange = true session while it is closed
                e.Cancel = False
            Else 'second run comes from save (flagCanClose = false), othervise cancel closing
                ' Reached when flagCanClose was already True as closing began. SplashUpdated is
                ' shown modally over this form, and closing continues after it returns.
                SplashUpdated.ShowDialog(Me)

                e.Cancel = False 'just an order
            End If
        End If
    End Sub

    Private Sub procReloadCmbAPNCodes()

        ' Unlike the two SQL-based lists below, there is no check for an empty
        ' VesselsConnectionString here. The list object is bound directly as the lookup's data
        ' source.
        Dim APNCodeList As New clsMAAutomationCodeList(Me.Vessel.VesselsConnectionString) 'for vessel mode

        cmbAPNCode.Properties.DataSource = APNCodeList

    End Sub

    Private Sub procReloadCmbUsers()

        ' With no connection string, no query is made and the designer items stay in the list.
        If Me.Vessel.VesselsConnectionString = "" Then Exit Sub
        '-take user list
        Dim cn As SqlConnection = New SqlConnection(Me.Vessel.VesselsConnectionString)
        Dim sqlString As String = "SELECT PositionPolish FROM " &
                                "Positions " &
                                "ORDER BY PositionPolish ASC"

        Dim cmd As SqlCommand = New SqlCommand(sqlString, cn)

        Try
            cn.Open()
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' Clearing happens only after the reader is open. A failure in Open or ExecuteReader
            ' therefore leaves the previous items, while a failure during reading leaves the blank
            ' entry plus the rows read so far.
            cmbIncharged.Properties.Items.Clear()

            ' The blank first item lets the field be emptied, which
            ' cmbIncharged_SelectedIndexChanged and cmbEmpty_Validating then flag as an error.
            cmbIncharged.Properties.Items.Add("") 'empty line to select if not engaged

            While dr.Read
                ' NULL positions are skipped rather than shown as blank entries. Repeated names
                ' from the query are all kept.
                If Not dr("PositionPolish") Is DBNull.Value Then
                    cmbIncharged.Properties.Items.Add(dr("PositionPolish").ToString)
                End If
            End While

            dr.Close()
            cn.Close()

        Catch ex As Exception
            ' The error is reported in a message box, and Load goes on with whatever the list
            ' holds.
            cn.Close()
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub procReloadCmbDepartments()

        ' Same pattern as procReloadCmbUsers: with no connection string, the department list stays
        ' as designed.
        If Me.Vessel.VesselsConnectionString = "" Then Exit Sub
        '-take department list
        Dim cn As SqlConnection = New SqlConnection(Me.Vessel.VesselsConnectionString)
        Dim sqlString As String = "SELECT MAG_GeneralDepartmentTitle FROM " &
                                "MAGeneralDepartments " &
                                "ORDER BY MAG_GeneralDepartmentTitle ASC"

        Dim cmd As SqlCommand = New SqlCommand(sqlString, cn)

        Try
            cn.Open()
            Dim dr As SqlDataReader = cmd.ExecuteReader
            cmbDepartment.Properties.Items.Clear()

            ' This blank entry also counts as an empty field for cmbEmpty_Validating.
            cmbDepartment.Properties.Items.Add("") 'empty line to select if not engaged

            While dr.Read
                If Not dr("MAG_GeneralDepartmentTitle") Is DBNull.Value Then
                    cmbDepartment.Properties.Items.Add(dr("MAG_GeneralDepartmentTitle").ToString)
                End If
            End While

            dr.Close()
            cn.Close()

        Catch ex As Exception
            cn.Close()
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub procReloadCmbAdvancedReportsTitles()

        ' Reads from DatabaseConnectionString, not the VesselsConnectionString used by the other
        ' lists.
        Dim listAdvancedReportList As New clsMAAdvancedReportList(Me.Vessel.DatabaseConnectionString)

        ' Bound before procGetJobLayoutData sets EditValue to the layout's
        ' AdvancedReportItemStamp.
        cmbAdvancedReportTitle.Properties.DataSource = listAdvancedReportList

        cmbAdvancedReportTitle.Refresh()

    End Sub

    Private Sub procGetJobLayoutData()

        With Me.JobLayoutEdited

            ' Every value below is written while flagLoadingData is True, so the matching change
            ' handlers do not renumber the layout or overwrite its stamp or period.
            txtlblJobLayoutNumber.Text = .LayoutCodeName

            txtJobLayoutTitle.Text = .LayoutTitle

            cmbDepartment.Text = .Department

            ' LayoutCodeName must hold at least one character here, because Substring(0, 1) throws
            ' on an empty string. Its first letter is the job type: A, C, I, M, O, R, T or S. Any
            ' other letter shows "-", which cmbJobLayoutType_Validating rejects.
            Select Case .LayoutCodeName.Substring(0, 1)
                Case "A"
                    cmbJobLayoutType.Text = "Automation"
                Case "C"
                    cmbJobLayoutType.Text = "Checking"
                Case "I"
                    cmbJobLayoutType.Text = "Inspection"
                Case "M"
                    cmbJobLayoutType.Text = "Megatest"
                Case "O"
                    cmbJobLayoutType.Text = "Overhaul"
                Case "R"
                    cmbJobLayoutType.Text = "Renewal"
                Case "T"
                    cmbJobLayoutType.Text = "Training"
                Case "S"
                    cmbJobLayoutType.Text = "Survey"
                Case Else
                    cmbJobLayoutType.Text = "-"
            End Select

            ' The lookup receives the stored item stamp as its EditValue, not a title.
            cmbAdvancedReportTitle.EditValue = .AdvancedReportItemStamp

            cmbIncharged.Text = .Incharged

            cmbAPNCode.Text = .APNCode

            txtDescription.Text = .Description

            ' PeriodType letters match the first letter of each cmbPeriod item, which is what
            ' cmbPeriod_SelectedIndexChanged stores back. For example, "W" shows "Weeks", and
            ' choosing "Weeks" stores "W" again. Hours have no date unit, so the label shows "-"
            ' for them, as it does for an unknown letter.
            Select Case .PeriodType

                Case "H"
                    cmbPeriod.Text = "Hours"
                    lblPeriodTypeDate.Text = "-"

                Case "D"
                    cmbPeriod.Text = "Days"
                    lblPeriodTypeDate.Text = "days"

                Case "W"
                    cmbPeriod.Text = "Weeks"
                    lblPeriodTypeDate.Text = "weeks"

                Case "M"
                    cmbPeriod.Text = "Months"
                    lblPeriodTypeDate.Text = "months"

                Case "Y"
                    cmbPeriod.Text = "Years"
                    lblPeriodTypeDate.Text = "years"

                Case Else
                    cmbPeriod.Text = ""
                    lblPeriodTypeDate.Text = "-"
            End Select

            ' Period goes into exactly one editor. Hours layouts fill the hours spin and the
            ' run-hours alert; every other letter, unknown ones included, fills spinPeriodDate.
            ' The spin not chosen keeps its designer value.
            Select Case .PeriodType
                Case "H"
                    spinPeriodHours.Value = .Period
                    spinRunHoursAlert.Value = .RunHoursAlert
                Case Else
                    spinPeriodDate.Value = .Period
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Called from Load and again after each type, period or report change. It first makes every
    ''' editor writable and enables the group box matching cmbPeriod.Text, then the mode block
    ''' narrows access. The APN field is set only inside the mode block.
    ''' </summary>
    Private Sub procSetUpButtons()

        ' The caption joins vessel name, layout code and open mode, giving "<vessel> - job layout:
        ' <code> - [Edit]" in Edit mode.
        Me.Text = Vessel.VesselName & " - job layout: " & Me.JobLayoutEdited.LayoutCodeName & " - [" & Me.flagOpenMode & "]"

        txtJobLayoutTitle.Properties.ReadOnly = False
        cmbDepartment.Properties.ReadOnly = False
        cmbJobLayoutType.Properties.ReadOnly = False
        cmbAdvancedReportTitle.Properties.ReadOnly = False
        cmbIncharged.Properties.ReadOnly = False
        txtDescription.Properties.ReadOnly = False
        cmbAPNCode.Properties.ReadOnly = False
        ' The view button follows the stamp stored on the layout, which
        ' cmbAdvancedReportTitle_EditValueChanged keeps in step with the lookup.
        If Me.JobLayoutEdited.AdvancedReportItemStamp <> "" Then
            cbtViewAdvancedReport.Enabled = True
        Else
            cbtViewAdvancedReport.Enabled = False
        End If
        cmbPeriod.Properties.ReadOnly = False
        spinPeriodDate.Properties.ReadOnly = False
        spinPeriodHours.Properties.ReadOnly = False
        spinRunHoursAlert.Properties.ReadOnly = False

        ' An empty period disables both boxes, and "Hours" enables only the hours box. Any other
        ' text (Days, Weeks, Months, Years) enables only the date box. No mode below changes these
        ' boxes.
        Select Case cmbPeriod.Text
            Case ""
                gboxDateDependent.Enabled = False
                gboxHoursDependent.Enabled = False
            Case "Hours"
                gboxDateDependent.Enabled = False
                gboxHoursDependent.Enabled = True
            Case Else

                gboxDateDependent.Enabled = True
                gboxHoursDependent.Enabled = False
        End Select

        Select Case flagOpenMode

            Case "New"
                txtJobLayoutTitle.Properties.ReadOnly = False
                cmbDepartment.Properties.ReadOnly = False
                cmbJobLayoutType.Properties.ReadOnly = False
                cmbAdvancedReportTitle.Properties.ReadOnly = False
                cmbIncharged.Properties.ReadOnly = False
                txtDescription.Properties.ReadOnly = False
                ' The APN code follows the first letter of the layout code. "A" clears it and
                ' leaves it writable, "M" forces "RI" and locks it, any other letter clears and
                ' disables it, and an empty code disables it too. The length test keeps Substring
                ' from throwing on an empty code.
                If Me.JobLayoutEdited.LayoutCodeName.Length <> 0 Then
                    If Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "A" Or Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "M" Then
                        Select Case Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1)

                            Case "A"
                                cmbAPNCode.EditValue = ""
                                cmbAPNCode.Enabled = True
                                cmbAPNCode.Properties.ReadOnly = False

                            Case "M"
                                cmbAPNCode.EditValue = "RI"
                                cmbAPNCode.Enabled = True
                                cmbAPNCode.Properties.ReadOnly = True

                        End Select
                    Else
                        cmbAPNCode.EditValue = ""
                        cmbAPNCode.Properties.ReadOnly = False
                        cmbAPNCode.Enabled = False
                    End If
                Else
                    cmbAPNCode.EditValue = ""
                    cmbAPNCode.Enabled = False
                End If

                If Me.JobLayoutEdited.AdvancedReportItemStamp <> "" Then
                    cbtViewAdvancedReport.Enabled = True
                Else
                    cbtViewAdvancedReport.Enabled = False
                End If
                cmbPeriod.Properties.ReadOnly = False

                ' Spin editors follow the period: only the hours pair for "Hours", only the date
                ' spin for any other period, and none when the period is empty.
                Select Case cmbPeriod.Text
                    Case ""
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                    Case "Hours"
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = False
                        spinRunHoursAlert.Properties.ReadOnly = False
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = False
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                End Select

            ' Department and type start locked and are unlocked below only through
            ' GetAccessGranted. Unlike New mode, an "A" layout keeps its current APN code here
            ' instead of having it cleared.
            Case "Edit"

                txtJobLayoutTitle.Properties.ReadOnly = False
                cmbDepartment.Properties.ReadOnly = True
                cmbJobLayoutType.Properties.ReadOnly = True
                cmbAdvancedReportTitle.Properties.ReadOnly = False
                cmbIncharged.Properties.ReadOnly = False
                txtDescription.Properties.ReadOnly = False
                If Me.JobLayoutEdited.LayoutCodeName.Length <> 0 Then
                    If Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "A" Or Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "M" Then
                        Select Case Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1)

                            Case "A"
                                cmbAPNCode.Enabled = True
                                cmbAPNCode.Properties.ReadOnly = False

                            Case "M"
                                cmbAPNCode.EditValue = "RI"
                                cmbAPNCode.Enabled = True
                                cmbAPNCode.Properties.ReadOnly = True

                        End Select
                    Else
                        cmbAPNCode.EditValue = ""
                        cmbAPNCode.Properties.ReadOnly = False
                        cmbAPNCode.Enabled = False
                    End If
                Else
                    cmbAPNCode.EditValue = ""
                    cmbAPNCode.Enabled = False
                End If

                If Me.JobLayoutEdited.AdvancedReportItemStamp <> "" Then
                    cbtViewAdvancedReport.Enabled = True
                Else
                    cbtViewAdvancedReport.Enabled = False
                End If
                cmbPeriod.Properties.ReadOnly = False

                Select Case cmbPeriod.Text
                    Case ""
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                    Case "Hours"
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = False
                        spinRunHoursAlert.Properties.ReadOnly = False
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = False
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                End Select

                '-check group accesses
                If cmbDepartment.Properties.ReadOnly = True Then
                    ' Each field becomes writable when GetAccessGranted returns True for this
                    ' control name under "dlgJobLayoutNewEdit", checked with the access level of
                    ' the User held by frmZALVINIA.ZALVINIA and its vessels connection string.
                    cmbDepartment.Properties.ReadOnly = Not GetAccessGranted("dlgJobLayoutNewEdit", "cmbDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If cmbJobLayoutType.Properties.ReadOnly = True Then
                    cmbJobLayoutType.Properties.ReadOnly = Not GetAccessGranted("dlgJobLayoutNewEdit", "cmbJobLayoutType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    ' With the type unlocked, the first letter of the code can change, so the
                    ' New-mode APN rules apply in full, including clearing an "A" layout's code.
                    If cmbJobLayoutType.Properties.ReadOnly = False Then

                        If Me.JobLayoutEdited.LayoutCodeName.Length <> 0 Then
                            If Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "A" Or Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "M" Then
                                Select Case Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1)

                                    Case "A"
                                        cmbAPNCode.EditValue = ""
                                        cmbAPNCode.Enabled = True
                                        cmbAPNCode.Properties.ReadOnly = False

                                    Case "M"
                                        cmbAPNCode.EditValue = "RI"
                                        cmbAPNCode.Enabled = True
                                        cmbAPNCode.Properties.ReadOnly = True

                                End Select
                            Else
                                cmbAPNCode.EditValue = ""
                                cmbAPNCode.Properties.ReadOnly = False
                                cmbAPNCode.Enabled = False
                            End If
                        Else
                            cmbAPNCode.EditValue = ""
                            cmbAPNCode.Enabled = False
                        End If

                    Else
                        ' The type stays locked, so the APN value set above is kept. "A" stays
                        ' enabled, "M" stays read-only, and other letters disable the field. An
                        ' empty code skips this block.
                        If Me.JobLayoutEdited.LayoutCodeName.Length > 0 Then
                            If Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "A" Or Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "M" Then
                                Select Case Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1)

                                    Case "A"
                                        cmbAPNCode.Enabled = True

                                    Case "M"
                                        cmbAPNCode.Properties.ReadOnly = True

                                End Select
                            Else
                                cmbAPNCode.Enabled = False
                            End If
                        End If
                    End If
                End If

            ' Every editor is read-only here. The APN field stays visible but read-only for "A"
            ' and "M" layouts and is disabled otherwise. cbtViewAdvancedReport can still be
            ' enabled when a report stamp is set.
            Case "View"

                txtJobLayoutTitle.Properties.ReadOnly = True
                cmbDepartment.Properties.ReadOnly = True
                cmbJobLayoutType.Properties.ReadOnly = True
                cmbAdvancedReportTitle.Properties.ReadOnly = True
                cmbIncharged.Properties.ReadOnly = True
                txtDescription.Properties.ReadOnly = True
                If Me.JobLayoutEdited.LayoutCodeName.Length > 0 Then
                    If Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "A" Or Me.JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "M" Then

                        cmbAPNCode.Properties.ReadOnly = True

                    Else
                        cmbAPNCode.Enabled = False
                    End If
                Else
                    cmbAPNCode.Enabled = False
                End If

                If Me.JobLayoutEdited.AdvancedReportItemStamp <> "" Then
                    cbtViewAdvancedReport.Enabled = True
                Else
                    cbtViewAdvancedReport.Enabled = False
                End If
                ' All three spins are locked whatever the period, while the group-box state set
                ' above still follows the period.
                cmbPeriod.Properties.ReadOnly = True

                Select Case cmbPeriod.Text
                    Case ""
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                    Case "Hours"
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Automation and Megatest layouts are numbered in the range 0–999 and every other type in
    ''' 1000–9999. SetJobLayoutNumberByJobTypeName sets LayoutCodeName, which is then shown in the
    ''' label. The APN error is cleared because procSetUpButtons then rebuilds the APN field from
    ''' the new code.
    ''' </summary>
    Private Sub cmbJobLayoutType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbJobLayoutType.SelectedIndexChanged
        If flagLoadingData = False Then
            Select Case cmbJobLayoutType.Text
                Case "Automation"
                    Me.JobLayoutEdited.SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 0, 999)
                Case "Megatest"
                    Me.JobLayoutEdited.SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 0, 999)
                Case Else
                    Me.JobLayoutEdited.SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 1000, 9999)
            End Select
            txtlblJobLayoutNumber.Text = Me.JobLayoutEdited.LayoutCodeName

            ' "-" is the text shown for an unknown type letter, so selecting it gets the same
            ' message that cmbJobLayoutType_Validating would set.
            If cmbJobLayoutType.Text = "-" Then
                provErrEntry.SetError(cmbJobLayoutType, "Improper job type !")
            Else
                provErrEntry.SetError(cmbJobLayoutType, "")
            End If
            provErrEntry.SetError(cmbAPNCode, "")

            procSetUpButtons()
        End If
    End Sub

    Private Sub cmbPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPeriod.SelectedIndexChanged
        If flagLoadingData = False Then

            If cmbPeriod.Text = "" Then
                provErrEntry.SetError(cmbPeriod, "Empty field not alowed !")
            Else
                provErrEntry.SetError(cmbPeriod, "")
                ' A non-empty choice is stored as its first letter, so "Months" becomes "M", the
                ' letter procGetJobLayoutData reads back. An empty choice only sets the error and
                ' leaves PeriodType as it was.
                Me.JobLayoutEdited.PeriodType = cmbPeriod.Text.Substring(0, 1)
            End If

            Select Case cmbPeriod.Text
                Case "Hours"
                    lblPeriodTypeDate.Text = "-"
                Case "Days"
                    lblPeriodTypeDate.Text = "days"
                Case "Weeks"
                    lblPeriodTypeDate.Text = "weeks"
                Case "Months"
                    lblPeriodTypeDate.Text = "months"
                Case "Years"
                    lblPeriodTypeDate.Text = "years"
                Case Else
                    lblPeriodTypeDate.Text = "-"
            End Select

            ' Switches the group boxes and spin editors over to the new period.
            procSetUpButtons()

        End If
    End Sub

    ''' <summary>
    ''' Gives the same empty-field check as cmbEmpty_Validating as soon as the choice changes, so
    ''' picking the blank first entry shows the error without leaving the field. Nothing is written
    ''' to JobLayoutEdited here.
    ''' </summary>
    Private Sub cmbIncharged_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIncharged.SelectedIndexChanged
        If flagLoadingData = False Then

            If cmbIncharged.Text = "" Then
                provErrEntry.SetError(cmbIncharged, "Empty field not alowed !")
            Else
                provErrEntry.SetError(cmbIncharged, "")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reads the message the validators left on provErrEntry for one control. A non-empty message
    ''' is shown appended directly to "Improper data entry !", for example "Improper data entry
    ''' !Empty field not alowed !". Focus then moves to that control and True is returned. A control
    ''' with no error gives False and shows nothing.
    ''' </summary>
    Public Function funIsInvalidField(ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' cancel_event is a ByVal Boolean, so setting it True only steers the branch below and never
    ''' reaches the caller's e.Cancel. The visible effect is the error icon on provErrEntry, and
    ''' focus can still leave the editor. Empty text sets the message; any text clears it.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(myTextBox As DevExpress.XtraEditors.TextEdit, cancel_event As Boolean)

        If myTextBox.Text.Length = 0 Then cancel_event = True

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")

        Else
            provErrEntry.SetError(myTextBox, "")

        End If
    End Sub

    ''' <summary>
    ''' Same empty-text rule for the memo editor behind txtDescription.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(myTextBox As DevExpress.XtraEditors.MemoEdit, cancel_event As Boolean)

        If myTextBox.Text.Length = 0 Then cancel_event = True

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")

        Else
            provErrEntry.SetError(myTextBox, "")

        End If
    End Sub

    ''' <summary>
    ''' Same empty-text rule for plain combo boxes.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(myCmb As DevExpress.XtraEditors.ComboBoxEdit, cancel_event As Boolean)

        If myCmb.Text.Length = 0 Then cancel_event = True

        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")

        Else
            provErrEntry.SetError(myCmb, "")

        End If
    End Sub
    ''' <summary>
    ''' Same empty-text rule for a lookup editor. It tests the displayed Text, not EditValue.
    ''' </summary>
    Private Sub procValidateLoopNoEmptyDX(myCmb As DevExpress.XtraEditors.LookUpEdit, cancel_event As Boolean)

        If myCmb.Text.Length = 0 Then cancel_event = True

        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")

        Else
            provErrEntry.SetError(myCmb, "")

        End If
    End Sub

    ''' <summary>
    ''' Flags an exact match with a forbidden entry rather than emptiness. Any other text, an empty
    ''' one included, clears the error.
    ''' </summary>
    Private Sub procValidateCmbNoContentDX(myCmb As DevExpress.XtraEditors.ComboBoxEdit, Content As String, cancel_event As Boolean)

        If myCmb.Text = Content Then cancel_event = True

        If cancel_event Then
            provErrEntry.SetError(myCmb, "Improper selection !")

        Else
            provErrEntry.SetError(myCmb, "")

        End If
    End Sub

    ''' <summary>
    ''' Both bounds count as allowed. With a range of 1 to 99, values 1 and 99 pass while 0 and 100
    ''' get the message.
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(mySpin As DevExpress.XtraEditors.SpinEdit, cancel_event As Boolean)

        If mySpin.Value < mySpin.Properties.MinValue Or mySpin.Value > mySpin.Properties.MaxValue Then cancel_event = True

        If cancel_event Then
            provErrEntry.SetError(mySpin, "Value out of range !")

        Else
            provErrEntry.SetError(mySpin, "")

        End If
    End Sub

    Private Sub txtJobLayoutTitle_Validating(sender As Object, e As CancelEventArgs) Handles txtJobLayoutTitle.Validating
        Dim myobject As DevExpress.XtraEditors.TextEdit = sender

        procValidateTxtNoEmptyDX(myobject, e.Cancel)

    End Sub

    ''' <summary>
    ''' One handler serves the three combo boxes that must not be left empty.
    ''' </summary>
    Private Sub cmbEmpty_Validating(sender As Object, e As CancelEventArgs) Handles cmbDepartment.Validating, cmbIncharged.Validating, cmbPeriod.Validating
        Dim myobject As DevExpress.XtraEditors.ComboBoxEdit = sender

        procValidateCmbNoEmptyDX(myobject, e.Cancel)
    End Sub

    ''' <summary>
    ''' Only "-" is refused, the text procGetJobLayoutData shows for an unknown type letter.
    ''' </summary>
    Private Sub cmbJobLayoutType_Validating(sender As Object, e As CancelEventArgs) Handles cmbJobLayoutType.Validating
        Dim myobject As DevExpress.XtraEditors.ComboBoxEdit = sender

        procValidateCmbNoContentDX(myobject, "-", e.Cancel)
    End Sub

    ''' <summary>
    ''' A disabled APN field cannot take focus, so this check does not run for it.
    ''' </summary>
    Private Sub cmbAPNCode_Validating(sender As Object, e As CancelEventArgs) Handles cmbAPNCode.Validating
        Dim myobject As DevExpress.XtraEditors.LookUpEdit = sender

        procValidateLoopNoEmptyDX(myobject, e.Cancel)
    End Sub

    Private Sub txtDescription_Validating(sender As Object, e As CancelEventArgs) Handles txtDescription.Validating
        Dim myobject As DevExpress.XtraEditors.MemoEdit = sender

        procValidateMemoNoEmptyDX(myobject, e.Cancel)
    End Sub


    ''' <summary>
    ''' Validating only marks the error; the TextChanged handlers below apply the same range live
    ''' while the user types.
    ''' </summary>
    Private Sub spinPeriodDate_Validating(sender As Object, e As CancelEventArgs) Handles spinPeriodDate.Validating
        Dim myobject As DevExpress.XtraEditors.SpinEdit = sender

        procValidateSpinInRangeDX(myobject, e.Cancel)
    End Sub
    Private Sub spinPeriodHours_Validating(sender As Object, e As CancelEventArgs) Handles spinPeriodHours.Validating
        Dim myobject As DevExpress.XtraEditors.SpinEdit = sender

        procValidateSpinInRangeDX(myobject, e.Cancel)
    End Sub

    Private Sub spinRunHoursAlert_Validating(sender As Object, e As CancelEventArgs) Handles spinRunHoursAlert.Validating
        Dim myobject As DevExpress.XtraEditors.SpinEdit = sender

        procValidateSpinInRangeDX(myobject, e.Cancel)
    End Sub

    ''' <summary>
    ''' Live range check on each text change once loading is over, with the same inclusive bounds as
    ''' procValidateSpinInRangeDX, so the icon appears before focus leaves.
    ''' </summary>
    Private Sub spinPeriodDate_TextChanged(sender As Object, e As EventArgs) Handles spinPeriodDate.TextChanged
        If flagLoadingData = False Then
            If spinPeriodDate.Value >= spinPeriodDate.Properties.MinValue And spinPeriodDate.Value <= spinPeriodDate.Properties.MaxValue Then
                provErrEntry.SetError(spinPeriodDate, "")
            Else
                provErrEntry.SetError(spinPeriodDate, "Value out of range!")
            End If
        End If
    End Sub

    Private Sub spinPeriodHours_TextChanged(sender As Object, e As EventArgs) Handles spinPeriodHours.TextChanged
        If flagLoadingData = False Then
            If spinPeriodHours.Value >= spinPeriodHours.Properties.MinValue And spinPeriodHours.Value <= spinPeriodHours.Properties.MaxValue Then
                provErrEntry.SetError(spinPeriodHours, "")
            Else
                provErrEntry.SetError(spinPeriodHours, "Value out of range!")
            End If
        End If
    End Sub

    Private Sub spinRunHoursAlert_TextChanged(sender As Object, e As EventArgs) Handles spinRunHoursAlert.TextChanged
        If flagLoadingData = False Then
            If spinRunHoursAlert.Value >= spinRunHoursAlert.Properties.MinValue And spinRunHoursAlert.Value <= spinRunHoursAlert.Properties.MaxValue Then
                provErrEntry.SetError(spinRunHoursAlert, "")
            Else
                provErrEntry.SetError(spinRunHoursAlert, "Value out of range!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' ManageFrame is asked first, with a key built from "ADVRDLG" and the vessel's ItemStamp. A
    ''' window opens only when it returns True.
    ''' </summary>
    Private Sub cbtViewAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtViewAdvancedReport.Click

        '-chceck if can open more windows
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADVRDLG" & Me.Vessel.ItemStamp, 2, "View") = True Then

            ' This local hides the field of the same name, so the field is left untouched. The
            ' report is loaded from the stamp saved on JobLayoutEdited, not from the lookup text.
            Dim AdvancedReportEdited As New clsMAAdvancedReport(Me.Vessel.DatabaseConnectionString)
            AdvancedReportEdited.LoadByItemStamp(Me.JobLayoutEdited.AdvancedReportItemStamp)

            ' Opened modeless in View mode with this form as owner, and "JobLayoutNewEdit" passed
            ' as the opener name.
            Dim pop As New dlgAdvancedReportNewEdit(AdvancedReportEdited, Me.Vessel, "View", "JobLayoutNewEdit")
            pop.Show(Me)

        Else

            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' bContinue is never set False, so any operation reporting progress through this callback runs
    ''' to the end. The length and progress arguments are ignored.
    ''' </summary>
    Private Function zipprogress(ByVal iFileLength As Long, ByVal iSoFar As Long, ByVal pUserData As Object) As Boolean

        Dim bContinue As Boolean = True

        ' Return True to continue - On return of False the action will be aborted.
        Return bContinue
    End Function

    ''' <summary>
    ''' Drops the first OmitLeftCharsNumber characters. For "ABCDE", a count of 2 gives "CDE", 5
    ''' gives "", and 6 gives the text "Err" instead of throwing. A negative count passes the first
    ''' test and makes Substring throw.
    ''' </summary>
    Private Function LeftTrimString(StringToTrim As String, OmitLeftCharsNumber As Integer) As String
        Dim StringLength As Integer

        StringLength = StringToTrim.Length
        If StringLength > OmitLeftCharsNumber Then

            Return StringToTrim.Substring(OmitLeftCharsNumber, StringToTrim.Length - OmitLeftCharsNumber)

        ElseIf StringLength = OmitLeftCharsNumber Then

            Return ""

        ElseIf StringLength < OmitLeftCharsNumber Then

            Return "Err"
        End If
    End Function

    ''' <summary>
    ''' Drops characters from the end. For "ABCDE", a count of 2 gives "ABC", 5 gives "", and 6
    ''' gives "Err". A negative count asks Substring for more characters than exist, so it throws.
    ''' </summary>
    Private Function RightTrimString(StringToTrim As String, OmitRightCharsNumber As Integer) As String
        Dim StringLength As Integer

        StringLength = StringToTrim.Length
        If StringLength > OmitRightCharsNumber Then

            Return StringToTrim.Substring(0, StringToTrim.Length - OmitRightCharsNumber)

        ElseIf StringLength = OmitRightCharsNumber Then

            Return ""

        ElseIf StringLength < OmitRightCharsNumber Then

            Return "Err"
        End If
    End Function

    ''' <summary>
    ''' Keeps at most RemainLeftCharsNumber leading characters, so "ABCDE" with 2 gives "AB". A
    ''' count equal to or above the length returns the whole string, so there is no "Err" case. A
    ''' negative count makes Substring throw.
    ''' </summary>
    Private Function LeftRemainString(StringToTrim As String, RemainLeftCharsNumber As Integer) As String
        Dim StringLength As Integer

        StringLength = StringToTrim.Length
        If StringLength > RemainLeftCharsNumber Then

            Return StringToTrim.Substring(0, RemainLeftCharsNumber)

        ElseIf StringLength <= RemainLeftCharsNumber Then

            Return StringToTrim
        End If
    End Function

    ''' <summary>
    ''' Convert.ToString turns a cleared lookup (Nothing) into an empty string, which then disables
    ''' cbtViewAdvancedReport in procSetUpButtons. GetAdvancedReportDataByItemStamp runs only after
    ''' the new stamp is stored on JobLayoutEdited.
    ''' </summary>
    Private Sub cmbAdvancedReportTitle_EditValueChanged(sender As Object, e As EventArgs) Handles cmbAdvancedReportTitle.EditValueChanged
        If flagLoadingData = False Then

            Me.JobLayoutEdited.AdvancedReportItemStamp = Convert.ToString(cmbAdvancedReportTitle.EditValue)
            Me.JobLayoutEdited.GetAdvancedReportDataByItemStamp()

            procSetUpButtons()

        End If
    End Sub

End Class
