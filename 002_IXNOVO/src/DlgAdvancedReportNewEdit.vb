' Dialog that creates, edits or shows one advanced report record for a vessel, together with the
' trends that belong to it. The report is either an external file or internal report XML, and the
' XML is rendered in an embedded document viewer. Load fills the controls from the record, builds
' the preview for internal reports and loads the trend grid; procSetUpButtons then decides what is
' editable from the open mode, the stored report type and the focused trend. An external file is
' copied into a staging folder when it is picked and moved to its final folder only after OK saves
' the record. Opening further windows goes through frmZALVINIA.ZALVINIA.ManageFrame, and
' RefreshDataTrends is the public hook for reloading the trend grid after a trend change.
Imports DevExpress.Office.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting.Control
Imports DevExpress.XtraReports.UI

Public Class dlgAdvancedReportNewEdit
    ''' <summary>
    ''' Set True at the start of each constructor and cleared only as the last step of Load, so it
    ''' marks the span in which controls are being filled from the record.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Close handshake. cbtOK_Click sets it True before closing, so FormClosing shows the update
    ''' splash; a close from any other route finds it False, flips it and closes without the splash.
    ''' FormClosed then overwrites it with the result of ManageFrame.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Expected to be "New", "Edit" or "View". It is read by procSetUpButtons, cbtOK_Click and the
    ''' closing handlers, and passed on to repAR and the trend dialogs; any other value leaves every
    ''' control editable.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' ItemStamp of the focused trend row, or empty when none is focused; it decides whether the
    ''' edit, delete and view trend actions are enabled.
    ''' </summary>
    Public SelectedTrendItemStamp As String = ""
    Dim Vessel As clsVessel
    ''' <summary>
    ''' Caller name checked in cbtOK_Click; only "AdvancedReportsManager" causes the owner form to
    ''' be refreshed after a save.
    ''' </summary>
    Public flagOpenFrom As String = ""

    ''' <summary>
    ''' Screen position used only when Tag is "POPUP"; both stay 0 when the four-argument
    ''' constructor is used.
    ''' </summary>
    Dim X, Y As Integer

    ''' <summary>
    ''' The record being edited. Control values are copied into it only in cbtOK_Click, except the
    ''' file name and XML, which the file button writes immediately.
    ''' </summary>
    Dim AdvancedReportEdited As clsMAAdvancedReport
    ''' <summary>
    ''' Report built from the internal XML and shown in docviewAdvancedReportOverview; print and
    ''' export read it back through the viewer's DocumentSource.
    ''' </summary>
    Dim ReportMaster As repAR

    ''' <summary>
    ''' Trends of this report, loaded from the vessel database and bound to gridTrends, so a data
    ''' source row index from gviewMainView indexes straight into this list.
    ''' </summary>
    Dim TrendsList As clsMATrendsList

    ''' <summary>
    ''' Stores the inputs and sets the spell checker culture from the application language: "Polish"
    ''' gives pl-PL, "English" gives en-US, and any other value leaves the designer culture in
    ''' place. No data is loaded here; that waits for Load.
    ''' </summary>
    Public Sub New(ByRef relAdvancedReportEdited As clsMAAdvancedReport, relVessel As clsVessel, relOpenMode As String, relOpenFrom As String)

        'This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()

        flagCanClose = False
        Vessel = relVessel
        AdvancedReportEdited = relAdvancedReportEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        Dim culture As Globalization.CultureInfo

        Select Case frmZALVINIA.ZALVINIA.SystemLanguage

            Case Is = "Polish"
                culture = New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = culture

            Case Is = "English"
                culture = New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = culture

        End Select

    End Sub


    ''' <summary>
    ''' Same as the four-argument constructor, but also keeps nX and nY, which Load uses to place
    ''' the form when its Tag is "POPUP".
    ''' </summary>
    Public Sub New(ByRef relAdvancedReportEdited As clsMAAdvancedReport, relVessel As clsVessel, relOpenMode As String, relOpenFrom As String, nX As Integer, nY As Integer)

        'This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()

        flagCanClose = False
        Vessel = relVessel
        AdvancedReportEdited = relAdvancedReportEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        Dim culture As Globalization.CultureInfo

        X = nX
        Y = nY

        Select Case frmZALVINIA.ZALVINIA.SystemLanguage

            Case Is = "Polish"
                culture = New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = culture

            Case Is = "English"
                culture = New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = culture
        End Select

    End Sub
    ''' <summary>
    ''' Scales fonts for the screen DPI, positions the form and hides the preview's document map. It
    ''' then loads the record, the trends and the button state in that order, and clears
    ''' flagLoadingData last.
    ''' </summary>
    Private Sub dlgAdvancedReportNewEdit_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim gr As System.Drawing.Graphics
        Dim Scale As Single

        gr = Me.CreateGraphics
        Scale = gr.DpiX

        ' At the standard 96 DPI the designer fonts are kept; otherwise each font is shrunk by 100
        ' / DpiX, so at 120 DPI a 9 pt font becomes 9 × 100 / 120 = 7.5 pt. The popup menu uses 96
        ' / DpiX instead, which gives 7.2 pt in the same case.
        If Scale = 96.0F Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog

        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100.0F / CSng(gr.DpiX))
            popmnuTrends.Font = New System.Drawing.Font(popmnuTrends.Font.FontFamily, popmnuTrends.Font.Size * 96.0F / CSng(gr.DpiX))

            lblHeader.Font = New System.Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100.0F / CSng(gr.DpiX), System.Drawing.FontStyle.Bold)

            cbtViewAdvancedReport.Font = New System.Drawing.Font(cbtViewAdvancedReport.Font.FontFamily, cbtViewAdvancedReport.Font.Size * 100.0F / CSng(gr.DpiX))

            cbtOK.Font = New System.Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100.0F / CSng(gr.DpiX))
            cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100.0F / CSng(gr.DpiX))

            cbtAdvancedReportFile.Font = New System.Drawing.Font(cbtAdvancedReportFile.Font.FontFamily, cbtAdvancedReportFile.Font.Size * 100.0F / CSng(gr.DpiX))

            cbtNewTrend.Font = New System.Drawing.Font(cbtNewTrend.Font.FontFamily, cbtNewTrend.Font.Size * 100.0F / CSng(gr.DpiX))
            cbtEditTrend.Font = New System.Drawing.Font(cbtEditTrend.Font.FontFamily, cbtEditTrend.Font.Size * 100.0F / CSng(gr.DpiX))
            cbtDeleteTrend.Font = New System.Drawing.Font(cbtDeleteTrend.Font.FontFamily, cbtDeleteTrend.Font.Size * 100.0F / CSng(gr.DpiX))

            cbtViewInternalAdvancedReport.Font = New System.Drawing.Font(cbtViewInternalAdvancedReport.Font.FontFamily, cbtViewInternalAdvancedReport.Font.Size * 100.0F / CSng(gr.DpiX))
            cbtPrintAdvancedReport.Font = New System.Drawing.Font(cbtPrintAdvancedReport.Font.FontFamily, cbtPrintAdvancedReport.Font.Size * 100.0F / CSng(gr.DpiX))
            cbtExportAdvancedReport.Font = New System.Drawing.Font(cbtExportAdvancedReport.Font.FontFamily, cbtExportAdvancedReport.Font.Size * 100.0F / CSng(gr.DpiX))

            txtAdvancedReportTitle.Font = New System.Drawing.Font(txtAdvancedReportTitle.Font.FontFamily, txtAdvancedReportTitle.Font.Size * 100.0F / CSng(gr.DpiX))
            cmbAdvancedReportType.Font = New System.Drawing.Font(cmbAdvancedReportType.Font.FontFamily, cmbAdvancedReportType.Font.Size * 100.0F / CSng(gr.DpiX))
            txtRemarks.Font = New System.Drawing.Font(txtRemarks.Font.FontFamily, txtRemarks.Font.Size * 100.0F / CSng(gr.DpiX))

            LabelControl1.Font = New System.Drawing.Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100.0F / CSng(gr.DpiX))
            LabelControl2.Font = New System.Drawing.Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100.0F / CSng(gr.DpiX))
            LabelControl3.Font = New System.Drawing.Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100.0F / CSng(gr.DpiX))
            LabelControl4.Font = New System.Drawing.Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100.0F / CSng(gr.DpiX))

            gridTrends.Font = New System.Drawing.Font(gridTrends.Font.FontFamily, gridTrends.Font.Size * 100.0F / CSng(gr.DpiX))
            colTrendTitle.AppearanceHeader.Font = New System.Drawing.Font(colTrendTitle.AppearanceHeader.Font.FontFamily, colTrendTitle.AppearanceHeader.Font.Size * 100.0F / CSng(gr.DpiX))
            colTrendTitle.AppearanceCell.Font = New System.Drawing.Font(colTrendTitle.AppearanceCell.Font.FontFamily, colTrendTitle.AppearanceCell.Font.Size * 100.0F / CSng(gr.DpiX))
            colTrendUnitTitle.AppearanceHeader.Font = New System.Drawing.Font(colTrendUnitTitle.AppearanceHeader.Font.FontFamily, colTrendUnitTitle.AppearanceHeader.Font.Size * 100.0F / CSng(gr.DpiX))
            colTrendUnitTitle.AppearanceCell.Font = New System.Drawing.Font(colTrendUnitTitle.AppearanceCell.Font.FontFamily, colTrendUnitTitle.AppearanceCell.Font.Size * 100.0F / CSng(gr.DpiX))


            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        gr.Dispose()

        ' A "POPUP" tag places the form at the X, Y passed to the constructor; any other tag, or
        ' no tag, leaves sizing to GetFormSize.
        If Not IsNothing(Me.Tag) Then
            If Me.Tag.ToString = "POPUP" Then
                SetFormLocation(Me, X, Y)
            Else
                GetFormSize(Me, True)
            End If
        Else
            GetFormSize(Me, True)
        End If

        docviewAdvancedReportOverview.SetDocumentMapVisibility(False)

        ' Order matters: the record fills the type combo that procSetUpButtons reads, and
        ' TrendsList must exist before the grid's focus handler indexes into it.
        Me.procGetAdvancedReportData()
        Me.porcGetTrendsData()
        Me.procSetUpButtons()
        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Refreshes the main form whenever this dialog loses activation.
    ''' </summary>
    Private Sub dlgAdvancedReportNewEdit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the window size, then reports the close of this vessel's "ADVRDLG" frame to
    ''' ManageFrame and keeps its result in flagCanClose.
    ''' </summary>
    Private Sub dlgAdvancedReportNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        SaveFormSize(Me, Nothing)
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "ADVRDLG" & Vessel.ItemStamp, 2, flagOpenMode)

    End Sub

    ''' <summary>
    ''' Never cancels the close. Outside View mode the splash appears only when flagCanClose is
    ''' already True, which cbtOK_Click arranges; a Cancel or title-bar close arrives with False and
    ''' just sets it.
    ''' </summary>
    Private Sub dlgAdvancedReportNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagOpenMode <> "View" Then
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
    ''' GetFocusedDataSourceRowIndex returning Integer.MinValue is treated as no focused row and
    ''' clears the selection. Any other index addresses TrendsList directly, because the grid is
    ''' bound to it.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged

        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedTrendItemStamp = TrendsList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedTrendItemStamp = ""
        End If

        Call Me.procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Ignored in View mode. Otherwise it opens the trend for editing when edit is enabled, or for
    ''' viewing when the View menu item is enabled.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick
        If flagOpenMode <> "View" Then
            If cbtEditTrend.Enabled Then
                procEditTrend()
            Else
                If ViewTrend.Enabled Then
                    procViewTrend()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the record into the controls. For an internal report that has a file name, the stored
    ''' XML is written as UTF-8 into a memory stream and handed to a new repAR, which becomes the
    ''' viewer's document. The preview is then generated and zoomed to a whole page. File reports
    ''' get no preview.
    ''' </summary>
    Private Sub procGetAdvancedReportData()

        With AdvancedReportEdited

            txtAdvancedReportTitle.Text = .AdvancedReportTitle
            cmbAdvancedReportType.EditValue = .AdvancedReportType
            cbtAdvancedReportFile.Text = .AdvancedReportFile
            txtRemarks.Text = .AdvancedReportDescription

            If .AdvancedReportFile <> "" And .AdvancedReportType = "Internal" Then
                Dim memStream = New System.IO.MemoryStream()
                memStream.Write(.AdvancedReportXml, System.Text.Encoding.UTF8)

                ReportMaster = New repAR(flagOpenMode, memStream, AdvancedReportEdited, frmZALVINIA.ZALVINIA.User, Vessel)
                docviewAdvancedReportOverview.DocumentSource = ReportMaster
                docviewAdvancedReportOverview.InitiateDocumentCreation()
                docviewAdvancedReportOverview.ViewWholePage()

            End If


        End With

    End Sub

    ''' <summary>
    ''' Loads the trends for this report's ItemStamp from the vessel database and binds them to the
    ''' grid.
    ''' </summary>
    Private Sub porcGetTrendsData()

        TrendsList = New clsMATrendsList(AdvancedReportEdited.ItemStamp, Vessel.DatabaseConnectionString)
        gridTrends.DataSource = TrendsList
        gridTrends.MainView.RefreshData()

    End Sub

    ''' <summary>
    ''' Recomputed after every change that can affect it: load, report type change, file button,
    ''' focus change and trend refresh.
    ''' </summary>
    Private Sub procSetUpButtons()

        ' Built from the stored title, so edits in the title box appear in the caption only after
        ' the record is updated.
        Me.Text = "Advanced report: " & AdvancedReportEdited.AdvancedReportTitle & " - [" & flagOpenMode & "]"

        ' Starts from the fully editable state; the mode branches below only tighten it, so an
        ' unknown mode keeps this state.
        txtAdvancedReportTitle.Properties.ReadOnly = False
        cmbAdvancedReportType.Enabled = True
        cbtAdvancedReportFile.Properties.Buttons(0).Enabled = True
        cbtAdvancedReportFile.Properties.Buttons(1).Enabled = True
        txtRemarks.Properties.ReadOnly = False
        panButtons.Enabled = True
        stackButtons.Enabled = True
        popmnuTrends.Enabled = True
        cbtOK.Visible = True


        Select Case flagOpenMode

            Case Is = "New"

                txtAdvancedReportTitle.Properties.ReadOnly = False
                cmbAdvancedReportType.Enabled = True

                ' Type "File" allows only the external-file button (index 0), and "Internal" only
                ' the load-XML button (index 1). With any other combo text, both stay enabled from
                ' the reset above.
                Select Case cmbAdvancedReportType.Text

                    Case Is = "File"
                        cbtAdvancedReportFile.Properties.Buttons(0).Enabled = True
                        cbtAdvancedReportFile.Properties.Buttons(1).Enabled = False

                    Case Is = "Internal"
                        cbtAdvancedReportFile.Properties.Buttons(0).Enabled = False
                        cbtAdvancedReportFile.Properties.Buttons(1).Enabled = True

                End Select

                txtRemarks.Properties.ReadOnly = False
                panButtons.Enabled = True
                stackButtons.Enabled = True
                popmnuTrends.Enabled = True
                cbtOK.Visible = True

            Case Is = "Edit"

                txtAdvancedReportTitle.Properties.ReadOnly = False
                cmbAdvancedReportType.Enabled = True

                Select Case cmbAdvancedReportType.Text

                    Case Is = "File"
                        cbtAdvancedReportFile.Properties.Buttons(0).Enabled = True
                        cbtAdvancedReportFile.Properties.Buttons(1).Enabled = False

                    Case Is = "Internal"
                        cbtAdvancedReportFile.Properties.Buttons(0).Enabled = False
                        cbtAdvancedReportFile.Properties.Buttons(1).Enabled = True

                End Select

                txtRemarks.Properties.ReadOnly = False
                panButtons.Enabled = True
                stackButtons.Enabled = True
                popmnuTrends.Enabled = True
                cbtOK.Visible = True

            ' View mode locks every input. Disabling panButtons and stackButtons also disables the
            ' trend buttons inside them, whatever the per-button settings below say.
            Case Is = "View"
                txtAdvancedReportTitle.Properties.ReadOnly = True
                cmbAdvancedReportType.Enabled = False
                cbtAdvancedReportFile.Properties.Buttons(0).Enabled = False
                cbtAdvancedReportFile.Properties.Buttons(1).Enabled = False

                txtRemarks.Properties.ReadOnly = True
                panButtons.Enabled = False
                stackButtons.Enabled = False
                popmnuTrends.Enabled = False

                ' A popup view is slightly transparent and hides OK, leaving Cancel as the way
                ' out.
                If Not IsNothing(Me.Tag) AndAlso Me.Tag.ToString = "POPUP" Then
                    Me.Opacity = 0.9
                    cbtOK.Visible = False
                Else
                    Me.Opacity = 1.0
                    cbtOK.Visible = True
                End If

        End Select

        ' These checks use the type stored on the record, not the combo text. For example, a
        ' "File" record with a file name enables cbtViewAdvancedReport, while an "Internal" record
        ' with empty XML disables view, print and export.
        If cbtAdvancedReportFile.Text <> "" And AdvancedReportEdited.AdvancedReportType = "File" Then
            cbtViewAdvancedReport.Enabled = True
        Else
            cbtViewAdvancedReport.Enabled = False
        End If

        If AdvancedReportEdited.AdvancedReportXml <> "" And AdvancedReportEdited.AdvancedReportType = "Internal" Then
            cbtViewInternalAdvancedReport.Enabled = True
            cbtPrintAdvancedReport.Enabled = True
            cbtExportAdvancedReport.Enabled = True
        Else
            cbtViewInternalAdvancedReport.Enabled = False
            cbtPrintAdvancedReport.Enabled = False
            cbtExportAdvancedReport.Enabled = False
        End If

        ' A new trend can always be added; edit, delete and view need a focused trend.
        If SelectedTrendItemStamp <> "" Then    ' position selected

            cbtNewTrend.Enabled = True
            cbtEditTrend.Enabled = True
            cbtDeleteTrend.Enabled = True

            NewTrend.Enabled = True
            EditTrend.Enabled = True
            DeleteTrend.Enabled = True
            ViewTrend.Enabled = True

        Else

            cbtNewTrend.Enabled = True
            cbtEditTrend.Enabled = False
            cbtDeleteTrend.Enabled = False

            NewTrend.Enabled = True
            EditTrend.Enabled = False
            DeleteTrend.Enabled = False
            ViewTrend.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' An error text from provErrEntry marks the control invalid: the text is shown after a fixed
    ''' prefix, focus goes back to the control and True is returned. A non-zero Length converts to
    ''' True here, so an empty text returns False.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            ValidatedControl.Focus()
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Sets or clears the error text on the text box, and an empty box always gets the error.
    ''' cancel_event is received by value, so the caller's flag is not changed; the error text is
    ''' what funIsInvalidField later checks.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)

        If (myTextBox.Text.Length = 0) Then
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    ''' <summary>
    ''' Button-edit counterpart of procValidateTxtNoEmptyDX, with the same error text and rules.
    ''' </summary>
    Private Sub procValidateCbtNoEmptyDX(ByVal myButtonEdit As DevExpress.XtraEditors.ButtonEdit, ByVal cancel_event As Boolean)

        If (myButtonEdit.Text.Length = 0) Then
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(myButtonEdit, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myButtonEdit, "")
        End If

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the title box, including the forced focus moves in
    ''' funValidateControls.
    ''' </summary>
    Private Sub txtAdvancedReportTitle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAdvancedReportTitle.Validating
        procValidateTxtNoEmptyDX(txtAdvancedReportTitle, e.Cancel)
    End Sub

    Private Sub cbtAdvancedReportFile_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbtAdvancedReportFile.Validating
        procValidateCbtNoEmptyDX(cbtAdvancedReportFile, e.Cancel)
    End Sub

    ''' <summary>
    ''' Moving focus onto a control and then to btnHelp makes it raise Validating, so its error text
    ''' is current before funIsInvalidField reads it. The title is checked before the file box, and
    ''' the first failure returns False. Both must be non-empty, so an internal report also needs a
    ''' file name.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        Me.txtAdvancedReportTitle.Focus()
        Me.btnHelp.Focus()

        If funIsInvalidField(txtAdvancedReportTitle) Then Return False

        Me.cbtAdvancedReportFile.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(cbtAdvancedReportFile) Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Switching the type only changes which file buttons are enabled; the record's type is updated
    ''' in cbtOK_Click.
    ''' </summary>
    Private Sub cmbAdvancedReportType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAdvancedReportType.SelectedIndexChanged

        Call procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Button 0 attaches an external file, button 1 loads report XML from a file, and button 2
    ''' saves the current XML to a file. On buttons 0 and 1, a cancelled dialog, a missing file or
    ''' an oversized file puts AdvancedReportFileGhost back as the file name and tells the user.
    ''' </summary>
    Private Sub cbtAdvancedReportFile_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cbtAdvancedReportFile.ButtonClick

        Dim Path As String = ""
        Dim FileName As String = ""
        Dim CopiedName As String = ""

        Select Case e.Button.Index

            Case Is = 0

                dlgEncloseFileExternal.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                If dlgEncloseFileExternal.ShowDialog = DialogResult.OK Then
                    Path = dlgEncloseFileExternal.FileName
                    FileName = dlgEncloseFileExternal.SafeFileName

                    Dim nfo As New System.IO.FileInfo(Path)
                    If nfo.Exists Then

                        ' The limit is in kilobytes: with DocumentEnclosureMaxSize set to 500,
                        ' files of up to 512000 bytes are accepted.
                        If nfo.Length <= frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize * 1024 Then
                            ' The copy is named from the first 10 characters of the report's
                            ' ItemStamp plus the source extension, so stamp ABCDEFGHIJKL and
                            ' report.pdf give AR_ABCDEFGHIJ.pdf. The stamp needs at least 10
                            ' characters or Substring throws. The copy lands in the index 5
                            ' folder, overwriting any earlier pick, and MoveStagedReportFile moves
                            ' it after a successful save.
                            CopiedName = "AR_" & AdvancedReportEdited.ItemStamp.Substring(0, 10) & nfo.Extension
                            Me.cbtAdvancedReportFile.Text = CopiedName
                            AdvancedReportEdited.AdvancedReportFile = CopiedName
                            nfo.CopyTo(Vessel.VesselPaths.VesselPathCollection(5).Path & CopiedName, True)
                        Else
                            Me.cbtAdvancedReportFile.Text = AdvancedReportEdited.AdvancedReportFileGhost
                            AdvancedReportEdited.AdvancedReportFile = AdvancedReportEdited.AdvancedReportFileGhost
                            XtraMessageBox.Show("File size abowe " & frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize.ToString & " kB. No file enclosed", "Advanced report file load", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Else
                        Me.cbtAdvancedReportFile.Text = AdvancedReportEdited.AdvancedReportFileGhost
                        AdvancedReportEdited.AdvancedReportFile = AdvancedReportEdited.AdvancedReportFileGhost
                        XtraMessageBox.Show("File not found", "Advanced report file load", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If


                Else
                    Me.cbtAdvancedReportFile.Text = AdvancedReportEdited.AdvancedReportFileGhost
                    AdvancedReportEdited.AdvancedReportFile = AdvancedReportEdited.AdvancedReportFileGhost
                    XtraMessageBox.Show("No file enclosed", "Advanced report file load", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case Is = 1

                dlgEncloseFileInternal.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                If dlgEncloseFileInternal.ShowDialog = DialogResult.OK Then
                    Path = dlgEncloseFileInternal.FileName
                    FileName = dlgEncloseFileInternal.SafeFileName


                    Dim nfo As New System.IO.FileInfo(Path)


                    If nfo.Exists Then

                        Dim memStream = New System.IO.MemoryStream()

                        ' Unlike button 0, this keeps the file's own name, applies no size check
                        ' and makes no copy. The whole text becomes AdvancedReportXml at once,
                        ' before OK, and the preview is rebuilt from it as in
                        ' procGetAdvancedReportData.
                        Me.cbtAdvancedReportFile.Text = FileName
                        AdvancedReportEdited.AdvancedReportFile = FileName

                        AdvancedReportEdited.AdvancedReportXml = My.Computer.FileSystem.ReadAllText(Path)

                        'After reading and successfully converting your string into bytes:
                        memStream.Write(AdvancedReportEdited.AdvancedReportXml, System.Text.Encoding.UTF8)

                        ReportMaster = New repAR(flagOpenMode, memStream, AdvancedReportEdited, frmZALVINIA.ZALVINIA.User, Vessel)
                        docviewAdvancedReportOverview.DocumentSource = ReportMaster
                        docviewAdvancedReportOverview.InitiateDocumentCreation()
                        docviewAdvancedReportOverview.ViewWholePage()

                    Else
                        Me.cbtAdvancedReportFile.Text = AdvancedReportEdited.AdvancedReportFileGhost
                        AdvancedReportEdited.AdvancedReportFile = AdvancedReportEdited.AdvancedReportFileGhost
                        XtraMessageBox.Show("File not found", "Advanced report file load", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If


                Else
                    Me.cbtAdvancedReportFile.Text = AdvancedReportEdited.AdvancedReportFileGhost
                    AdvancedReportEdited.AdvancedReportFile = AdvancedReportEdited.AdvancedReportFileGhost
                    XtraMessageBox.Show("No file enclosed", "Advanced report file load", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case Is = 2

                dlgSaveInternalFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                If dlgSaveInternalFile.ShowDialog = DialogResult.OK Then
                    Path = dlgSaveInternalFile.FileName
                    ' Overwrites the chosen file, since append is False, with the XML as UTF-8;
                    ' the record itself is not changed.
                    My.Computer.FileSystem.WriteAllText(Path, AdvancedReportEdited.AdvancedReportXml, False, System.Text.Encoding.UTF8)
                End If

        End Select

        ' Refreshes enabling, since the file name and XML may have changed.
        Call procSetUpButtons()

    End Sub

    ''' <summary>
    ''' File reports are opened with the program associated with the file. Internal reports open in
    ''' a separate ribbon preview built from a fresh repAR, leaving the embedded preview untouched.
    ''' </summary>
    Private Sub cbtViewAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtViewAdvancedReport.Click

        Select Case AdvancedReportEdited.AdvancedReportType

            Case Is = "File"

                Try

                    ' The folder depends on whether the file has been saved. A new record's file
                    ' is still staged at index 5. An existing record whose name equals
                    ' AdvancedReportFileGhost is read from index 6, and a newly picked name from
                    ' index 5.
                    If AdvancedReportEdited.IsNew Then

                        Select Case New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & AdvancedReportEdited.AdvancedReportFile).Exists
                            Case Is = False
                                XtraMessageBox.Show("File not found !", "Advanced report file view", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Case Is = True
                                Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & AdvancedReportEdited.AdvancedReportFile, "r")
                        End Select

                    Else

                        If AdvancedReportEdited.AdvancedReportFile = AdvancedReportEdited.AdvancedReportFileGhost Then

                            Select Case New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(6).Path & AdvancedReportEdited.AdvancedReportFile).Exists
                                Case Is = False
                                    XtraMessageBox.Show("File not found !", "Advanced report file view", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Case Is = True
                                    Process.Start(Vessel.VesselPaths.VesselPathCollection(6).Path & AdvancedReportEdited.AdvancedReportFile, "r")
                            End Select

                        Else

                            Select Case New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & AdvancedReportEdited.AdvancedReportFile).Exists
                                Case Is = False
                                    XtraMessageBox.Show("File not found !", "Advanced report file view", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Case Is = True
                                    Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & AdvancedReportEdited.AdvancedReportFile, "r")
                            End Select

                        End If

                    End If

                Catch
                    ' Any exception from the lookup or from Process.Start is reported as a missing
                    ' file.
                    XtraMessageBox.Show("File not found !", "Advanced report file view", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try

            Case Is = "Internal"
                ' Empty XML opens nothing.
                If AdvancedReportEdited.AdvancedReportXml <> "" Then
                    Dim memStream = New System.IO.MemoryStream()

                    memStream.Write(AdvancedReportEdited.AdvancedReportXml, System.Text.Encoding.UTF8)

                    Dim MyReportMaster As New repAR(flagOpenMode, memStream, AdvancedReportEdited, frmZALVINIA.ZALVINIA.User, Vessel)
                    MyReportMaster.ShowRibbonPreview()

                End If

        End Select

    End Sub

    ''' <summary>
    ''' HelpFilesViewer chooses between the built-in frmHelp and the default web browser.
    ''' HelpFilesLocation chooses where the page comes from, and HelpLanguage chooses the Polish
    ''' page (POL suffix) or the English one. Any other setting value does nothing.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            Case Is = "Help viewer"

                ' frmHelp opens only if ManageFrame admits another "Help" frame.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim frmHelp = New frmHelp

                    frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                        Case Is = "On-line"
                            ' An on-line setting falls back to the local server when
                            ' TestInternetConnection fails.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                frmHelp.HelpFilesLocation = "On-line"
                            Else
                                frmHelp.HelpFilesLocation = "Local server"
                            End If

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmHelp.HelpFile = "9100_AdvancedReportNewEditDelete.html"
                                Case Is = "Polish"
                                    frmHelp.HelpFile = "9100_AdvancedReportNewEditDeletePOL.html"
                            End Select

                        Case Is = "Local server"
                            frmHelp.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmHelp.HelpFile = "9100_AdvancedReportNewEditDelete.html"
                                Case Is = "Polish"
                                    frmHelp.HelpFile = "9100_AdvancedReportNewEditDeletePOL.html"
                            End Select
                    End Select

                    frmHelp.Show()

                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ' The browser route has no connection test and no ManageFrame gate.
            Case Is = "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                    Case Is = "On-line"

                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9100_AdvancedReportNewEditDelete.html")
                            Case Is = "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9100_AdvancedReportNewEditDeletePOL.html")
                        End Select

                    Case Is = "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9100_AdvancedReportNewEditDelete.html")
                            Case Is = "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9100_AdvancedReportNewEditDeletePOL.html")
                        End Select

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Closes without saving; FormClosing sees flagCanClose as False, so no splash is shown.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' In View mode this just closes. Otherwise, once validation passes, it copies the controls
    ''' into the record and saves it. "New" refuses a title that IsAdvancedReport already finds, and
    ''' "Edit" updates in place. A save counts as successful only when the update returns 1.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        If flagOpenMode <> "View" Then

            If funValidateControls() Then

                With AdvancedReportEdited

                    .AdvancedReportTitle = Me.txtAdvancedReportTitle.Text
                    .AdvancedReportType = Me.cmbAdvancedReportType.Text
                    .AdvancedReportFile = Me.cbtAdvancedReportFile.Text
                    .AdvancedReportDescription = Me.txtRemarks.Text

                    Select Case flagOpenMode

                        Case Is = "New"

                            If Not .IsAdvancedReport(.AdvancedReportTitle, Vessel.DatabaseConnectionString) Then

                                If .UpdateNew(False, "") <> 1 Then
                                    XtraMessageBox.Show("Advanced report not added.", "Advanced report", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    ' A saved file report has its staged copy moved from index 5
                                    ' to index 6.
                                    If .AdvancedReportType = "File" Then
                                        MoveStagedReportFile(.AdvancedReportFile)
                                    End If

                                    ' Records the saved ItemStamp as the selected key of the
                                    ' "gridAR" grid in this vessel's "ADVREP" frame. When the
                                    ' dialog was opened from the manager, that key is passed back
                                    ' so the manager can reselect the row; the cast requires the
                                    ' owner to be a frmAdvancedReportsManager.
                                    frmZALVINIA.ZALVINIA.Frames("ADVREP" & Vessel.ItemStamp).ItemSelectedKeys("gridAR").ItemKey = .ItemStamp

                                    Select Case flagOpenFrom

                                        Case Is = "AdvancedReportsManager"
                                            CType(Me.Owner, frmAdvancedReportsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("ADVREP" & Vessel.ItemStamp).ItemSelectedKeys("gridAR").ItemKey,
                                                                                                  flagOpenMode)
                                        ' Other callers get no refresh.
                                        Case Is = "JobNewEdit"
                                        Case Is = "JobLayoutNewEdit"

                                        Case Is = ""

                                    End Select

                                End If

                            Else
                                XtraMessageBox.Show("Advanced report already exists.", "Advanced report", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                        Case Is = "Edit"

                            If .UpdateEdit(False, "") <> 1 Then
                                XtraMessageBox.Show("Advanced report not updated.", "Advanced report", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else

                                ' On edit the file is moved only if it was replaced, that is, if
                                ' its name differs from AdvancedReportFileGhost.
                                If .AdvancedReportType = "File" And .AdvancedReportFile <> .AdvancedReportFileGhost Then
                                    MoveStagedReportFile(.AdvancedReportFile)
                                End If

                                frmZALVINIA.ZALVINIA.Frames("ADVREP" & Vessel.ItemStamp).ItemSelectedKeys("gridAR").ItemKey = .ItemStamp

                                Select Case flagOpenFrom

                                    Case Is = "AdvancedReportsManager"
                                        CType(Me.Owner, frmAdvancedReportsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("ADVREP" & Vessel.ItemStamp).ItemSelectedKeys("gridAR").ItemKey,
                                                                                                  flagOpenMode)
                                    Case Is = "JobNewEdit"
                                    Case Is = "JobLayoutNewEdit"

                                    Case Is = ""

                                End Select

                            End If

                    End Select

                End With

                ' Reached after any save outcome, including a duplicate title or a failed update.
                ' Setting flagCanClose first makes FormClosing show the update splash.
                flagCanClose = True

                Me.Close()

            Else
                ' Validation failed, so the dialog stays open with focus on the invalid field.
                flagCanClose = False
            End If

        Else
            flagCanClose = True
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Reloads the trend grid after a trend change; the parameter shadows the field of the same
    ''' name. "New" rebuilds the list and focuses the given trend. "Edit" reloads only that trend in
    ''' place and refocuses it. "Delete" rebuilds the list without refocusing. Any other mode only
    ''' refreshes the buttons.
    ''' </summary>
    Public Sub RefreshDataTrends(SelectedTrendItemStamp As String, RefreshMode As String)

        Select Case RefreshMode
            Case Is = "New"
                TrendsList = New clsMATrendsList(AdvancedReportEdited.ItemStamp, Vessel.DatabaseConnectionString)
                gridTrends.DataSource = TrendsList
                gridTrends.MainView.RefreshData()

                RemoteSelectTrend(SelectedTrendItemStamp)

            Case Is = "Edit"

                ' Stops at the first matching stamp; if none matches, nothing is reloaded, but the
                ' grid is still rebound.
                For i = 0 To TrendsList.Count - 1
                    If TrendsList(i).ItemStamp = SelectedTrendItemStamp Then
                        TrendsList(i).LoadByItemStamp(TrendsList(i).ItemStamp)
                        Exit For
                    End If
                Next

                gridTrends.DataSource = TrendsList
                gridTrends.MainView.RefreshData()

                RemoteSelectTrend(SelectedTrendItemStamp)


            Case Is = "Delete"

                TrendsList = New clsMATrendsList(AdvancedReportEdited.ItemStamp, Vessel.DatabaseConnectionString)
                gridTrends.DataSource = TrendsList
                gridTrends.MainView.RefreshData()

        End Select

        Call Me.procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Stores the stamp as the selection and searches the ItemStamp column's display text from row
    ''' 0. Integer.MinValue means not found and leaves focus unchanged. If the lookup throws,
    ''' intRowHandle keeps 0 and the first row is focused.
    ''' </summary>
    Public Sub RemoteSelectTrend(ByVal relSelectedTrendItemStamp As String)

        Dim intRowHandle As Integer = 0
        Dim col As GridColumn

        col = gviewMainView.Columns("ItemStamp")
        Try
            SelectedTrendItemStamp = relSelectedTrendItemStamp
            intRowHandle = gviewMainView.LocateByDisplayText(0, col, SelectedTrendItemStamp)
        Catch ex As Exception
        End Try

        If intRowHandle <> Integer.MinValue Then
            gviewMainView.FocusedRowHandle = intRowHandle
        End If

    End Sub

    ''' <summary>
    ''' Captures the focused trend's stamp and opens dlgTrendNewEdit in "New" mode, modally, if
    ''' ManageFrame admits another "TRENDLG" frame for this vessel.
    ''' </summary>
    Private Sub procNewTrend()

        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedTrendItemStamp = TrendsList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedTrendItemStamp = ""
        End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRENDLG" & Vessel.ItemStamp, 2, "New") Then
            Dim dlgTrendNewEdit = New dlgTrendNewEdit(SelectedTrendItemStamp, AdvancedReportEdited.ItemStamp, Vessel, "New", "AdvancedReportNewEdit")
            dlgTrendNewEdit.ShowDialog(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub procEditTrend()

        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedTrendItemStamp = TrendsList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedTrendItemStamp = ""
        End If

        ' Edit and View open the trend dialog modeless with this form as owner, so the grid stays
        ' usable while it is open.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRENDLG" & Vessel.ItemStamp, 2, "Edit") Then
            Dim dlgTrendNewEdit = New dlgTrendNewEdit(SelectedTrendItemStamp, AdvancedReportEdited.ItemStamp, Vessel, "Edit", "AdvancedReportNewEdit")
            dlgTrendNewEdit.Show(Me)

        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub procViewTrend()

        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedTrendItemStamp = TrendsList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedTrendItemStamp = ""
        End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRENDLG" & Vessel.ItemStamp, 2, "View") Then
            Dim dlgTrendNewEdit = New dlgTrendNewEdit(SelectedTrendItemStamp, AdvancedReportEdited.ItemStamp, Vessel, "View", "AdvancedReportNewEdit")
            dlgTrendNewEdit.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Asks first, then loads the focused trend by its stamp and deletes it; any result other than
    ''' 1 counts as failure. Answering No also shows "Trend not deleted".
    ''' </summary>
    Private Sub procDeleteTrend()

        If XtraMessageBox.Show("Delete selected trend?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
                SelectedTrendItemStamp = TrendsList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
            Else
                SelectedTrendItemStamp = ""
            End If

            Dim Trend = New clsMATrends(Vessel.DatabaseConnectionString)

            Trend.LoadByItemStamp(SelectedTrendItemStamp)

            If Trend.UpdateDelete(False, "") = 1 Then

                ' The list is rebuilt from the database rather than having the row removed
                ' locally.
                Call RefreshDataTrends(SelectedTrendItemStamp, "Delete")
                Me.procSetUpButtons()
            Else
                XtraMessageBox.Show("Trend not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            XtraMessageBox.Show("Trend not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' The cbt buttons and the popup menu items call the same procedures, so both routes behave
    ''' alike.
    ''' </summary>
    Private Sub cbtNewTrend_Click(sender As Object, e As EventArgs) Handles cbtNewTrend.Click
        procNewTrend()
    End Sub

    Private Sub cbtEditTrend_Click(sender As Object, e As EventArgs) Handles cbtEditTrend.Click
        Call procEditTrend()
    End Sub

    Private Sub cbtDeleteTrend_Click(sender As Object, e As EventArgs) Handles cbtDeleteTrend.Click
        Call procDeleteTrend()
    End Sub

    Private Sub NewTrend_Click(sender As Object, e As EventArgs) Handles NewTrend.Click
        procNewTrend()
    End Sub

    Private Sub EditTrend_Click(sender As Object, e As EventArgs) Handles EditTrend.Click
        Call procEditTrend()
    End Sub

    Private Sub DeleteTrend_Click(sender As Object, e As EventArgs) Handles DeleteTrend.Click
        Call procDeleteTrend()
    End Sub

    Private Sub ViewTrend_Click(sender As Object, e As EventArgs) Handles ViewTrend.Click
        Call procViewTrend()
    End Sub

    ''' <summary>
    ''' The staged file is copied to index 6 with overwrite and then deleted, so it ends up in one
    ''' place only. A file missing from index 5 is reported.
    ''' </summary>
    Private Sub MoveStagedReportFile(ReportFile As String)
        ' Folder paths are joined to the file name by plain concatenation, so each configured path
        ' must end with a separator.
        Dim nfo As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & ReportFile)
        If nfo.Exists Then
            nfo.CopyTo(Vessel.VesselPaths.VesselPathCollection(6).Path & ReportFile, True)
            nfo.Delete()
        Else
            XtraMessageBox.Show("Advanced report not found in \temp location.", "Advanced report", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens the internal report dialog for the record, modeless, when XML exists and ManageFrame
    ''' admits this vessel's "ADVIDLG" frame.
    ''' </summary>
    Private Sub docviewAdvancedReportOverview_DoubleClick(sender As Object, e As EventArgs) Handles docviewAdvancedReportOverview.DoubleClick
        Dim dlgAdvancedReporInternalEdit As dlgAdvancedReporInternalEdit

        If AdvancedReportEdited.AdvancedReportXml <> "" Then
            If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADVIDLG" & Vessel.ItemStamp, 1, "View") Then
                dlgAdvancedReporInternalEdit = New dlgAdvancedReporInternalEdit(AdvancedReportEdited, Vessel)
                dlgAdvancedReporInternalEdit.Show(Me)
            Else
                XtraMessageBox.Show("Can't open more windows.", "Advanced report", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same steps as double-clicking the preview.
    ''' </summary>
    Private Sub cbtViewInternalAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtViewInternalAdvancedReport.Click
        Dim dlgAdvancedReporInternalEdit As dlgAdvancedReporInternalEdit

        If AdvancedReportEdited.AdvancedReportXml <> "" Then
            If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADVIDLG" & Vessel.ItemStamp, 1, "View") Then
                dlgAdvancedReporInternalEdit = New dlgAdvancedReporInternalEdit(AdvancedReportEdited, Vessel)
                dlgAdvancedReporInternalEdit.Show(Me)
            Else
                XtraMessageBox.Show("Can't open more windows.", "Advanced report", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' DocumentSource must already hold a repAR, set either by procGetAdvancedReportData or by the
    ''' load-XML button; the button is enabled only for an internal report with XML.
    ''' </summary>
    Private Sub cbtPrintAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtPrintAdvancedReport.Click

        CType(docviewAdvancedReportOverview.DocumentSource, repAR).PrintDialog()

    End Sub

    ''' <summary>
    ''' FilterIndex is 1-based and must follow the dialog's filter order: 1 CSV, 2 DOCX, 3 HTML, 4
    ''' JPEG image, 5 MHT, 6 PDF, 7 RTF, 8 XLSX. Any other index writes nothing.
    ''' </summary>
    Private Sub cbtExportAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtExportAdvancedReport.Click

        Dim Path As String = ""

        dlgExportAdvancedReport.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        If dlgExportAdvancedReport.ShowDialog = DialogResult.OK Then
            Path = dlgExportAdvancedReport.FileName

            Select Case dlgExportAdvancedReport.FilterIndex

                Case Is = 1
                    CType(docviewAdvancedReportOverview.DocumentSource, repAR).ExportToCsv(Path)
                Case Is = 2
                    CType(docviewAdvancedReportOverview.DocumentSource, repAR).ExportToDocx(Path)
                Case Is = 3
                    CType(docviewAdvancedReportOverview.DocumentSource, repAR).ExportToHtml(Path)
                Case Is = 4
                    CType(docviewAdvancedReportOverview.DocumentSource, repAR).ExportToImage(Path, Drawing.Imaging.ImageFormat.Jpeg)
                Case Is = 5
                    CType(docviewAdvancedReportOverview.DocumentSource, repAR).ExportToMht(Path)
                Case Is = 6
                    CType(docviewAdvancedReportOverview.DocumentSource, repAR).ExportToPdf(Path)
                Case Is = 7
                    CType(docviewAdvancedReportOverview.DocumentSource, repAR).ExportToRtf(Path)
                Case Is = 8
                    CType(docviewAdvancedReportOverview.DocumentSource, repAR).ExportToXlsx(Path)
            End Select

        End If

    End Sub

End Class
