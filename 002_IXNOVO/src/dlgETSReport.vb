Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSplashScreen

''' <summary>
''' Dialog that collects a date range or one voyage range for a single vessel and opens a printable
''' ETS summary built from its DRHeaders records.
''' </summary>
Public Class dlgETSReport

#Region "Declarations"

    ''' <summary>
    ''' The first two fields hold the bounds read from the data, and the last two hold the window
    ''' passed to the report. All four start at today until procRefreshDates reads the data.
    ''' </summary>
    Dim datInitialDateTime As DateTime = Date.Today           'current minimum date time
    Dim datFinalDateTime As DateTime = Date.Today             'current maximum date time
    Dim datDateBegin As DateTime = Date.Today                 'current begin date time to report
    Dim datDateEnd As DateTime = Date.Today                   'current end date time to report

    Dim strFromOVNumber As String = ""                        'current from voyage number to report
    Dim strToOVNumber As String = ""                          'current to voyage number to report

    Dim strFromCVNumber As String = ""                        'current from voyage number to report
    Dim strToCVNumber As String = ""                          'current to voyage number to report

    Dim Vessel As New clsVessel(New clsVesselPathCollection)  'vessel whose data will be displayed on the report
    Dim ETSReport As clsETSReport                              'class declaration

    Dim ReportPrintTool As ReportPrintTool                    'add preview control to form
    Dim tempWaitFormManager As New SplashScreenManager        'thanks to it WaitForm works bacause it can operate on multiple threads

