' Handles the header buttons of two group boxes on the vessel form. The CII box either opens a
' modal dialog built from the current Vessel or shows the matching help page. Settings read from
' frmZALVINIA.ZALVINIA decide whether that page opens in an in-app help window or with the
' system's default handler. The search-results box clears the form's stamp and selection state,
' reloads monitoring data, and then refreshes the year list, the CII data and the button states,
' in that order.
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraBars.Docking2010.Views.Tabbed
Imports DevExpress.XtraBars.Docking2010.Views.Widget
Imports DevExpress.XtraCharts
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports IXNOVO.clsVessel

Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Buttons are told apart by VisibleIndex, so hiding or reordering them in the designer changes
    ''' which branch runs.
    ''' </summary>
    Private Sub gboxCIIData_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles gboxCIIData.CustomButtonClick
        Select Case e.Button.Properties.VisibleIndex
            Case 0
                'Carbon Intensity Indicator (CII) in up-to-date calculation

                Dim dlg = New dlgCIIOnDate(Vessel)
                ' ShowDialog blocks until the dialog closes, so Dispose runs only after the user
                ' has finished with it.
                dlg.ShowDialog(Me)
                dlg.Dispose()

            Case 1
                'Help
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' When ManageFrame returns False, no help window opens and the user gets
                        ' an info message instead.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim frm As New frmHelp
                            frm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' If on-line help is configured but the connection test fails,
                                    ' the window falls back to the local copy; the file name is
                                    ' chosen the same way in both cases.
                                    If (frmZALVINIA.ZALVINIA.TestInternetConnection = False) Then
                                        frm.HelpFilesLocation = "Local server"
                                    Else
                                        frm.HelpFilesLocation = "On-line"
                                    End If

                                    ' Only "English" and "Polish" set HelpFile; any other language
                                    ' leaves HelpFile at whatever frmHelp starts with.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frm.HelpFile = "3990_CIIAttained.html"
                                        Case "Polish"
                                            frm.HelpFile = "3990_CIIAttainedPOL.html"
                                    End Select

                                Case "Local server"
                                    frm.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frm.HelpFile = "3990_CIIAttained.html"
                                        Case "Polish"
                                            frm.HelpFile = "3990_CIIAttainedPOL.html"
                                    End Select
                            End Select

                            frm.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    ' In this branch the page goes to Process.Start, so the operating system's
                    ' default handler opens it; an unmatched location or language opens nothing.
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3990_CIIAttained.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3990_CIIAttainedPOL.html")
                                End Select

                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' HelpDirectoryLocal is joined straight to the file name,
                                        ' so it must already end with a path separator.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3990_CIIAttained.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3990_CIIAttainedPOL.html")
                                End Select
                        End Select
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Only index 0 is handled; the other buttons do nothing here.
    ''' </summary>
    Private Sub gboxSearchResults_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles gboxSearchResults.CustomButtonClick
        Select Case e.Button.Properties.VisibleIndex
            Case 0

                'Kasowanie stampa
                flagIsDRLoaded = funUnloadGraphicLayer()

                'Set flags.
                flagIsDREditied = False
                ' Edit and selection state, including the selected stamp, is cleared before any
                ' data is reloaded.
                flagIsDRItemSelected = False
                flagDRItemStampSelected = ""

                'Load data.
                GetMonitoringData(False, False)

                ' Data is reloaded before this refresh. procGetYears then runs before
                ' procRefreshCIIData, which receives flagCIIYear as it stands after that call.
                procRefreshData(False)

                procGetYears()
                procRefreshCIIData(flagCIIYear)

                ' Button states are set last, once all data and flags hold their new values.
                procSetUpButtons()
        End Select
    End Sub

End Class
