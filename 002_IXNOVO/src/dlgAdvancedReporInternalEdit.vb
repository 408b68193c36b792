' Displays a stored internal advanced report for a vessel in a document preview and lets the user
' print it. The constructor only keeps the report and vessel. The Load handler then scales fonts
' for screen DPI, restores the saved window size, builds the report document from the report's XML
' and sets the caption. On closing, the window size is saved and the frame entry keyed by the
' vessel stamp is released through the main form, whose result is kept in flagCanClose.
Imports System
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit.Dialogs
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting.Preview
Imports DevExpress.Office.Utils

Public Class dlgAdvancedReporInternalEdit
    'Flag indicates that data are loading 
    Dim flagLoadingData As Boolean = False

    'Flag indicates that form can close
    Public flagCanClose As Boolean = False

    'Object of MA advanced report to be edited
    Dim Vessel As clsVessel
    Dim AdvancedReportEdited As clsMAAdvancedReport

    'XtraReport document
    Dim ReportMaster As repAR


    ''' <summary>
    ''' Stores references only; the report is built later in Load, after InitializeComponent has
    ''' created the preview control.
    ''' </summary>
    Public Sub New(ByRef relAdvancedReportEdited As clsMAAdvancedReport, relVessel As clsVessel)
        ' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()

        flagCanClose = False

        Vessel = relVessel
        AdvancedReportEdited = relAdvancedReportEdited
    End Sub

    Private Sub dlgAdvancedReporInternalEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim oGraphics As Drawing.Graphics = CreateGraphics()
        Dim fltDPI As Single
        fltDPI = oGraphics.DpiX
        oGraphics.Dispose()

        ' Font sizes are multiplied by 100/DPI, so at 120 DPI a 9 pt font becomes 9 * 100 / 120 =
        ' 7.5 pt; at 96 DPI the fonts are left as designed.
        If fltDPI <> 96 Then
            Me.Font = New Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / fltDPI)

            gboxBase.Font = New Drawing.Font(gboxBase.Font.FontFamily, gboxBase.Font.Size * 100 / fltDPI)
            cbtCancel.Font = New Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / fltDPI)
            cbtPrintReport.Font = New Drawing.Font(cbtPrintReport.Font.FontFamily, cbtPrintReport.Font.Size * 100 / fltDPI)

        End If

        docviewAdvancedReportOverview.SetDocumentMapVisibility(False)

        'Get form position and size from database
        GetFormSize(Me, False)

        procGetAdvancedReportData()
        procSetUpButtons()
    End Sub


    Private Sub dlgAdvancedReporInternalEdit_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgAdvancedReporInternalEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        'Save form size to database
        SaveFormSize(Me, Nothing)

        'Remove item from frames collection
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "ADVIDLG" & Vessel.ItemStamp, 2, "View")
    End Sub


    Private Sub dlgAdvancedReporInternalEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' flagCanClose starts as False, so the first closing pass just sets it and lets the form
        ' close without showing the splash window.
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
            Exit Sub
        End If

        'Display splash window
        SplashUpdated.ShowDialog(Me)

        e.Cancel = False
    End Sub

    Private Sub procGetAdvancedReportData()
        'Get data assigned to selected report

        'Check report data
        With AdvancedReportEdited
            ' Only reports marked "Internal" that have a file name get a document; otherwise this
            ' method assigns no document source to the preview.
            If .AdvancedReportFile <> "" And .AdvancedReportType = "Internal" Then
                'There are internal report data

                'Create XtraReport document from data
                Dim memStream As New IO.MemoryStream
                ' The XML text is written into the stream as UTF-8, and the stream is handed to
                ' repAR in "View" mode together with the current user and vessel.
                memStream.Write(.AdvancedReportXml, System.Text.Encoding.UTF8)
                ReportMaster = New repAR("View", memStream, AdvancedReportEdited, frmZALVINIA.ZALVINIA.User, Vessel)

                'Set data source to preview control
                docviewAdvancedReportOverview.DocumentSource = ReportMaster
                docviewAdvancedReportOverview.InitiateDocumentCreation()

            End If

        End With
    End Sub

    Private Sub procSetUpButtons()
        Me.Text = "Internal advanced report form: " & AdvancedReportEdited.AdvancedReportTitle & " - [View]"
    End Sub


    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub


    Private Sub cbtPrintReport_Click(sender As Object, e As EventArgs) Handles cbtPrintReport.Click
        'Print internal report

        If docviewAdvancedReportOverview.DocumentSource IsNot Nothing Then
            ' This class only ever assigns a repAR to DocumentSource, so the cast matches what
            ' procGetAdvancedReportData set.
            CType(docviewAdvancedReportOverview.DocumentSource, repAR).PrintDialog()
        End If

    End Sub
End Class