#End Region

    ''' <summary>
    ''' The given vessel replaces the default one created above. Load reads its name and connection
    ''' string, so it must be set here, before the form is shown.
    ''' </summary>
    Public Sub New(nVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' Read parameters send from MDI_Form
        Vessel = nVessel

    End Sub

#Region "Form controls "

    ''' <summary>
    ''' Help opens either in the program's own viewer or in the default browser, depending on
    ''' HelpFilesViewer. A language other than English or Polish sets no page in the viewer and
    ''' opens nothing in the browser.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        Dim HelpFilesViewer As String = frmZALVINIA.ZALVINIA.HelpFilesViewer
        Select Case HelpFilesViewer
            Case "Help viewer"

                ' When ManageFrame returns False, no viewer opens and a message is shown instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                    Dim frmHelp As New frmHelp
                    ' The on-line folder is built from HelpDirectoryOnLine with a prefix and a
                    ' trailing slash, so the setting holds only the host and path part.
                    frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Dim HelpFilesLocation As String = frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Select Case HelpFilesLocation
                        Case "On-line"
                            ' In viewer mode an on-line setting falls back to local files when no
                            ' internet connection is found. The browser branch below does not test
                            ' the connection.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                frmHelp.HelpFilesLocation = "Local server"
                            Else
                                frmHelp.HelpFilesLocation = "On-line"
                            End If

                            Dim HelpLanguage As String = frmZALVINIA.ZALVINIA.HelpLanguage
                            Select Case HelpLanguage
                                Case "English"
                                    frmHelp.HelpFile = "9700_ETSReport.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "9700_ETSReportPOL.html"
                            End Select

                        Case "Local server"
                            frmHelp.HelpFilesLocation = "Local server"

                            Dim HelpLanguage As String = frmZALVINIA.ZALVINIA.HelpLanguage
                            Select Case HelpLanguage
                                Case "English"
                                    frmHelp.HelpFile = "9700_ETSReport.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "9700_ETSReportPOL.html"
                            End Select

                    End Select
                    frmHelp.Show()

                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"

                Dim HelpFilesLocation As String = frmZALVINIA.ZALVINIA.HelpFilesLocation
                Select Case HelpFilesLocation
                    Case "On-line"
                        Dim HelpLanguage As String = frmZALVINIA.ZALVINIA.HelpLanguage
                        Select Case HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9700_ETSReport.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9700_ETSReportPOL.html")
                        End Select
                    Case "Local server"
                        Dim HelpLanguage As String = frmZALVINIA.ZALVINIA.HelpLanguage
                        Select Case HelpLanguage
                            Case "English"
                                ' HelpDirectoryLocal is joined to the file name as it is, so it
                                ' must end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9700_ETSReport.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9700_ETSReportPOL.html")
                        End Select
                End Select
        End Select

    End Sub   'help

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

#End Region

    Private Sub cbtShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtShowReport.Click

        Dim strDialogOutputOV As String = ""       'error ouput text for Owner voyage parameters
        Dim strDialogOutputCV As String = ""       'error ouput text for Charterer voyage parameters
        ' Any failed check shows its message and sets this, and then no report is built.
        Dim blnError As Boolean = False            'if there is minor formation error occurs throws true

        'check dates
        If dtpInitialDate.DateTime.Date <= dtpFinalDate.DateTime.Date Then
            datDateBegin = dtpInitialDate.DateTime.Date
            datDateEnd = dtpFinalDate.DateTime.Date
            ' The end is moved to 23:59 of the chosen day so reports stamped later that day still
            ' fall inside. A final day D becomes D 23:59.
            datDateEnd = datDateEnd.AddHours(23).AddMinutes(59)     'it is needed to compare dates of DRHeaders. Dates of DRHeaders has 18:00
        Else
            ' The dates were picked in reverse order, so they are swapped to keep datDateBegin no
            ' later than datDateEnd.
            datDateBegin = dtpFinalDate.DateTime.Date
            datDateEnd = dtpInitialDate.DateTime.Date
            datDateEnd = datDateEnd.AddHours(23).AddMinutes(59)     'it is needed to compare dates of DRHeaders. Dates of DRHeaders has 18:00
        End If

        'checking owner voyage numbers
        If Me.chkACOwnerVoyageNo.Checked = True Then

            'checking numbers

            If (cmbFromOVNumber.Text = "" Or cmbFromOVNumber.Text = "-none-") Then              'is not defined
                ' "-none-" is rejected the same way as an empty number.
                strDialogOutputOV = "Improper Owner Voyage  from number. Number can not be empty or -none-"
            End If

            If (cmbToOVNumber.Text = "" Or cmbToOVNumber.Text = "-none-") Then                  'is not defined
                ' When both numbers are invalid this message replaces the one above, so only the
                ' "to" message is shown.
                strDialogOutputOV = "Improper Owner Voyage to number. Number can not be empty or -none-"
            End If

            'if there is no error, determine start, end date 
            If strDialogOutputOV = "" Then      'if there is no error, it will checks the user fill OV from and OV to numbers was and fix it by changing.

                ' Voyages are ordered by the first report date of each, not by the text of their
                ' numbers. A number with no reports, or a failed lookup, returns the 1900 fallback
                ' and so always sorts first.
                If funGetMinDateOfOVoyage(cmbFromOVNumber.Text) <= funGetMinDateOfOVoyage(cmbToOVNumber.Text) Then

                    'set variables
                    strFromOVNumber = cmbFromOVNumber.Text          'from number
                    strToOVNumber = cmbToOVNumber.Text              'to number

                    'adjust dates in dialog fields
                    dtpInitialDate.DateTime = funGetMinDateOfOVoyage(strFromOVNumber)
                    ' The voyage range overrides the dates the user picked. The pickers become the
                    ' first report date of the from voyage and the last report date of the to
                    ' voyage, and the report window is then read back from them.
                    dtpFinalDate.DateTime = funGetMaxDateOfOVoyage(strToOVNumber)

                    'adjust dates in variables
                    datDateBegin = dtpInitialDate.DateTime.Date             'begin date
                    datDateEnd = dtpFinalDate.DateTime.Date                 'end date
                    datDateEnd = datDateEnd.AddHours(23).AddMinutes(59)     'it is needed to compare dates of DRHeaders. Dates of DRHeaders has 00:00

                Else

                    'checking dates and if from is later then to then exchange

                    'set variables
                    strFromOVNumber = cmbToOVNumber.Text            'from number
                    strToOVNumber = cmbFromOVNumber.Text            'to number

                    'adjust dates in dialog fields
                    dtpInitialDate.DateTime = funGetMinDateOfOVoyage(strFromOVNumber)
                    dtpFinalDate.DateTime = funGetMaxDateOfOVoyage(strToOVNumber)

                    'adjust dates in variables
                    datDateBegin = dtpInitialDate.DateTime.Date
                    datDateEnd = dtpFinalDate.DateTime.Date
                    datDateEnd = datDateEnd.AddHours(23).AddMinutes(59)     'it is needed to compare dates of DRHeaders. Dates of DRHeaders has 00:00

                End If
            Else
                blnError = True
                'throws error
                DevExpress.XtraEditors.XtraMessageBox.Show(strDialogOutputOV, "ETS Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            'clear range of voyage number is not done because of limiting 

            strFromOVNumber = ""        'from number
            ' Together with the line above: these fields outlive each click, so they must be
            ' cleared here. Otherwise a range from an earlier report would be passed again after
            ' its box is unchecked.
            strToOVNumber = ""          'to number

        End If

        'checking charterer voyages numbers
        If Me.chkACChartererVoyageNo.Checked = True Then

            'checking numbers
            If (cmbFromCVNumber.Text = "" Or cmbFromCVNumber.Text = "-none-") Then              'is not defined
                strDialogOutputCV = "Improper Charterer Voyage  from number. Number can not be empty or -none-"
            End If

            If (cmbToCVNumber.Text = "" Or cmbToCVNumber.Text = "-none-") Then                  'is not defined
                strDialogOutputCV = "Improper Charterer Voyage to number. Number can not be empty or -none-"
            End If

            'if there is no error, determine start, end date 
            If strDialogOutputCV = "" Then      'if there is no error, it will checks the user fill CV from and OV to numbers was and fix it by changing.

                ' Same ordering rule as for owner voyages, using the first report date of each
                ' charterer voyage.
                If funGetMinDateOfCVoyage(cmbFromCVNumber.Text) <= funGetMinDateOfCVoyage(cmbToCVNumber.Text) Then

                    'set variables
                    strFromCVNumber = cmbFromCVNumber.Text          'from number
                    strToCVNumber = cmbToCVNumber.Text              'to number

                    'adjust dates in dialog fields
                    dtpInitialDate.DateTime = funGetMinDateOfCVoyage(strFromCVNumber)
                    ' As with owner voyages, the charterer range replaces the dates in both
                    ' pickers.
                    dtpFinalDate.DateTime = funGetMaxDateOfCVoyage(strToCVNumber)

                    'adjust dates in variables
                    datDateBegin = dtpInitialDate.DateTime.Date                 'begin date
                    datDateEnd = dtpFinalDate.DateTime.Date                     'end date
                    datDateEnd = datDateEnd.AddHours(23).AddMinutes(59)         'it is needed to compare dates of DRHeaders. Dates of DRHeaders has 18:00

                Else

                    'checking dates and if from is later then to then exchange

                    'set variables
                    strFromCVNumber = cmbToCVNumber.Text            'from number
                    strToCVNumber = cmbFromCVNumber.Text            'to number

                    'adjust dates in dialog fields
                    dtpInitialDate.DateTime = funGetMinDateOfCVoyage(strFromCVNumber)
                    dtpFinalDate.DateTime = funGetMaxDateOfCVoyage(strToCVNumber)

                    'adjust dates in variables
                    datDateBegin = dtpInitialDate.DateTime.Date                 'begin date
                    datDateEnd = dtpFinalDate.DateTime.Date                     'end date
                    datDateEnd = datDateEnd.AddHours(23).AddMinutes(59)         'it is needed to compare dates of DRHeaders. Dates of DRHeaders has 18:00

                End If

            Else
                blnError = True
                'throws error
                DevExpress.XtraEditors.XtraMessageBox.Show(strDialogOutputCV, "ETS Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            'clear range of voyage number is not done because of limiting 

            strFromCVNumber = ""        'from number
            ' Together with the line above: clearing keeps an earlier charterer range from
            ' reaching the next report.
            strToCVNumber = ""          'to number

        End If


        'throw report if no error occurs
        If blnError = False Then

            'show WaitForm
            SplashScreenManager.ShowForm(Me, GetType(WaitF))

            ' clsETSReport takes remarks before header, while repETSReport takes header before
            ' remarks. Keep each argument order as it is.
            ETSReport = New clsETSReport(datDateBegin, datDateEnd, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber, Vessel, txtmemRemarks.Text, txtmemHeader.Text)
            Dim report As New repETSReport(ETSReport, frmZALVINIA.ZALVINIA.User, txtmemHeader.Text, txtmemRemarks.Text)
            'that's the way to invoke Print Preview with Ribbon form
            ReportPrintTool = New ReportPrintTool(report, False)
            ' A new preview is built on every click and replaces the ReportPrintTool held in the
            ' field.
            ReportPrintTool.ShowRibbonPreview()

            'close WaitForm
            SplashScreenManager.CloseForm()

        End If

    End Sub

    ''' <summary>
    ''' Each time this dialog loses focus, the main form is repainted.
    ''' </summary>
    Private Sub dlgETSReport_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Call frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgETSReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Me.Load

        Dim Graphics As Graphics = Me.CreateGraphics
        ' At 96 DPI the fonts stay as designed. Otherwise each listed font is rescaled by
        ' 100/DpiX, so at 120 DPI a 7.8 pt font becomes 6.5 pt.
        If Graphics.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / Graphics.DpiX)
            lblHeader.Font = New System.Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / Graphics.DpiX, FontStyle.Bold)
            cbtResetDateTime.Font = New System.Drawing.Font(cbtResetDateTime.Font.FontFamily, cbtResetDateTime.Font.Size * 100 / Graphics.DpiX)
            cbtLastYear.Font = New System.Drawing.Font(cbtLastYear.Font.FontFamily, cbtLastYear.Font.Size * 100 / Graphics.DpiX)
            cbtThisYear.Font = New System.Drawing.Font(cbtThisYear.Font.FontFamily, cbtThisYear.Font.Size * 100 / Graphics.DpiX)
            cbtLastMonth.Font = New System.Drawing.Font(cbtLastMonth.Font.FontFamily, cbtLastMonth.Font.Size * 100 / Graphics.DpiX)
            cbtShowReport.Font = New System.Drawing.Font(cbtShowReport.Font.FontFamily, cbtShowReport.Font.Size * 100 / Graphics.DpiX)
            cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / Graphics.DpiX)
            dtpInitialDate.Font = New System.Drawing.Font(dtpInitialDate.Font.FontFamily, dtpInitialDate.Font.Size * 100 / Graphics.DpiX)
            dtpFinalDate.Font = New System.Drawing.Font(dtpFinalDate.Font.FontFamily, dtpFinalDate.Font.Size * 100 / Graphics.DpiX)
            cmbFromOVNumber.Font = New System.Drawing.Font(cmbFromOVNumber.Font.FontFamily, cmbFromOVNumber.Font.Size * 100 / Graphics.DpiX)
            cmbToOVNumber.Font = New System.Drawing.Font(cmbToOVNumber.Font.FontFamily, cmbToOVNumber.Font.Size * 100 / Graphics.DpiX)
            cmbFromCVNumber.Font = New System.Drawing.Font(cmbFromCVNumber.Font.FontFamily, cmbFromCVNumber.Font.Size * 100 / Graphics.DpiX)
            cmbToCVNumber.Font = New System.Drawing.Font(cmbToCVNumber.Font.FontFamily, cmbToCVNumber.Font.Size * 100 / Graphics.DpiX)
            chkACOwnerVoyageNo.Font = New System.Drawing.Font(chkACOwnerVoyageNo.Font.FontFamily, chkACOwnerVoyageNo.Font.Size * 100 / Graphics.DpiX)
            chkACChartererVoyageNo.Font = New System.Drawing.Font(chkACChartererVoyageNo.Font.FontFamily, chkACChartererVoyageNo.Font.Size * 100 / Graphics.DpiX)
            txtmemHeader.Font = New System.Drawing.Font(txtmemHeader.Font.FontFamily, txtmemHeader.Font.Size * 100 / Graphics.DpiX)
            txtmemRemarks.Font = New System.Drawing.Font(txtmemRemarks.Font.FontFamily, txtmemRemarks.Font.Size * 100 / Graphics.DpiX)
            lblRemarks.Font = New System.Drawing.Font(lblRemarks.Font.FontFamily, lblRemarks.Font.Size * 100 / Graphics.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog

        End If
        Graphics.Dispose()

        ' The title names the vessel, since the report covers that vessel only.
        Me.Text = "ETS report wizard" & " - " & Vessel.VesselName

        procRefreshData()

    End Sub

#Region "Form sub-routines"
    ''' <summary>
    ''' Dates are loaded first, then the voyage lists. Each one exits early when the vessel has no
    ''' connection string.
    ''' </summary>
    Private Sub procRefreshData()

        procRefreshDates()
        procRefreshCmbVoyages()

    End Sub
    ''' <summary>
    ''' Sets the picker bounds and starting values from the earliest and latest non-deleted report
    ''' dates.
    ''' </summary>
    Private Sub procRefreshDates()

        'exit sub if there is no connection to database
        If Vessel.DatabaseConnectionString = "" Then
            ' Without a connection string the pickers keep their designer values and the four date
            ' fields stay at today.
            Exit Sub
        End If

        'create connection and command object
        Dim conVessel As New SqlConnection(Vessel.DatabaseConnectionString)

        'min and max date
        dtpInitialDate.Properties.MinValue = Date.Today.AddYears(-100)
        dtpInitialDate.Properties.MaxValue = Date.Today.AddYears(100)
        dtpFinalDate.Properties.MinValue = Date.Today.AddYears(-100)
        dtpFinalDate.Properties.MaxValue = Date.Today.AddYears(100)

        ' Deleted reports are left out. If no rows remain, both aggregates are null and both
        ' bounds stay at today.
        Dim strSQL As String = "SELECT MIN(DateDREnd) AS MinDate, MAX(DateDREnd) AS MaxDate FROM DRHeaders WHERE IsDeleted='False'"
        Dim cmdTemp As New SqlCommand(strSQL, conVessel)

        'execute SQL
        Try

            conVessel.Open()

            Dim readerMinMaxDate As SqlDataReader = cmdTemp.ExecuteReader()
            While readerMinMaxDate.Read()
                'minimum date
                If readerMinMaxDate.Item("MinDate") IsNot DBNull.Value Then
                    ' The lowest selectable date is one day after the earliest non-deleted report
                    ' end, with its time of day kept. An earliest DateDREnd on the 1st at 18:00
                    ' gives the 2nd at 18:00.
                    datInitialDateTime = CDate(readerMinMaxDate.Item("MinDate")).AddDays(1)      'drilling report has hours 18:00
                End If

                'maximum date
                If readerMinMaxDate.Item("MaxDate") IsNot DBNull.Value Then
                    datFinalDateTime = readerMinMaxDate.Item("MaxDate")
                End If
            End While
            'Close reader
            readerMinMaxDate.Close()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'close connection
        conVessel.Close()

        ' Both pickers receive the same bounds, and the date range buttons rely on this.
        dtpInitialDate.Properties.MinValue = datInitialDateTime
        Try
            ' If the editor rejects this maximum, it is set one day later instead.
            dtpInitialDate.Properties.MaxValue = datFinalDateTime
        Catch ex As Exception
            dtpInitialDate.Properties.MaxValue = datFinalDateTime.AddDays(1)
        End Try

        dtpFinalDate.Properties.MinValue = datInitialDateTime
        Try
            dtpFinalDate.Properties.MaxValue = datFinalDateTime
        Catch ex As Exception
            dtpFinalDate.Properties.MaxValue = datFinalDateTime.AddDays(1)
        End Try

        dtpInitialDate.DateTime = datInitialDateTime
        Try
            ' If the editor rejects the value, one day later is used instead.
            dtpFinalDate.DateTime = datFinalDateTime
        Catch ex As Exception
            dtpFinalDate.DateTime = datFinalDateTime.AddDays(1)
        End Try

        datDateBegin = datInitialDateTime

        datDateEnd = datFinalDateTime

    End Sub
    ''' <summary>
    ''' Returns the earliest DateDREnd among non-deleted reports with this owner voyage number. With
    ''' no connection string, no matching rows, or a failed query (reported in a message box), it
    ''' returns the date built from "1900-01-01".
    ''' </summary>
    Private Function funGetMinDateOfOVoyage(OVNumber As String) As Date

        Dim CVMinDate As Date = StringToDate("1900-01-01")

        'exit function if there is no connection to database
        If Vessel.DatabaseConnectionString = "" Then
            Return CVMinDate
        End If

        'create connection and command object
        Dim conVessel As New SqlConnection(Vessel.DatabaseConnectionString)

        Dim strSQL As String = "SELECT MIN(DateDREnd) AS MinDate FROM DRHeaders WHERE IsDeleted='False' AND OwnerVoyageNumber=@OwnerVoyageNumber"
        Dim cmdTemp As New SqlCommand(strSQL, conVessel)

        'add parameters
        cmdTemp.Parameters.AddWithValue("@OwnerVoyageNumber", OVNumber)

        'execute SQL
        Try

            conVessel.Open()

            Dim readerMinMaxDate As SqlDataReader = cmdTemp.ExecuteReader()
            While readerMinMaxDate.Read()
                'minimum date
                If readerMinMaxDate.Item("MinDate") IsNot DBNull.Value Then
                    CVMinDate = readerMinMaxDate.Item("MinDate")
                End If
            End While
            'Close reader
            readerMinMaxDate.Close()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'close connection
            conVessel.Close()
        End Try

        Return CVMinDate

    End Function
    ''' <summary>
    ''' Returns the latest DateDREnd for this owner voyage number, with the same 1900 fallback. A to
    ''' voyage without reports therefore gives a final date in 1900.
    ''' </summary>
    Private Function funGetMaxDateOfOVoyage(OVNumber As String) As Date

        Dim CVMaxDate As Date = StringToDate("1900-01-01")

        'exit function if there is no connection to database
        If Vessel.DatabaseConnectionString = "" Then
            Return CVMaxDate
        End If

        'create connection and command object
        Dim conVessel As New SqlConnection(Vessel.DatabaseConnectionString)

        Dim strSQL As String = "SELECT MAX(DateDREnd) AS MaxDate FROM DRHeaders WHERE IsDeleted='False' AND OwnerVoyageNumber=@OwnerVoyageNumber"
        Dim cmdTemp As New SqlCommand(strSQL, conVessel)

        'add parameters
        cmdTemp.Parameters.AddWithValue("@OwnerVoyageNumber", OVNumber)

        'execute SQL
        Try

            conVessel.Open()

            Dim readerMinMaxDate As SqlDataReader = cmdTemp.ExecuteReader()
            While readerMinMaxDate.Read()

                'maximum date
                If readerMinMaxDate.Item("MaxDate") IsNot DBNull.Value Then
                    CVMaxDate = readerMinMaxDate.Item("MaxDate")
                End If
            End While
            'Close reader
            readerMinMaxDate.Close()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'close connection
            conVessel.Close()
        End Try


        Return CVMaxDate

    End Function
    ''' <summary>
    ''' Charterer counterpart of funGetMinDateOfOVoyage, with the same fallback.
    ''' </summary>
    Private Function funGetMinDateOfCVoyage(CVNumber As String) As Date

        Dim CVMinDate As Date = StringToDate("1900-01-01")

        'exit function if there is no connection to database
        If Vessel.DatabaseConnectionString = "" Then
            Return CVMinDate
        End If

        'create connection and command object
        Dim conVessel As New SqlConnection(Vessel.DatabaseConnectionString)

        Dim strSQL As String = "SELECT MIN(DateDREnd) AS MinDate FROM DRHeaders WHERE IsDeleted='False' AND ChartererVoyageNumber=@ChartererVoyageNumber"
        Dim cmdTemp As New SqlCommand(strSQL, conVessel)

        'add parameters
        cmdTemp.Parameters.AddWithValue("@ChartererVoyageNumber", CVNumber)

        'execute SQL
        Try

            conVessel.Open()

            Dim readerMinMaxDate As SqlDataReader = cmdTemp.ExecuteReader()
            While readerMinMaxDate.Read()
                'minimum date
                If readerMinMaxDate.Item("MinDate") IsNot DBNull.Value Then
                    CVMinDate = readerMinMaxDate.Item("MinDate")
                End If
            End While
            'Close reader
            readerMinMaxDate.Close()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'close connection
            conVessel.Close()
        End Try

        Return CVMinDate

    End Function
    ''' <summary>
    ''' Charterer counterpart of funGetMaxDateOfOVoyage, with the same fallback.
    ''' </summary>
    Private Function funGetMaxDateOfCVoyage(CVNumber As String) As Date

        Dim CVMaxDate As Date = StringToDate("1900-01-01")

        'exit function if there is no connection to database
        If Vessel.DatabaseConnectionString = "" Then
            Return CVMaxDate
        End If

        'create connection and command object
        Dim conVessel As New SqlConnection(Vessel.DatabaseConnectionString)

        Dim strSQL As String = "SELECT MAX(DateDREnd) AS MaxDate FROM DRHeaders WHERE IsDeleted='False' AND ChartererVoyageNumber=@ChartererVoyageNumber"
        Dim cmdTemp As New SqlCommand(strSQL, conVessel)

        'add parameters
        cmdTemp.Parameters.AddWithValue("@ChartererVoyageNumber", CVNumber)

        'execute SQL
        Try

            conVessel.Open()

            Dim readerMinMaxDate As SqlDataReader = cmdTemp.ExecuteReader()
            While readerMinMaxDate.Read()

                'maximum date
                If readerMinMaxDate.Item("MaxDate") IsNot DBNull.Value Then
                    CVMaxDate = readerMinMaxDate.Item("MaxDate")
                End If
            End While
            'Close reader
            readerMinMaxDate.Close()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'close connection
            conVessel.Close()
        End Try


        Return CVMaxDate

    End Function
    ''' <summary>
    ''' Refills the four voyage combo boxes with every distinct number found in DRHeaders. Null
    ''' numbers are skipped.
    ''' </summary>
    Private Sub procRefreshCmbVoyages()

        'clear all values in combobox
        cmbFromOVNumber.Properties.Items.Clear()
        cmbToOVNumber.Properties.Items.Clear()

        cmbFromCVNumber.Properties.Items.Clear()
        cmbToCVNumber.Properties.Items.Clear()

        'exit sub if there is no connection to database
        If Vessel.DatabaseConnectionString = "" Then
            Exit Sub
        End If

        'create connection and command object
        Dim conVessel As New SqlConnection(Vessel.DatabaseConnectionString)

        Dim strSQL1 As String = "SELECT DISTINCT OwnerVoyageNumber FROM DRHeaders ORDER BY OwnerVoyageNumber ASC"
        Dim strSQL2 As String = "SELECT DISTINCT ChartererVoyageNumber FROM DRHeaders ORDER BY ChartererVoyageNumber ASC"
        Dim cmdTemp1 As New SqlCommand(strSQL1, conVessel)
        Dim cmdTemp2 As New SqlCommand(strSQL2, conVessel)

        'Set readers 
        Dim readerCVCmb As SqlDataReader

        'execute SQL
        cmbFromOVNumber.Properties.Items.Add("")
        ' A blank first entry lets a number be left unset. cbtShowReport rejects a blank number
        ' only when its voyage range is checked.
        cmbToOVNumber.Properties.Items.Add("")

        Try

            conVessel.Open()

            ' Both queries share one connection, so this reader must be closed before the second
            ' ExecuteReader. SqlClient allows only one open reader per connection unless multiple
            ' active result sets are enabled.
            readerCVCmb = cmdTemp1.ExecuteReader()
            While readerCVCmb.Read()
                If readerCVCmb.Item("OwnerVoyageNumber") IsNot DBNull.Value Then
                    cmbFromOVNumber.Properties.Items.Add(readerCVCmb.Item("OwnerVoyageNumber").ToString())
                    ' Each number goes into both the from and the to list, so the two lists always
                    ' hold the same items.
                    cmbToOVNumber.Properties.Items.Add(readerCVCmb.Item("OwnerVoyageNumber").ToString())
                End If
            End While
            'Close reader
            readerCVCmb.Close()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        cmbFromCVNumber.Properties.Items.Add("")
        cmbToCVNumber.Properties.Items.Add("")

        Try

            ' If the connection failed to open above, this call fails too and a second error
            ' message appears.
            readerCVCmb = cmdTemp2.ExecuteReader()
            While readerCVCmb.Read()
                If readerCVCmb.Item("ChartererVoyageNumber") IsNot DBNull.Value Then
                    cmbFromCVNumber.Properties.Items.Add(readerCVCmb.Item("ChartererVoyageNumber").ToString())
                    cmbToCVNumber.Properties.Items.Add(readerCVCmb.Item("ChartererVoyageNumber").ToString())
                End If
            End While
            'Close reader
            readerCVCmb.Close()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'close connection
        conVessel.Close()

    End Sub
#End Region

#Region "Checkbox and radio buttons events"
    Private Sub chkACOwnerVoyageNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkACOwnerVoyageNo.CheckedChanged

        Select Case chkACOwnerVoyageNo.Checked
            Case True
                gboxOwnerVoyageNumbers.Enabled = True
                ' Unchecking the other box raises its CheckedChanged, which disables its group. At
                ' most one voyage range is active at a time, and both may be off.
                chkACChartererVoyageNo.Checked = False

            Case Else
                gboxOwnerVoyageNumbers.Enabled = False
        End Select

    End Sub
    Private Sub chkACChartererVoyageNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkACChartererVoyageNo.CheckedChanged

        Select Case chkACChartererVoyageNo.Checked
            Case True
                gboxChartererVoyageNumbers.Enabled = True
                ' Mirrors the owner handler, so the two voyage ranges stay mutually exclusive.
                chkACOwnerVoyageNo.Checked = False
            Case Else
                gboxChartererVoyageNumbers.Enabled = False
        End Select

    End Sub
#End Region

#Region "Date range buttons events"

    Private Sub cbtLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtLastMonth.Click

        Dim datBegin As Date = datFinalDateTime
        Dim datEnd As Date = datFinalDateTime

        ' Worked from the last report date, not from today. A last date on the 15th gives the 1st
        ' through the last day of the previous month, keeping the time of day.
        datBegin = datBegin.AddDays(-datBegin.Day + 1)
        datBegin = datBegin.AddMonths(-1)
        datEnd = datEnd.AddDays(-datEnd.Day)

        ' Only a lower clamp is applied, because both dates fall before datFinalDateTime, which is
        ' the picker maximum.
        If datBegin >= dtpInitialDate.Properties.MinValue Then
            dtpInitialDate.DateTime = datBegin
        Else
            dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue
        End If

        ' This compares against dtpInitialDate.MinValue but assigns dtpFinalDate.MinValue.
        ' procRefreshDates gives both pickers the same MinValue, so the two bounds must be kept
        ' equal for this clamp to hold.
        If datEnd >= dtpInitialDate.Properties.MinValue Then
            dtpFinalDate.DateTime = datEnd
        Else
            dtpFinalDate.DateTime = dtpFinalDate.Properties.MinValue
        End If


    End Sub
    Private Sub cbtLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtLastYear.Click

        Dim CurrentDate As DateTime

        ' Last year is taken from today's calendar year, not from the report data. A begin outside
        ' the picker bounds falls back to MinValue, and an end outside them falls back to
        ' MaxValue.
        Dim datBegin As DateTime = New DateTime(CInt(Date.Today.Year) - 1, 1, 1)
        Dim datEnd As DateTime = New DateTime(CInt(Date.Today.Year) - 1, 12, 31)

        'begin date
        If dtpInitialDate.Properties.MinValue <= datBegin And dtpInitialDate.Properties.MaxValue >= datBegin Then
            CurrentDate = datBegin
            dtpInitialDate.DateTime = CurrentDate
        Else
            dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue
        End If

        'end date
        If dtpFinalDate.Properties.MinValue <= datEnd And dtpFinalDate.Properties.MaxValue >= datEnd Then
            CurrentDate = datEnd
            dtpFinalDate.DateTime = CurrentDate
        Else
            dtpFinalDate.DateTime = dtpFinalDate.Properties.MaxValue
        End If

    End Sub
    Private Sub cbtThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtThisYear.Click

        Dim CurrentDate As DateTime

        ' This year runs to 31 December. That is usually after the last report, so the end then
        ' falls back to MaxValue.
        Dim datBegin As DateTime = New DateTime(CInt(Date.Today.Year), 1, 1)
        Dim datEnd As DateTime = New DateTime(CInt(Date.Today.Year), 12, 31)

        'begin date
        If dtpInitialDate.Properties.MinValue <= datBegin And dtpInitialDate.Properties.MaxValue >= datBegin Then
            CurrentDate = datBegin
            dtpInitialDate.DateTime = CurrentDate
        Else
            dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue
        End If

        'end date
        If dtpFinalDate.Properties.MinValue <= datEnd And dtpFinalDate.Properties.MaxValue >= datEnd Then
            CurrentDate = datEnd
            dtpFinalDate.DateTime = CurrentDate
        Else
            dtpFinalDate.DateTime = dtpFinalDate.Properties.MaxValue
        End If

    End Sub
    Private Sub cbtResetDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtResetDateTime.Click
        ' Restores the full span of non-deleted reports found at load.
        dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue
        dtpFinalDate.DateTime = dtpFinalDate.Properties.MaxValue
    End Sub

#End Region

End Class
