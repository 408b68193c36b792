' A dialog form that closes on Cancel, opens a help page on Help, refreshes the main form whenever
' it loses focus, and keeps the vessel it was built with. The help handler reads the viewer,
' location and language settings from frmZALVINIA.ZALVINIA and uses them to choose the page and
' how it is shown. The constructor must run InitializeComponent before storing the vessel, so the
' designer's controls exist first.
Imports System.ComponentModel
Imports DevExpress.Data.ExpressionEditor
Imports DevExpress.Export.Xl
Imports DevExpress.Office.History
Imports DevExpress.Utils.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen

Partial Public Class dlgMRVReport
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' All four date fields start at today's date with a midnight time.
    ''' </summary>
    Private datInitialDateTime As DateTime = DateTime.Today
    Private datFinalDateTime As DateTime = DateTime.Today
    Private datDateBegin As DateTime = DateTime.Today
    Private datDateEnd As DateTime = DateTime.Today
    ''' <summary>
    ''' The instance created here is replaced by the argument passed to the constructor.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection)
    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click

        Me.Close()
    End Sub


    ''' <summary>
    ''' The HelpFilesViewer setting picks the route: "Help viewer" fills in and shows a frmHelp
    ''' window, and "Web browser" hands a path or web address to the system's default handler.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim objHelpFrm As frmHelp
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another Help window may open; when it returns False,
                ' the user gets a message and no window is created.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    objHelpFrm = New frmHelp
                    objHelpFrm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    objHelpFrm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' A failed connection test makes the viewer read the local copy, even
                            ' though on-line help was chosen.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                objHelpFrm.HelpFilesLocation = "Local server"
                            Else
                                objHelpFrm.HelpFilesLocation = "On-line"
                            End If

                            ' A language other than English or Polish leaves HelpFile unset on the
                            ' viewer, which is still shown.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    objHelpFrm.HelpFile = "9600_MRVReport.html"

                                Case "Polish"
                                    objHelpFrm.HelpFile = "9600_MRVReportPOL.html"
                            End Select
                        Case "Local server"


                            objHelpFrm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    objHelpFrm.HelpFile = "9600_MRVReport.html"

                                Case "Polish"
                                    objHelpFrm.HelpFile = "9600_MRVReportPOL.html"
                            End Select
                    End Select

                    objHelpFrm.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                End If

            ' The browser route opens no frmHelp and makes no ManageFrame or connection check.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"

                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9600_MRVReport.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9600_MRVReportPOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9600_MRVReport.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9600_MRVReportPOL.html")

                        End Select
                    ' An unrecognised location exits without opening anything.
                    Case Else
                        Exit Sub
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' The main form is redrawn each time this dialog loses activation.
    ''' </summary>
    Private Sub dlgMRVReport_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()

    End Sub

    ''' <summary>
    ''' The vessel passed in is stored after the designer controls are built.
    ''' </summary>
    Public Sub New(ByVal nVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Vessel = nVessel
    End Sub

End Class
