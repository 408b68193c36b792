' Lets the user pick a stored advanced report, shows its file name and description, and on OK
' copies that report's template file into a second vessel folder under a fresh unique name and
' records that name on the owning job report dialog. The plain constructor starts with no choice;
' the stamp constructor preloads one record, and Load then makes the title combo read-only.
' flagLoadingData blocks the selection handler while the constructors fill the controls. OK reads
' the file name from strAdvancedReportFileScheme, while View reads it from AdvancedReportSelected.
' OK casts Owner to dlgJobReportNewEdit, so the dialog must be shown with that form as owner.
Imports DevExpress.XtraEditors

Public Class dlgAdvancedReportEnclose

    ''' <summary>
    ''' Set True by both constructors and cleared only at the end of Load, so SelectedIndexChanged
    ''' events raised while the combo is filled or its Text is set are ignored.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    Private flagIsAdvancedReportPredefined As Boolean = False

    ''' <summary>
    ''' Decides which branch FormClosing takes; the constructors, the selection handler and OK all
    ''' set it.
    ''' </summary>
    Public flagCanClose As Boolean = False

    Private Vessel As clsVessel

    Private AdvancedReportList As clsMAAdvancedReportList
    Private AdvancedReportSelected As clsMAAdvancedReport

    ''' <summary>
    ''' Template file name, relative to VesselPathCollection(6); an empty value makes OK clear the
    ''' owner's advanced report instead of copying.
    ''' </summary>
    Private strAdvancedReportFileScheme As String = ""
    ''' <summary>
    ''' Name of the copy created by OK in VesselPathCollection(5).
    ''' </summary>
    Private strAdvancedReportFileReport As String = ""

    ''' <summary>
    ''' Opens with nothing chosen, so flagCanClose and the View button start off.
    ''' </summary>
    Public Sub New(relVessel As clsVessel)

        flagLoadingData = True

        InitializeComponent()

        Me.flagCanClose = False

        Vessel = relVessel

        AdvancedReportList = New clsMAAdvancedReportList(True,
                                                         Vessel.DatabaseConnectionString)
        AdvancedReportSelected = New clsMAAdvancedReport(Vessel.DatabaseConnectionString)

        ' The leading empty item lets the user clear a choice, which sends the selection handler
        ' into its Else branch.
        cmbAdvancedReportTitle.Properties.Items.Add("")

        For ci = 0 To AdvancedReportList.Count - 1
            cmbAdvancedReportTitle.Properties.Items.Add(AdvancedReportList(ci).AdvancedReportTitle)
        Next

        flagIsAdvancedReportPredefined = False

        cmbAdvancedReportTitle.Text = ""

        cbtViewAdvancedReport.Enabled = False

        strAdvancedReportFileScheme = ""

        txtAdvancedReportFile.Text = ""

        txtRemarks.Text = ""

    End Sub

    ''' <summary>
    ''' Loads the record for the given stamp and fills every field from it;
    ''' flagIsAdvancedReportPredefined later locks the title combo.
    ''' </summary>
    Public Sub New(ByVal AdvancedReportItemStamp As String, relVessel As clsVessel)

        flagLoadingData = True

        InitializeComponent()

        Me.flagCanClose = True

        Vessel = relVessel

        AdvancedReportList = New clsMAAdvancedReportList(True,
                                                         Vessel.DatabaseConnectionString)
        AdvancedReportSelected = New clsMAAdvancedReport(AdvancedReportItemStamp,
                                                         Vessel.DatabaseConnectionString)

        cmbAdvancedReportTitle.Properties.Items.Add("")

        For ci = 0 To AdvancedReportList.Count - 1
            cmbAdvancedReportTitle.Properties.Items.Add(AdvancedReportList(ci).AdvancedReportTitle)
        Next

        flagIsAdvancedReportPredefined = True

        cmbAdvancedReportTitle.Text = AdvancedReportSelected.AdvancedReportTitle

        ' View is enabled only when the loaded record has a non-empty title.
        If Not (AdvancedReportSelected.AdvancedReportTitle = "") Then
            cbtViewAdvancedReport.Enabled = True
        Else
            cbtViewAdvancedReport.Enabled = False
        End If

        ' Filling the scheme name here lets OK work without the user reselecting the title.
        strAdvancedReportFileScheme = AdvancedReportSelected.AdvancedReportFile

        txtAdvancedReportFile.Text = AdvancedReportSelected.AdvancedReportFile

        txtRemarks.Text = AdvancedReportSelected.AdvancedReportDescription

    End Sub

    Private Sub dlgAdvancedReportEnclose_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim formGraphics As Graphics

        formGraphics = Me.CreateGraphics()

        ' At 96 DPI fonts stay as designed; otherwise each listed font is scaled by 100/DpiX, so
        ' at 120 DPI a 9pt font becomes 9 * 100 / 120 = 7.5pt.
        If formGraphics.DpiX = 96 Then

            Me.FormBorderStyle = FormBorderStyle.FixedDialog

        Else

            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / formGraphics.DpiX)
            cbtViewAdvancedReport.Font = New Font(cbtViewAdvancedReport.Font.FontFamily, cbtViewAdvancedReport.Font.Size * 100 / formGraphics.DpiX)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / formGraphics.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / formGraphics.DpiX)
            cmbAdvancedReportTitle.Font = New Font(cmbAdvancedReportTitle.Font.FontFamily, cmbAdvancedReportTitle.Font.Size * 100 / formGraphics.DpiX)
            txtAdvancedReportFile.Font = New Font(txtAdvancedReportFile.Font.FontFamily, txtAdvancedReportFile.Font.Size * 100 / formGraphics.DpiX)
            txtRemarks.Font = New Font(txtRemarks.Font.FontFamily, txtRemarks.Font.Size * 100 / formGraphics.DpiX)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / formGraphics.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / formGraphics.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / formGraphics.DpiX)

            Me.FormBorderStyle = FormBorderStyle.FixedDialog

        End If

        formGraphics.Dispose()

        ' flagLoadingData is cleared only after size restore and combo locking, so user selections
        ' are handled only once the form is fully set up.
        GetFormSize(Me, True)

        procSetUpButtons()

        flagLoadingData = False

    End Sub

    Private Sub dlgAdvancedReportEnclose_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate

        ' Repaints the main form when this dialog loses focus.
        frmZALVINIA.Refresh()

    End Sub

    Private Sub dlgAdvancedReportEnclose_FormClosed(sender As Object,
                                                    e As FormClosedEventArgs) Handles MyBase.FormClosed

        SaveFormSize(Me, Nothing)

    End Sub

    Private Sub dlgAdvancedReportEnclose_FormClosing(sender As Object,
                                                     e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Neither branch cancels the close; the flag only controls whether SplashUpdated is shown
        ' first. The first branch sets the flag to True, so a later close of the same instance
        ' shows the splash.
        If Not Me.flagCanClose Then

            Me.flagCanClose = True

            e.Cancel = False

        Else

            SplashUpdated.ShowDialog(Me)

            e.Cancel = False

        End If

    End Sub

    Private Sub procSetUpButtons()

        ' A preloaded report locks the title combo so the user cannot swap it for another one.
        Select Case flagIsAdvancedReportPredefined

            Case True

                cmbAdvancedReportTitle.Properties.ReadOnly = True

            Case False

                cmbAdvancedReportTitle.Properties.ReadOnly = False

        End Select

    End Sub

    Private Sub cmbAdvancedReportTitle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAdvancedReportTitle.SelectedIndexChanged

        If Not flagLoadingData Then

            ' The record is reloaded by title even when the title is empty; the Else branch still
            ' copies the file and description fields from whatever LoadByName leaves in the
            ' record.
            AdvancedReportSelected.LoadByName(cmbAdvancedReportTitle.Text)

            If Not (cmbAdvancedReportTitle.Text = "") Then

                Me.flagCanClose = True

                cbtViewAdvancedReport.Enabled = True

                strAdvancedReportFileScheme = AdvancedReportSelected.AdvancedReportFile

                txtAdvancedReportFile.Text = AdvancedReportSelected.AdvancedReportFile

                txtRemarks.Text = AdvancedReportSelected.AdvancedReportDescription

            Else

                Me.flagCanClose = False

                cbtViewAdvancedReport.Enabled = False

                strAdvancedReportFileScheme = AdvancedReportSelected.AdvancedReportFile

                txtAdvancedReportFile.Text = AdvancedReportSelected.AdvancedReportFile

                txtRemarks.Text = AdvancedReportSelected.AdvancedReportDescription

            End If

        End If

    End Sub

    ''' <summary>
    ''' Uses the record's own file name, not strAdvancedReportFileScheme, and joins it to path 6 by
    ''' plain concatenation with no separator added.
    ''' </summary>
    Private Sub cbtViewAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtViewAdvancedReport.Click

        If (AdvancedReportSelected.AdvancedReportFile <> "") Then

            Dim fxInfo As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(6).Path & AdvancedReportSelected.AdvancedReportFile)

            If fxInfo.Exists = True Then

                ' Starts the template file, passing "r" as its argument string.
                Process.Start(Vessel.VesselPaths.VesselPathCollection(6).Path & AdvancedReportSelected.AdvancedReportFile, "r")

            Else

                XtraMessageBox.Show("File not found!",
                                    "",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Exclamation)

            End If

        Else

            XtraMessageBox.Show("Nothing to view!",
                                "",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)

        End If

    End Sub

    ''' <summary>
    ''' Copies the template with overwrite on. For a template "form.xlsx" and prefix "ABC" the copy
    ''' is named "REP_ABC_" + a new GUID + ".xlsx". The owner's job report, View button, exchange
    ''' checkbox and label are then updated, and the copy is opened with "r+" before the dialog
    ''' closes.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        If (strAdvancedReportFileScheme <> "") Then

            Dim fxInfoScheme As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(6).Path & strAdvancedReportFileScheme)

            If fxInfoScheme.Exists = True Then

                strAdvancedReportFileReport = "REP_" & Vessel.VesselPrefix & "_" & Guid.NewGuid.ToString & fxInfoScheme.Extension

                fxInfoScheme.CopyTo(Vessel.VesselPaths.VesselPathCollection(5).Path & strAdvancedReportFileReport, True)

                CType(Owner, dlgJobReportNewEdit).JobReportNewEdit.AdvancedReport = strAdvancedReportFileReport

                CType(Owner, dlgJobReportNewEdit).JobReportNewEdit.AdvancedReportType = "File"

                CType(Owner, dlgJobReportNewEdit).cbtViewAdvancedReport.Enabled = True

                CType(Owner, dlgJobReportNewEdit).chkExchangeAdvancedReport.Properties.ReadOnly = False

                CType(Owner, dlgJobReportNewEdit).lblAdvancedReportInfo.Text = "Enclosed"

                Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & strAdvancedReportFileReport, "r+")

                Me.flagCanClose = True

                Me.Close()

            Else

                ' If the template is missing the dialog stays open and the owner is left
                ' unchanged.
                XtraMessageBox.Show("File not found !",
                                     "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        Else

            ' With no template chosen, the owner's advanced report is set to empty, its View
            ' button is disabled and its exchange checkbox is made read-only, while the type stays
            ' "File".
            strAdvancedReportFileReport = ""

            CType(Owner, dlgJobReportNewEdit).JobReportNewEdit.AdvancedReport = strAdvancedReportFileReport

            CType(Owner, dlgJobReportNewEdit).JobReportNewEdit.AdvancedReportType = "File"

            CType(Owner, dlgJobReportNewEdit).cbtViewAdvancedReport.Enabled = False

            CType(Owner, dlgJobReportNewEdit).chkExchangeAdvancedReport.Properties.ReadOnly = True

            CType(Owner, dlgJobReportNewEdit).lblAdvancedReportInfo.Text = "Not enclosed"

            Me.flagCanClose = True

            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Closes without touching the owner; FormClosing and FormClosed still run.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click

        Me.Close()

    End Sub

End Class
