' Runs the dialog that creates, edits or shows a vessel's job layout. The constructor stores the
' layout object, the vessel, the open mode ("New", "Edit" or "View") and the name of the opener.
' Load sizes the fonts, fills the combo lists from the databases, then calls procGetJobLayoutData
' and procSetUpButtons. cbtOK_Click validates the controls, copies their values into
' JobLayoutEdited, saves it and refreshes the opener. flagCanClose is shared by cbtOK_Click,
' FormClosing and FormClosed, and decides whether the splash is shown on closing.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid.Columns


Partial Public Class dlgJobLayoutNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' True from the start of the constructor until the last step of Load, so it marks the whole
    ''' time the controls are being built and filled.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' When True, cbtOK_Click also writes AdvancedReportEdited and TrendsEdited after a successful
    ''' save. It starts False and nothing in this file sets it.
    ''' </summary>
    Private flagIsLayoutFromFile As Boolean = False
    ''' <summary>
    ''' cbtOK_Click sets this True after a save or in View mode, and False when validation fails.
    ''' FormClosing reads it to choose whether to show the splash, and FormClosed overwrites it with
    ''' the result of ManageFrame.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' cbtOK_Click matches this against "JobLayoutsManager" and "JobNewEdit" and then casts Owner
    ''' to frmLayoutsManager or dlgJobNewEdit, so the owner must be of that type.
    ''' </summary>
    Public flagOpenFrom As String = ""


    ''' <summary>
    ''' The layout object passed in is the one cbtOK_Click fills and saves, so the caller's object
    ''' holds the edits. Vessel must not be Nothing, because its connection strings and VesselStatus
    ''' are read at once.
    ''' </summary>
    Public Sub New(ByRef relJobLayoutEdited As clsMAJobLayout, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)

        ' This call is required by the Windows Form Designer.
        flagLoadingData = True

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False

        Vessel = relVessel
        JobLayoutEdited = relJobLayoutEdited
        ' Both start out empty and are written only from cbtOK_Click, when flagIsLayoutFromFile is
        ' True.
        AdvancedReportEdited = New clsMAAdvancedReport(Vessel.DatabaseConnectionString)
        TrendsEdited = New clsMATrendsList

        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        ' The spell checker culture follows the database language, pl-PL for "Polish" and en-US
        ' for "English". Any other value leaves SpellCheckerPOL.Culture as the designer set it.
        Dim currentCulture As Globalization.CultureInfo
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                currentCulture = New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = currentCulture

            Case "English"

                currentCulture = New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = currentCulture

        End Select

    End Sub

    Private Sub dlgJobLayoutNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' At exactly 96 DPI the fonts keep their size and only the layout number label is made
        ' bold. At any other DPI each listed font is scaled by 100/DpiX. For example, at 120 DPI a
        ' 9-point font becomes 9*100/120 = 7.5 points.
        Dim formGraphics As Graphics = CreateGraphics()
        If formGraphics.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            txtlblJobLayoutNumber.Font = New Font(txtlblJobLayoutNumber.Font.FontFamily, txtlblJobLayoutNumber.Font.Size, FontStyle.Bold)
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / formGraphics.DpiX)
            ' The header and the layout number label rebuild their fonts with FontStyle.Bold, so
            ' they stay bold after scaling. The other controls get the regular style.
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)

            cbtJobLayoutLog.Font = New Font(cbtJobLayoutLog.Font.FontFamily, cbtJobLayoutLog.Font.Size * 100 / formGraphics.DpiX)
            cbtLoadLayout.Font = New Font(cbtLoadLayout.Font.FontFamily, cbtLoadLayout.Font.Size * 100 / formGraphics.DpiX)
            cbtSaveLayout.Font = New Font(cbtSaveLayout.Font.FontFamily, cbtSaveLayout.Font.Size * 100 / formGraphics.DpiX)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / formGraphics.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / formGraphics.DpiX)
            txtJobLayoutTitle.Font = New Font(txtJobLayoutTitle.Font.FontFamily, txtJobLayoutTitle.Font.Size * 100 / formGraphics.DpiX)
            cmbAdvancedReportTitle.Font = New Font(cmbAdvancedReportTitle.Font.FontFamily, cmbAdvancedReportTitle.Font.Size * 100 / formGraphics.DpiX)
            txtDescription.Font = New Font(txtDescription.Font.FontFamily, txtDescription.Font.Size * 100 / formGraphics.DpiX)
            txtlblJobLayoutNumber.Font = New Font(txtlblJobLayoutNumber.Font.FontFamily, txtlblJobLayoutNumber.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)
            cmbJobLayoutType.Font = New Font(cmbJobLayoutType.Font.FontFamily, cmbJobLayoutType.Font.Size * 100 / formGraphics.DpiX)
            cmbDepartment.Font = New Font(cmbDepartment.Font.FontFamily, cmbDepartment.Font.Size * 100 / formGraphics.DpiX)
            cmbIncharged.Font = New Font(cmbIncharged.Font.FontFamily, cmbIncharged.Font.Size * 100 / formGraphics.DpiX)
            cmbAPNCode.Font = New Font(cmbAPNCode.Font.FontFamily, cmbAPNCode.Font.Size * 100 / formGraphics.DpiX)
            cmbPeriod.Font = New Font(cmbPeriod.Font.FontFamily, cmbPeriod.Font.Size * 100 / formGraphics.DpiX)
            spinPeriodDate.Font = New Font(spinPeriodDate.Font.FontFamily, spinPeriodDate.Font.Size * 100 / formGraphics.DpiX)
            spinPeriodHours.Font = New Font(spinPeriodHours.Font.FontFamily, spinPeriodHours.Font.Size * 100 / formGraphics.DpiX)
            spinRunHoursAlert.Font = New Font(spinRunHoursAlert.Font.FontFamily, spinRunHoursAlert.Font.Size * 100 / formGraphics.DpiX)

            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog

        End If
        ' The Graphics object from CreateGraphics is only needed for DpiX, so it is disposed as
        ' soon as the fonts are set.
        formGraphics.Dispose()

        'przywrócenie ustawień rozmiaru
        GetFormSize(Me, True)

        ' The four lists are filled before procGetJobLayoutData and procSetUpButtons run, so their
        ' items are in place by the time the layout's data is loaded.
        procReloadCmbPositions()
        procReloadCmbDepartments()
        procReloadCmbAdvancedReportsTitles()
        procReloadCmbAPNCodes()


        procGetJobLayoutData()
        procSetUpButtons()

        ' Cleared only after all the loading steps return. If one of them throws, the flag stays
        ' True.
        flagLoadingData = False


    End Sub
    ''' <summary>
    ''' Whenever this dialog loses focus, the main window frmZALVINIA is repainted.
    ''' </summary>
    Private Sub dlgJobLayoutNewEdit_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate

        frmZALVINIA.Refresh()

    End Sub

    ''' <summary>
    ''' The size is saved first. Then the frame registered as "JLAYDLG" plus the vessel's ItemStamp
    ''' is released through ManageFrame, so each vessel's layout dialog has its own slot.
    ''' </summary>
    Private Sub dlgJobLayoutNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        'zapamiętanie ustawień rozmiaru
        SaveFormSize(Me, Nothing)

        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "JLAYDLG" & Vessel.ItemStamp, 1, flagOpenMode)

    End Sub

    ''' <summary>
    ''' In View mode nothing happens here. Otherwise e.Cancel is always False, so closing is never
    ''' blocked. Cancel reaches this with flagCanClose False, so it is only set True. A save in
    ''' cbtOK_Click reaches it with True, so SplashUpdated is shown modally first.
    ''' </summary>
    Private Sub dlgJobLayoutNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        If Not flagOpenMode = "View" Then

            If Not flagCanClose Then
                flagCanClose = True
                e.Cancel = False
            Else

                SplashUpdated.ShowDialog(Me)

                e.Cancel = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' HelpFilesViewer chooses between the built-in frmHelp window and the system web browser.
    ''' HelpLanguage chooses the English or the POL page. With any other language the built-in
    ''' viewer opens without a HelpFile and the browser branch starts nothing.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                Dim frmHelpInstance As frmHelp
                ' ManageFrame limits the Help window to one instance. A False result means it
                ' cannot be opened, and the message says so.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                    frmHelpInstance = New frmHelp
                    frmHelpInstance.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelpInstance.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' In the built-in viewer, an "On-line" setting falls back to "Local
                            ' server" when the connection test fails. The browser branch below
                            ' does no such test.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                frmHelpInstance.HelpFilesLocation = "Local server"
                            Else
                                frmHelpInstance.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelpInstance.HelpFile = "9080_JobLayoutsNewEditDelete.html"
                                Case "Polish"
                                    frmHelpInstance.HelpFile = "9080_JobLayoutsNewEditDeletePOL.html"
                            End Select

                        Case "Local server"
                            frmHelpInstance.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelpInstance.HelpFile = "9080_JobLayoutsNewEditDelete.html"
                                Case "Polish"
                                    frmHelpInstance.HelpFile = "9080_JobLayoutsNewEditDeletePOL.html"
                            End Select
                    End Select
                    frmHelpInstance.Show()

                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                End If

            Case "Web browser"


                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9080_JobLayoutsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9080_JobLayoutsNewEditDeletePOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9080_JobLayoutsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9080_JobLayoutsNewEditDeletePOL.html")
                        End Select
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Close leaves flagCanClose as it is, normally False, so FormClosing closes without the
    ''' splash.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click

        Close()

    End Sub
    ''' <summary>
    ''' In View mode only the close path runs. Otherwise the controls are validated and copied into
    ''' JobLayoutEdited, and the layout is saved with UpdateNew or UpdateEdit. On success the
    ''' optional report and trends are written, linked jobs are re-saved after an edit, the opener
    ''' is refreshed and the dialog closes. A failed validation or save keeps it open.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        Dim flagUpdated As Boolean = True
        Dim Result As Integer = 0

        If Not flagOpenMode = "View" Then

            If funValidateControls() Then

                'załadowanie wszystkich danych do obiektu
                With JobLayoutEdited

                    ' Only a new layout gets a number. "Automation" and "Megatest" draw from the
                    ' range 0–999 and every other type from 1000–9999. An edited layout keeps its
                    ' number.
                    If flagOpenMode = "New" Then
                        Select Case cmbJobLayoutType.Text
                            Case "Automation"
                                .SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 0, 999)
                            Case "Megatest"
                                .SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 0, 999)
                            Case Else
                                .SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 1000, 9999)

                        End Select

                    End If
                    .LayoutTitle = txtJobLayoutTitle.Text
                    .Department = cmbDepartment.Text
                    .Incharged = cmbIncharged.Text

                    .APNCode = cmbAPNCode.Text

                    .GetAdvancedReportDataByItemStamp()

                    .Description = txtDescription.Text

                    ' Length is used as a condition, so any non-empty text counts as True.
                    ' PeriodType becomes the first letter, for example "Hours" gives "H". With an
                    ' empty period, PeriodType keeps its old value.
                    If cmbPeriod.Text.Length Then
                        .PeriodType = cmbPeriod.Text.Substring(0, 1)
                    End If

                    ' The "New" and "Edit" branches are the same. With "Hours", Period and
                    ' RunHoursAlert come from the hour spins. Any other period takes Period from
                    ' spinPeriodDate and leaves RunHoursAlert unchanged. Convert.ToInt32 on the
                    ' Decimal spin values rounds half to even, so 2.5 becomes 2.
                    Select Case flagOpenMode
                        Case "New"

                            Select Case cmbPeriod.Text
                                Case "Hours"
                                    .Period = Convert.ToInt32(spinPeriodHours.Value)
                                    .RunHoursAlert = Convert.ToInt32(spinRunHoursAlert.Value)
                                Case Else
                                    .Period = Convert.ToInt32(spinPeriodDate.Value)
                            End Select

                        Case "Edit"
                            Select Case cmbPeriod.Text
                                Case "Hours"
                                    .Period = Convert.ToInt32(spinPeriodHours.Value)
                                    .RunHoursAlert = Convert.ToInt32(spinRunHoursAlert.Value)
                                Case Else
                                    .Period = Convert.ToInt32(spinPeriodDate.Value)
                            End Select

                    End Select


                    ' When the window is checked, the type text maps to a single letter. Text that
                    ' matches no case leaves DueWindowType unchanged. When it is unchecked, the
                    ' type is cleared and the value reset to 1.
                    Select Case chkIsDueWindow.Checked
                        Case True
                            .IsDueWindow = chkIsDueWindow.Checked
                            Select Case cmbDueWindowType.Text
                                Case ""
                                    .DueWindowType = ""
                                Case "Hours"
                                    .DueWindowType = "H"
                                Case "Days"
                                    .DueWindowType = "D"
                                Case "Weeks"
                                    .DueWindowType = "W"
                                Case "Months"
                                    .DueWindowType = "M"
                                Case "Years"
                                    .DueWindowType = "Y"
                            End Select
                            .DueWindowValue = Convert.ToInt32(spinDueWindow.Value)

                        Case False
                            .IsDueWindow = False
                            .DueWindowType = ""
                            .DueWindowValue = 1

                    End Select
                    Select Case flagOpenMode
                        Case "New"
                            ' A Result of 1 is success. Any other value for a new layout is
                            ' reported as a code number that already exists.
                            Result = .UpdateNew(False, "")
                            ' The advanced report and trends are written only when the layout was
                            ' read from a file and saved. The report is written only when the layout points
                            ' to one.
                            If flagIsLayoutFromFile AndAlso Result = 1 Then
                                If .AdvancedReportItemStamp <> "" Then
                                    AdvancedReportEdited.UpdateNew(False, "")
                                End If
                                ' Count is used as a condition, so the loop runs only for a
                                ' non-empty list. Report and trends always go through UpdateNew,
                                ' in Edit mode too.
                                If TrendsEdited.Count Then
                                    For i = 0 To TrendsEdited.Count - 1
                                        TrendsEdited(i).UpdateNew(False, "")
                                    Next
                                End If
                            End If

                            If Result <> 1 Then
                                XtraMessageBox.Show("Job layout not added. Code number already exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                ' Exit Sub skips setting flagCanClose and Close, so the user can
                                ' change the type or data and press OK again.
                                Exit Sub
                            Else
                                ' "ComponentsManager" and "EngineReport" need nothing here. For
                                ' "JobLayoutsManager", the new ItemStamp is stored as the grid's
                                ' selected key in the "JOBLAY" frame and passed to RefreshData, so
                                ' the manager can select the new row. For "JobNewEdit", the owner
                                ' receives the layout's code name.
                                Select Case flagOpenFrom
                                    Case "ComponentsManager"

                                    Case "JobLayoutsManager"
                                        frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).ItemSelectedKeys("gridJobLayouts").ItemKey = .ItemStamp
                                        CType(Me.Owner, frmLayoutsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).ItemSelectedKeys("gridJobLayouts").ItemKey, flagOpenMode)
                                    Case "EngineReport"

                                    Case "JobNewEdit"
                                        CType(Me.Owner, dlgJobNewEdit).GetLayoutData(JobLayoutEdited.LayoutCodeName)
                                End Select
                            End If
                        Case "Edit"
                            Result = .UpdateEdit(False, "")
                            If flagIsLayoutFromFile AndAlso Result = 1 Then
                                If .AdvancedReportItemStamp <> "" Then
                                    AdvancedReportEdited.UpdateNew(False, "")
                                End If
                                If TrendsEdited.Count Then
                                    For i = 0 To TrendsEdited.Count - 1
                                        TrendsEdited(i).UpdateNew(False, "")
                                    Next
                                End If
                            End If

                            If Result <> 1 Then
                                XtraMessageBox.Show("Job not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                Exit Sub
                            Else

                                ' Every job loaded for this layout's ItemStamp gets
                                ' SetDueDatesHours(False) and is then saved, so the changed layout
                                ' values reach the jobs already made from it.
                                Dim loadedJobs As New clsMAJobList(.ItemStamp, True, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
                                For i = 0 To loadedJobs.Count - 1
                                    loadedJobs(i).SetDueDatesHours(False)
                                    loadedJobs(i).UpdateEdit(False, "", False, False, False)
                                Next

                                Select Case flagOpenFrom
                                    Case "ComponentsManager"

                                    Case "JobLayoutsManager"
                                        frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).ItemSelectedKeys("gridJobLayouts").ItemKey = .ItemStamp
                                        CType(Me.Owner, frmLayoutsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("JOBLAY" & Vessel.ItemStamp).ItemSelectedKeys("gridJobLayouts").ItemKey, flagOpenMode)
                                    Case "EngineReport"

                                    ' After an edit, a "JobNewEdit" opener is not refreshed,
                                    ' unlike after a new layout.
                                    Case "JobNewEdit"
                                End Select

                            End If
                    End Select
                End With

                ' Setting this before Close sends FormClosing down the branch that shows
                ' SplashUpdated.
                flagCanClose = True
                Close()

            Else
                ' The dialog stays open after failed validation.
                flagCanClose = False
                Exit Sub
            End If
        Else
            ' In View mode FormClosing does nothing, so this only records that closing was
            ' allowed.
            flagCanClose = True
            Close()
        End If

    End Sub

    ''' <summary>
    ''' The APN code combo is bound to a code list built from the vessels database connection.
    ''' </summary>
    Private Sub procReloadCmbAPNCodes()

        Dim MAAutomationCodeList As New clsMAAutomationCodeList(Vessel.VesselsConnectionString)

        cmbAPNCode.Properties.DataSource = MAAutomationCodeList

    End Sub
    ''' <summary>
    ''' With an empty vessels connection string the list is left as it is. The column read follows
    ''' DBLanguage. With any other language the query text stays empty, ExecuteReader fails, and the
    ''' error is caught and shown.
    ''' </summary>
    Private Sub procReloadCmbPositions()

        If Not Vessel.VesselsConnectionString = "" Then

            Dim VesselsDatabaseConnection As String
            VesselsDatabaseConnection = Vessel.VesselsConnectionString
            Dim VesselsDatabaseConnector As New SqlClient.SqlConnection(VesselsDatabaseConnection)
            Dim SqlQueryString As String = ""

            Select Case Vessel.VesselStatus.DBLanguage
                Case "Polish"
                    SqlQueryString = "SELECT PositionPolish FROM Positions " & _
                                      "ORDER BY PositionPolish ASC"
                Case "English"
                    SqlQueryString = "SELECT PositionEnglish FROM Positions " & _
                                      "ORDER BY PositionEnglish ASC"

            End Select
            Dim SQLCommander As New SqlClient.SqlCommand(SqlQueryString, VesselsDatabaseConnector)

            Try
                VesselsDatabaseConnector.Open()
                Dim VesselsDatabaseReader As SqlClient.SqlDataReader = SQLCommander.ExecuteReader

                ' An empty first item lets the user leave the field blank. Null positions are
                ' skipped, and the rest keep the query's ascending order.
                cmbIncharged.Properties.Items.Clear()
                cmbIncharged.Properties.Items.Add("")

                Do While VesselsDatabaseReader.Read()
                    Select Case Vessel.VesselStatus.DBLanguage
                        Case "Polish"
                            If Not VesselsDatabaseReader.Item("PositionPolish") Is DBNull.Value Then
                                cmbIncharged.Properties.Items.Add(VesselsDatabaseReader.Item("PositionPolish").ToString)
                            End If
                        Case "English"
                            If Not VesselsDatabaseReader.Item("PositionEnglish") Is DBNull.Value Then
                                cmbIncharged.Properties.Items.Add(VesselsDatabaseReader.Item("PositionEnglish").ToString)
                            End If

                    End Select
                Loop

                VesselsDatabaseReader.Close()
                VesselsDatabaseConnector.Close()
            Catch ex As Exception
                ' The connection is closed on failure too, and the message shown. Items added
                ' before the error stay in the list.
                VesselsDatabaseConnector.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


        End If

    End Sub
    ''' <summary>
    ''' Same pattern as the positions list, but with one language-neutral column, so it does not
    ''' depend on DBLanguage.
    ''' </summary>
    Private Sub procReloadCmbDepartments()

        If Not Vessel.VesselsConnectionString = "" Then

            Dim VesselsDatabaseConnection As String
            VesselsDatabaseConnection = Vessel.VesselsConnectionString
            Dim VesselsDatabaseConnector As New SqlClient.SqlConnection(VesselsDatabaseConnection)
            Dim SqlQueryString As String = ""

            SqlQueryString = "SELECT MAG_GeneralDepartmentTitle FROM MAGeneralDepartments " & _
                                  "ORDER BY MAG_GeneralDepartmentTitle ASC"

            Dim SQLCommander As New SqlClient.SqlCommand(SqlQueryString, VesselsDatabaseConnector)

            Try
                VesselsDatabaseConnector.Open()
                Dim VesselsDatabaseReader As SqlClient.SqlDataReader = SQLCommander.ExecuteReader

                cmbDepartment.Properties.Items.Clear()
                cmbDepartment.Properties.Items.Add("")

                Do While VesselsDatabaseReader.Read()
                    If Not VesselsDatabaseReader.Item("MAG_GeneralDepartmentTitle") Is DBNull.Value Then
                        cmbDepartment.Properties.Items.Add(VesselsDatabaseReader.Item("MAG_GeneralDepartmentTitle").ToString)
                    End If
                Loop

                VesselsDatabaseReader.Close()
                VesselsDatabaseConnector.Close()
            Catch ex As Exception
                VesselsDatabaseConnector.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Unlike the APN codes, report titles come from the vessel's main database connection string.
    ''' The combo is refreshed after its data source is set.
    ''' </summary>
    Private Sub procReloadCmbAdvancedReportsTitles()
        Dim MAAdvancedReportList As New clsMAAdvancedReportList(Vessel.DatabaseConnectionString)

        cmbAdvancedReportTitle.Properties.DataSource = MAAdvancedReportList

        cmbAdvancedReportTitle.Refresh()

    End Sub

End Class
