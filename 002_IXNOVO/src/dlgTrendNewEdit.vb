' Creates, edits or shows one trend definition for a vessel, held in a clsMATrends object that the
' constructor either builds empty or loads by item stamp. Load scales the fonts for the screen
' DPI, copies the trend into the controls, and sets read-only and enabled states from the open
' mode and the source. The Validating handlers store empty-field errors in provErrEntry, and
' funValidateControls reads those errors back before anything is saved. On OK a new trend is
' checked for duplicates, saved, and then filled with one trend report per published report, read
' either from stored advanced report data or from each report's Excel workbook. An edit saves the
' trend and copies its unit title to the trend's existing reports, and flagCanClose with
' flagOpenMode decides in FormClosing whether the update splash is shown.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Public Class dlgTrendNewEdit

    ''' <summary>
    ''' Set True from the constructor until the end of Load; the shown code only writes it.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' FormClosing shows the update splash only when this is already True, which happens after a
    ''' successful save. A Cancel close, where it is still False, closes without the splash.
    ''' </summary>
    Public flagCanClose As Boolean = False

    ''' <summary>
    ''' Expected values are "New", "Edit" or "View". The mode selects how TrendEdited is built,
    ''' which controls are read-only and which save path OK takes. Any other value leaves the
    ''' read-only states as designed and makes OK close without saving anything.
    ''' </summary>
    Public flagOpenMode As String
    Private Vessel As clsVessel
    ''' <summary>
    ''' Only "AdvancedReportNewEdit" has an effect. After a save, Owner is cast to
    ''' dlgAdvancedReportNewEdit and asked to refresh its trends, so in that case the dialog must be
    ''' shown with such an owner.
    ''' </summary>
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Its fields are copied into the controls on Load and back from them on OK. Its ItemStamp
    ''' links every trend report created or updated afterwards.
    ''' </summary>
    Private TrendEdited As clsMATrends

    'Error entry provider routine - text box
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' An empty text always sets the error; otherwise the flag passed in decides between
        ' setting and clearing it. The error stays on the control after focus leaves, and
        ' funIsInvalidField reads it at save time.
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    'Error entry provider routine - button edit
    Private Sub procValidateCbtNoEmptyDX(ByVal myButtonEdit As DevExpress.XtraEditors.ButtonEdit, ByVal cancel_event As Boolean)
        ' Applies the same empty-text rule as the text box helper, to a ButtonEdit.
        If myButtonEdit.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myButtonEdit, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myButtonEdit, "")
        End If
    End Sub
    'Error entry provider routine - combo box
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
        ' Applies the same empty-text rule, checking the displayed Text of the combo rather than a
        ' selected index.
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    ''' <summary>
    ''' TrendEditedItemStamp is used only when relOpenMode is not "New". AdvancedReportItemStamp is
    ''' used only for "New", where it ties the empty trend to its advanced report. relVessel
    ''' supplies the connection strings and database language, so it must not be Nothing.
    ''' </summary>
    Public Sub New(ByVal TrendEditedItemStamp As String, ByVal AdvancedReportItemStamp As String, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)

        flagLoadingData = True
        ' This call is required by the designer.
        InitializeComponent()
        flagCanClose = False
        ' Add any initialization after the InitializeComponent() call.

        Vessel = relVessel
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        ' "Edit", "View" and any other mode load the existing trend by its item stamp; only "New"
        ' starts from an empty record.
        Select Case flagOpenMode
            Case "New"
                TrendEdited = New clsMATrends(Vessel.DatabaseConnectionString)
                TrendEdited.AdvancedReportItemStamp = AdvancedReportItemStamp
            Case Else
                TrendEdited = New clsMATrends(TrendEditedItemStamp, Vessel.DatabaseConnectionString)
        End Select

        Dim culture As System.Globalization.CultureInfo
        ' The spell checker follows the vessel's database language. For any language other than
        ' Polish or English, the culture set in the designer is kept.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                culture = New System.Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = culture
            Case "English"
                culture = New System.Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = culture
            Case Else
                Exit Select
        End Select


    End Sub

    Private Sub dlgTrendNewEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Aplying forms current size depend on screen DPI settings
        Dim graph As Graphics = Me.CreateGraphics
        ' At 96 DPI the designed fonts are kept. At any other DPI each listed font becomes size ×
        ' 100 / DpiX; for example, at 120 DPI a 9 pt font becomes 9 × 100 / 120 = 7.5 pt. Both
        ' branches end with a fixed dialog border.
        Select Case graph.DpiX
            Case 96
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Case Else
                Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100) / (graph.DpiX))
                Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, (Me.lblHeader.Font.Size * 100) / (graph.DpiX), FontStyle.Bold)

                Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, (Me.cbtOK.Font.Size * 100) / (graph.DpiX))
                Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, (Me.cbtCancel.Font.Size * 100) / (graph.DpiX))

                Me.txtTrendTitle.Font = New Font(Me.txtTrendTitle.Font.FontFamily, (Me.txtTrendTitle.Font.Size * 100) / (graph.DpiX))
                Me.txtRemarks.Font = New Font(Me.txtRemarks.Font.FontFamily, (Me.txtRemarks.Font.Size * 100) / (graph.DpiX))

                Me.cmbTrendSource.Font = New Font(Me.cmbTrendSource.Font.FontFamily, (Me.cmbTrendSource.Font.Size * 100) / (graph.DpiX))
                Me.cmbUnit.Font = New Font(Me.cmbUnit.Font.FontFamily, (Me.cmbUnit.Font.Size * 100) / (graph.DpiX))
                Me.txtTrendPointPage.Font = New Font(Me.txtTrendPointPage.Font.FontFamily, (Me.txtTrendPointPage.Font.Size * 100) / (graph.DpiX))
                Me.txtTrendPointCell.Font = New Font(Me.txtTrendPointCell.Font.FontFamily, (Me.txtTrendPointCell.Font.Size * 100) / (graph.DpiX))

                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End Select
        ' The Graphics object was created only to read DpiX and is released here.
        graph.Dispose()

        Call GetFormSize(Me, True)

        ' The data must be in the controls before procSetUpButtons runs, because that routine
        ' reads cmbTrendSource.Text to decide whether the page field is enabled.
        Call procGetTrendsData()
        'Routine set up buttons due to open mode and Trend edited type
        Call procSetUpButtons()


        flagLoadingData = False

    End Sub

    Private Sub dlgTrendNewEdit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Repaints the main window each time this dialog loses activation.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgTrendNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Saving form's size in user list 
        Call SaveFormSize(Me, Nothing)

        ' Releases the frame registered for this dialog. The key joins a fixed prefix with the
        ' vessel's item stamp, and the open mode is passed along.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "TRENDLG" & Vessel.ItemStamp, 2, flagOpenMode)
    End Sub

    Private Sub dlgTrendNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' In View mode nothing happens here and the form closes. Otherwise a close with
        ' flagCanClose False (Cancel or the window's close box) just sets it True and closes. A
        ' close after OK, where it is already True, first shows SplashUpdated modally. e.Cancel is
        ' set only to False, so closing is not blocked here.
        If flagOpenMode <> "View" Then
            If Not flagCanClose Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(CType(Me, System.Windows.Forms.IWin32Window))
                e.Cancel = False

            End If
        End If

    End Sub

    Private Sub cmbTrendSource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTrendSource.SelectedIndexChanged
        'Routine depend on selected trend source
        Select Case Me.cmbTrendSource.Text
            ' The built-in report needs no page, so a fixed text fills the field and its error is
            ' cleared, because procSetUpButtons disables the field. The other two sources empty
            ' the field for the user to fill in; the source change then reapplies the enabled
            ' states below.
            Case "Internal (Built-in Advanced Report)"
                txtTrendPointPage.Text = "Internal Report"
                Call procValidateTxtNoEmptyDX(txtTrendPointPage, False)
            Case "External (Advanced Report excel file)"
                txtTrendPointPage.Text = ""
            Case "Internal (Job report value)"
                txtTrendPointPage.Text = ""
        End Select
        'Routine set up buttons due to open mode and Trend edited type
        Call procSetUpButtons()
    End Sub

    Private Sub procGetTrendsData()
        ' Display trend data in controls.

        With Me.TrendEdited
            Me.txtTrendTitle.Text = .TrendTitle
            Me.txtRemarks.Text = .TrendDescription
            ' Only two source texts are set. Any IsInternal other than True shows the external
            ' source, so "Internal (Job report value)" is never selected from stored data.
            Select Case .IsInternal
                Case True
                    Me.cmbTrendSource.Text = "Internal (Built-in Advanced Report)"
                Case Else
                    Me.cmbTrendSource.Text = "External (Advanced Report excel file)"
            End Select
            ' The page is set after the source. If setting the source text raises
            ' SelectedIndexChanged, the page text written by that handler is replaced here by the
            ' stored value.
            Me.txtTrendPointPage.Text = .TrendPointPage
            Me.txtTrendPointCell.Text = .TrendPointCell
            Me.cmbUnit.Text = .TrendUnitTitle
        End With

    End Sub

    ''' <summary>
    ''' Sets the caption from the stored trend title, not from the text box, and appends the mode;
    ''' for example, title Pressure in Edit mode gives "Trend: Pressure - [Edit]". Called from Load
    ''' and after every source change.
    ''' </summary>
    Private Sub procSetUpButtons()
        ' Set up save button's state

        Me.Text = "Trend: " & Me.TrendEdited.TrendTitle & " - [" & Me.flagOpenMode & "]"

        ' The page field is enabled only for the external source, where it names the worksheet to
        ' read. A source text matching no case leaves the field as it was.
        Select Case Me.cmbTrendSource.Text
            Case "Internal (Built-in Advanced Report)"
                Me.txtTrendPointPage.Enabled = False
            Case "External (Advanced Report excel file)"
                Me.txtTrendPointPage.Enabled = True
            Case "Internal (Job report value)"
                Me.txtTrendPointPage.Enabled = False
        End Select

        ' "New" and "Edit" unlock every field, and "View" locks them all. txtRemarks is included
        ' here although it is not among the required fields.
        Select Case flagOpenMode
            Case "New"
                Me.txtTrendTitle.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False
                Me.cmbTrendSource.Properties.ReadOnly = False
                Me.txtTrendPointPage.Properties.ReadOnly = False
                Me.txtTrendPointCell.Properties.ReadOnly = False
                Me.cmbUnit.Properties.ReadOnly = False
            Case "Edit"
                Me.txtTrendTitle.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False
                Me.cmbTrendSource.Properties.ReadOnly = False
                Me.txtTrendPointPage.Properties.ReadOnly = False
                Me.txtTrendPointCell.Properties.ReadOnly = False
                Me.cmbUnit.Properties.ReadOnly = False
            Case "View"
                Me.txtTrendTitle.Properties.ReadOnly = True
                Me.txtRemarks.Properties.ReadOnly = True
                Me.cmbTrendSource.Properties.ReadOnly = True
                Me.txtTrendPointPage.Properties.ReadOnly = True
                Me.txtTrendPointCell.Properties.ReadOnly = True
                Me.cmbUnit.Properties.ReadOnly = True
        End Select

    End Sub

    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        ' Any non-empty error text stored for the control counts as invalid. The error is shown,
        ' focus goes back to the control, and True is returned; an empty error string means the
        ' field passed.
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If

    End Function

    ' Standard Trend OBJECT Excel event procedure 
    Private Sub txtTrendTitle_Validating(sender As Object, e As CancelEventArgs) Handles txtTrendTitle.Validating

        ' Runs each time the title field loses focus and sets or clears its stored error from the
        ' current text.
        Call procValidateTxtNoEmptyDX(txtTrendTitle, e.Cancel)
    End Sub
    ' Standard Trend OBJECT combo box event procedure 
    Private Sub cmbTrendSource_Validating(sender As Object, e As CancelEventArgs) Handles cmbTrendSource.Validating

        Call procValidateCmbNoEmptyDX(cmbTrendSource, e.Cancel)
    End Sub
    ' Standard Trend OBJECT Excel event procedure 
    Private Sub txtTrendPointPage_Validating(sender As Object, e As CancelEventArgs) Handles txtTrendPointPage.Validating

        Call procValidateTxtNoEmptyDX(txtTrendPointPage, e.Cancel)
    End Sub
    ' Standard Trend OBJECT Excel event procedure 
    Private Sub txtTrendPointCell_Validating(sender As Object, e As CancelEventArgs) Handles txtTrendPointCell.Validating

        Call procValidateTxtNoEmptyDX(txtTrendPointCell, e.Cancel)
    End Sub
    ' Standard Trend OBJECT combo box event procedure 
    Private Sub cmbUnit_Validating(sender As Object, e As CancelEventArgs) Handles cmbUnit.Validating

        Call procValidateCmbNoEmptyDX(cmbUnit, e.Cancel)
    End Sub

    Private Function funValidateControls() As Boolean

        ' Validate is done to fire leave event for focused control. This should cover
        ' the corner case when the cursor is "parked" in a control and then the ENTER
        ' key is pressed immediatelly to initiate the Save click even before Control.Leave
        ' event would be raised naturally.

        Me.txtTrendTitle.Focus()
        ' Moving focus into a field and then onto btnHelp makes that field raise Validating, so
        ' its stored error is current before it is read. Fields are checked in form order, and the
        ' first failing one stops the check with focus on it.
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtTrendTitle) Then Return False


        Me.cmbTrendSource.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.cmbTrendSource) Then Return False


        Me.txtTrendPointPage.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtTrendPointPage) Then Return False


        Me.txtTrendPointCell.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtTrendPointCell) Then Return False

        Me.cmbUnit.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.cmbUnit) Then Return False

        ' Reached only when all five required fields hold no error; remarks are not checked.
        Return True

    End Function

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                'Procedure update statusbar and objects
                Dim myForm As frmHelp
                ' ManageFrame decides whether another window may be opened. When it refuses, a
                ' message is shown instead of the help form.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    myForm = New frmHelp
                    myForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when the connection test
                            ' fails; the browser branch below has no such fallback.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() <> True Then
                                myForm.HelpFilesLocation = "Local server"
                            Else
                                myForm.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish choose a file; any other help language
                            ' leaves HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myForm.HelpFile = "13100_TrendsNewEditDelete.html"
                                Case "Polish"
                                    myForm.HelpFile = "13100_TrendsNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            myForm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myForm.HelpFile = "13100_TrendsNewEditDelete.html"
                                Case "Polish"
                                    myForm.HelpFile = "13100_TrendsNewEditDeletePOL.html"
                            End Select
                    End Select
                    myForm.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            ' In browser mode the page is handed to Process.Start, which opens it with the
            ' system's default handler. An unknown location or language opens nothing.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "13100_TrendsNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "13100_TrendsNewEditDeletePOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "13100_TrendsNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "13100_TrendsNewEditDeletePOL.html")
                        End Select
                End Select
        End Select

    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click


        ' Cancel closes with flagCanClose still False, so FormClosing closes without the splash.
        Me.Close()

    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click


        ' In View mode OK only closes. Otherwise validation must pass first; then the controls are
        ' copied into TrendEdited and saved by mode.
        If flagOpenMode <> "View" Then

            If funValidateControls() Then

                With TrendEdited
                    .TrendTitle = Me.txtTrendTitle.Text
                    .TrendDescription = Me.txtRemarks.Text
                    ' "Internal (Job report value)" matches neither case, so IsInternal keeps the
                    ' value loaded with the trend.
                    Select Case Me.cmbTrendSource.Text
                        Case "Internal (Built-in Advanced Report)"
                            .IsInternal = True
                        Case "External (Advanced Report excel file)"
                            .IsInternal = False
                    End Select
                    .TrendPointPage = Me.txtTrendPointPage.Text
                    .TrendPointCell = Me.txtTrendPointCell.Text
                    .TrendUnitTitle = Me.cmbUnit.Text

                End With

                'Function setup according to open mode
                Select Case Me.flagOpenMode
                    'New record 
                    Case "New"
                        ' A new trend is refused when IsTrend finds one on the same page and cell
                        ' in this database. UpdateNew must then return 1 for the trend to count as
                        ' added; any other result shows "Trend not added." and keeps the dialog
                        ' open.
                        If Me.TrendEdited.IsTrend(txtTrendPointPage.Text, Me.txtTrendPointCell.Text, Vessel.DatabaseConnectionString) = False Then
                            'Record can be added
                            If Me.TrendEdited.UpdateNew(False, "") = 1 Then
                                'Original form refresh another form DataGridView
                                Select Case Me.flagOpenFrom
                                    Case "AdvancedReportNewEdit"
                                        ' The owner's trend list is refreshed right after the save
                                        ' and before the trend reports are built.
                                        CType(Me.Owner, dlgAdvancedReportNewEdit).RefreshDataTrends(Me.TrendEdited.ItemStamp, Me.flagOpenMode)
                                    Case Else
                                End Select
                                ' Internal or external
                                Dim myJobsList As New clsMAJobList(TrendEdited.AdvancedReportItemStamp, Vessel.DatabaseConnectionString, True, Vessel.VesselsConnectionString)
                                ' The job list belongs to the trend's advanced report. Each job's
                                ' published reports are turned into trend reports, so a new trend
                                ' at once has values for reports already filed.
                                If TrendEdited.IsInternal Then
                                    ' Exit Select leaves the open-mode Select, so when no jobs use
                                    ' this advanced report the code goes straight to closing the
                                    ' dialog.
                                    If myJobsList.Count = 0 Then Exit Select

                                    For i As Integer = 0 To myJobsList.Count - 1

                                        'Create list of published reports
                                        Dim myPublishedReportsList As New clsMALogReportItemList("", myJobsList(i).JobNumber, Me.Vessel, False)
                                        For j As Integer = 0 To myPublishedReportsList.Count - 1

                                            ' Published reports without an advanced report name
                                            ' are skipped.
                                            If myPublishedReportsList(j).AdvancedReport <> "" Then

                                                Dim TrendDataWarningInfo As String = ""

                                                'Check if AY trend value is proper type for INTERNAL report
                                                Dim myAdvancedReportData As New clsMAAdvancedReportsData(TrendEdited.TrendPointCell, myPublishedReportsList(j).ItemStamp, Vessel.DatabaseConnectionString)
                                                ' Only numeric-like types create a record. An empty
                                                ' type means no data was found for the cell, and
                                                ' String or Date are rejected, each with one message
                                                ' per report. After the message, the loop continues
                                                ' with the next report.
                                                If myAdvancedReportData.DataType <> "" And myAdvancedReportData.DataType <> "String" And myAdvancedReportData.DataType <> "Date" Then
                                                    'Create AR trend report record
                                                    Dim myTrendReport As New clsMATrendsReport(Vessel.DatabaseConnectionString)
                                                    'Complete properties
                                                    myTrendReport.JobItemStamp = myJobsList(i).ItemStamp
                                                    myTrendReport.RunHours = myPublishedReportsList(j).RunHours
                                                    myTrendReport.TrendDate = myPublishedReportsList(j).DateTime
                                                    myTrendReport.TrendItemStamp = Me.TrendEdited.ItemStamp
                                                    myTrendReport.TrendUnitTitle = TrendEdited.TrendUnitTitle
                                                    'Save trend value which is after new build, has been set to "0"
                                                    Select Case myAdvancedReportData.DataType
                                                        Case "Integer"
                                                            myTrendReport.TrendValue = myAdvancedReportData.ARInteger
                                                        Case "Single"
                                                            myTrendReport.TrendValue = myAdvancedReportData.ARSingle
                                                        Case "Double"
                                                            myTrendReport.TrendValue = myAdvancedReportData.ARDouble
                                                        Case "Bit"
                                                            myTrendReport.TrendValue = myAdvancedReportData.ARBit
                                                    End Select
                                                    ' Each trend report is saved as its own record, and
                                                    ' its return value is not checked.
                                                    myTrendReport.UpdateNew(False, "")
                                                    myTrendReport = Nothing

                                                Else
                                                    'Warning not proper value for trend
                                                    Select Case myAdvancedReportData.DataType
                                                        Case ""
                                                            TrendDataWarningInfo = "Trend data for report dated: " & myPublishedReportsList(j).DateTime.ToShortDateString & " - not found"
                                                        Case "String"
                                                            TrendDataWarningInfo = "Trend data for report dated: " & myPublishedReportsList(j).DateTime.ToShortDateString & " - can not be text type"
                                                        Case "Date"
                                                            TrendDataWarningInfo = "Trend data for report dated: " & myPublishedReportsList(j).DateTime.ToShortDateString & " - can not be date type"
                                                    End Select

                                                    XtraMessageBox.Show(TrendDataWarningInfo, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                                End If

                                            End If

                                        Next


                                    Next


                                Else
                                    'External
                                    If myJobsList.Count = 0 Then Exit Select

                                    ' Untyped variables let Excel be driven through late-bound COM
                                    ' calls. One application instance is reused for every
                                    ' workbook.
                                    Dim xlApp
                                    Dim xlSheet
                                    Dim xlSheet2

                                    ' Each report's workbook name is appended to this path with no
                                    ' separator added.
                                    Dim TrendFilePath As String = Vessel.VesselPaths.VesselPathCollection(2).Path

                                    Try
                                        ' Create the Excel application
                                        xlApp = CreateObject("Excel.Application")
                                        ' The Excel sheet is "Logbook workbook" and "Advanced report" worksheet
                                        For i As Integer = 0 To myJobsList.Count - 1

                                            Dim myPublishedReportsList As New clsMALogReportItemList("", myJobsList.Item(i).JobNumber, Me.Vessel, False)
                                            For j As Integer = 0 To myPublishedReportsList.Count - 1

                                                If myPublishedReportsList.Item(j).AdvancedReport <> "" Then

                                                    Dim TrendDataWarningInfo As String = ""
                                                    ' TrendDataWarningInfo is rewritten before each step
                                                    ' that can throw: opening the file, finding the
                                                    ' worksheet and reading the cell. The Catch
                                                    ' therefore shows the message for the step that
                                                    ' failed.
                                                    Try
                                                        'Warning can not find file
                                                        TrendDataWarningInfo = "Can not open Advanced Report for: " & myJobsList.Item(i).JobNumber & " dated: " & myPublishedReportsList.Item(j).DateTime.ToShortDateString
                                                        'Open Logbook workbook
                                                        xlSheet = Nothing
                                                        ' The third argument of Workbooks.Open opens the
                                                        ' workbook read-only.
                                                        xlSheet = xlApp.Workbooks.Open(TrendFilePath & myPublishedReportsList.Item(j).AdvancedReport, , True)

                                                        'Warning can not find sheet
                                                        TrendDataWarningInfo = myJobsList.Item(i).JobNumber & " dated: " & myPublishedReportsList.Item(j).DateTime.ToShortDateString & ". Trend page: " & TrendEdited.TrendPointPage & " - not found."
                                                        'Open Advanced report worksheet
                                                        xlSheet2 = xlSheet.Worksheets(TrendEdited.TrendPointPage)

                                                        'Create AR trend report record
                                                        Dim myTrendReport As New clsMATrendsReport(Vessel.DatabaseConnectionString)
                                                        'Complete properties
                                                        myTrendReport.JobItemStamp = myJobsList.Item(i).ItemStamp
                                                        myTrendReport.RunHours = myPublishedReportsList.Item(j).RunHours
                                                        myTrendReport.TrendDate = myPublishedReportsList.Item(j).DateTime
                                                        myTrendReport.TrendItemStamp = Me.TrendEdited.ItemStamp
                                                        myTrendReport.TrendUnitTitle = TrendEdited.TrendUnitTitle

                                                        'Warning can not find trend address
                                                        TrendDataWarningInfo = myJobsList(i).JobNumber & " dated: " & myPublishedReportsList(j).DateTime.ToShortDateString & ". Trend address: " & TrendEdited.TrendPointCell & " - not found."
                                                        'Check if AY trend value is proper type for EXTERNAL report
                                                        If IsNumeric(xlSheet2.Range(TrendEdited.TrendPointCell).Value) Then
                                                            ' Conversion to Single keeps about seven significant
                                                            ' digits; for example, 1234.56789 is stored as about
                                                            ' 1234.568.
                                                            myTrendReport.TrendValue = CType(xlSheet2.Range(TrendEdited.TrendPointCell).Value, Single)
                                                        Else
                                                            'Warning not proper value for trend
                                                            TrendDataWarningInfo = myJobsList(i).JobNumber & " dated: " & myPublishedReportsList(j).DateTime.ToShortDateString & ". Trend address: " & TrendEdited.TrendPointCell & " - is not numeric."

                                                            ' A non-numeric cell still produces a record, with
                                                            ' value 0, after this warning.
                                                            XtraMessageBox.Show(TrendDataWarningInfo, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                            'Save trend value which is after new build, has been set to "0"
                                                            myTrendReport.TrendValue = 0
                                                        End If
                                                        myTrendReport.UpdateNew(False, "")

                                                        ' Marking the workbook saved lets Close run without
                                                        ' a save prompt.
                                                        xlSheet.saved = True
                                                        xlSheet.close()
                                                        myTrendReport = Nothing
                                                    Catch ex As Exception
                                                        ' On any failure for one report, its workbook is
                                                        ' closed without saving, any error from that close
                                                        ' is ignored, and the loop moves on to the next
                                                        ' report.
                                                        XtraMessageBox.Show(TrendDataWarningInfo, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                        Try
                                                            If xlSheet IsNot Nothing Then xlSheet.close(False)
                                                        Catch exClose As Exception
                                                        End Try
                                                        xlSheet = Nothing
                                                    End Try

                                                End If

                                            Next
                                        Next

                                        ' Quit ends the Excel instance after all jobs; the
                                        ' reference is then released and a collection is forced so
                                        ' the COM object can go.
                                        xlApp.Quit()
                                        xlApp = Nothing
                                        GC.Collect()
                                    Catch ex As Exception
                                        ' Errors outside the per-report Try, for example when
                                        ' Excel cannot be created, end collection here with a
                                        ' message. Quit is wrapped because xlApp may not exist.
                                        XtraMessageBox.Show("Trend reports not created. " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        xlSheet2 = Nothing
                                        xlSheet = Nothing
                                        Try
                                            xlApp.Quit()
                                        Catch exp As Exception
                                        End Try
                                        xlApp = Nothing
                                        GC.Collect()
                                    End Try

                                End If

                            Else
                                XtraMessageBox.Show("Trend not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        Else
                            ' The dialog stays open so the page or cell can be changed.
                            XtraMessageBox.Show("Trend already exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                    Case "Edit"
                        ' UpdateEdit must return 1 for the edit to count. Only the unit title is
                        ' then copied to every existing trend report of this trend; their stored
                        ' values are left as they are.
                        If Me.TrendEdited.UpdateEdit(False, "") = 1 Then
                            'Original form refresh another form DataGridView
                            Select Case Me.flagOpenFrom
                                Case "AdvancedReportNewEdit"
                                    CType(Me.Owner, dlgAdvancedReportNewEdit).RefreshDataTrends(Me.TrendEdited.ItemStamp, Me.flagOpenMode)
                                Case Else
                            End Select
                            Dim myReportsList As New clsMATrendsReportsList(Me.TrendEdited.ItemStamp, Vessel.DatabaseConnectionString)
                            For i As Integer = 0 To myReportsList.Count - 1
                                Dim myReport As clsMATrendsReport = myReportsList.Item(i)
                                myReport.TrendUnitTitle = Me.TrendEdited.TrendUnitTitle
                                myReport.UpdateEdit(False, "")
                            Next

                        Else
                            XtraMessageBox.Show("Trend not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                End Select


                ' Close window
                flagCanClose = True
                ' Closing with flagCanClose True makes FormClosing show the update splash.
                Me.Close()

            Else
                ' A failed validation keeps the dialog open with focus on the first bad field.
                flagCanClose = False
            End If

        Else
            'Close window
            flagCanClose = True
            ' flagCanClose has no effect here, because FormClosing skips its checks in View mode.
            Me.Close()

        End If


    End Sub

End Class
