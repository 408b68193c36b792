' Displays a vessel's log entries for components and jobs in a DevExpress grid. It loads either
' every entry or only the entries for one item stamp passed to the constructor. A constructor
' stores the vessel, picks the list loader and opens a wait form; Load then scales fonts for the
' screen DPI, reloads the list through procGetData, binds it in procRefreshDataLocations and
' closes the wait form. The focused row's stamp is written into the frame registered under
' "LOGCOM" plus the vessel stamp, and that same key is released through ManageFrame when the form
' closes. The group box buttons open help or a print header and footer dialog.
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository

Public Class frmLogComponents
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the start of either constructor until the end of Load, so code can tell that the
    ''' first data load has not finished.
    ''' </summary>
    Public flagLoadingData As Boolean = False

'Vessel references to tables
    Dim Vessel As clsVessel
    ''' <summary>
    ''' Bound as the grid's data source. The unbound operation column also indexes it directly by
    ''' list source row, so it must stay the object the grid is bound to.
    ''' </summary>
    Dim LogComponentsList As clsMALogItemItemList
    ''' <summary>
    ''' Empty means all log entries are loaded; any other value makes procGetData use the filtering
    ''' list constructor. procRefreshDataLocations overwrites it with the focused row's stamp, so a
    ''' later procGetData call would filter by that row.
    ''' </summary>
    Public SelectedItemItemStamp As String = ""
    ''' <summary>
    ''' Passed to the print header and footer dialog together with strRtfFooter; nothing in this
    ''' form changes either value.
    ''' </summary>
    Public strRtfHeader As String = ""
    Public strRtfFooter As String = ""

    ''' <summary>
    ''' Shown in a constructor and closed at the end of Load, so the wait form covers the span from
    ''' construction to the first data load.
    ''' </summary>
    Private tempWaitFormManager As DevExpress.XtraSplashScreen.SplashScreenManager = New DevExpress.XtraSplashScreen.SplashScreenManager()

    ''' <summary>
    ''' Opens the view for all of the vessel's log entries. flagLoadingData is raised before
    ''' InitializeComponent, so it already holds while the designer code runs.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel)

        flagLoadingData = True

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        modCom.GetFormSize(Me, False)

        flagCanClose = True

        Me.Vessel = relVessel
        SelectedItemItemStamp = ""

        Me.Text = Me.Vessel.VesselName & " - components, jobs all log entries"

        tempWaitFormManager.ShowForm(Me, GetType(WaitF))

        ' This list is replaced in Load by procGetData, which makes the same choice of loader from
        ' SelectedItemItemStamp.
        Me.LogComponentsList = New clsMALogItemItemList(Me.Vessel.DatabaseConnectionString)

    End Sub

    ''' <summary>
    ''' Works like the first constructor, but loads only the entries for relSelectedItemItemStamp
    ''' and sets a different window title.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByVal relSelectedItemItemStamp As String)

        flagLoadingData = True

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        modCom.GetFormSize(Me, False)

        flagCanClose = True

        Me.Vessel = relVessel
        SelectedItemItemStamp = relSelectedItemItemStamp

        Me.Text = Me.Vessel.VesselName & " - selected components, jobs log entries"

        tempWaitFormManager.ShowForm(Me, GetType(WaitF))

        Me.LogComponentsList = New clsMALogItemItemList(Me.SelectedItemItemStamp, Me.Vessel.DatabaseConnectionString)

    End Sub

    ''' <summary>
    ''' Refreshes the main form whenever this window loses activation.
    ''' </summary>
    Private Sub frmLogComponents_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        frmZALVINIA.Refresh()

    End Sub

    Private Sub frmLogComponents_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        modCom.SaveFormSize(Me, Nothing)

        ' Releases the frame slot under the same key that procRefreshDataLocations writes the
        ' selected stamp into.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "LOGCOM" & Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmLogComponents_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Blocks closing while any owned window is open, such as the print header and footer
        ' dialog shown with this form as owner.
        If Me.OwnedForms.Count <> 0 Then e.Cancel = True
    End Sub

    Private Sub frmLogComponents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim myGraph As Graphics = Me.CreateGraphics()

        ' Scales fonts when the screen is not at 96 DPI. The form font uses 96 as its base, while
        ' the group caption, grid and column fonts use 100. For example, at 120 DPI a 9 pt form
        ' font becomes 9*96/120 = 7.2 pt, and a 10 pt column font becomes 10*100/120 ≈ 8.33 pt.
        If myGraph.DpiX <> 96 Then

            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 96) / myGraph.DpiX)

            gboxLogComponents.AppearanceCaption.Font = New Font(gboxLogComponents.AppearanceCaption.Font.FontFamily, (gboxLogComponents.AppearanceCaption.Font.Size * 100) / myGraph.DpiX)

            gridLogComponents.Font = New Font(gridLogComponents.Font.FontFamily, (gridLogComponents.Font.Size * 100) / myGraph.DpiX)

            ' Each column's header and cell fonts get the same 100-based scaling, one pair of
            ' lines per column.
            colItemType.AppearanceHeader.Font = New Font(colItemType.AppearanceHeader.Font.FontFamily, (colItemType.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colItemType.AppearanceCell.Font = New Font(colItemType.AppearanceCell.Font.FontFamily, (colItemType.AppearanceCell.Font.Size * 100) / myGraph.DpiX)
            colItemNumber.AppearanceHeader.Font = New Font(colItemNumber.AppearanceHeader.Font.FontFamily, (colItemNumber.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colItemNumber.AppearanceCell.Font = New Font(colItemNumber.AppearanceCell.Font.FontFamily, (colItemNumber.AppearanceCell.Font.Size * 100) / myGraph.DpiX)
            colItemTitle.AppearanceHeader.Font = New Font(colItemTitle.AppearanceHeader.Font.FontFamily, (colItemTitle.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colItemTitle.AppearanceCell.Font = New Font(colItemTitle.AppearanceCell.Font.FontFamily, (colItemTitle.AppearanceCell.Font.Size * 100) / myGraph.DpiX)
            colDateTime.AppearanceHeader.Font = New Font(colDateTime.AppearanceHeader.Font.FontFamily, (colDateTime.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colDateTime.AppearanceCell.Font = New Font(colDateTime.AppearanceCell.Font.FontFamily, (colDateTime.AppearanceCell.Font.Size * 100) / myGraph.DpiX)
            colOperation.AppearanceHeader.Font = New Font(colOperation.AppearanceHeader.Font.FontFamily, (colOperation.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colOperation.AppearanceCell.Font = New Font(colOperation.AppearanceCell.Font.FontFamily, (colOperation.AppearanceCell.Font.Size * 100) / myGraph.DpiX)
            colLogUserName.AppearanceHeader.Font = New Font(colLogUserName.AppearanceHeader.Font.FontFamily, (colLogUserName.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colLogUserName.AppearanceCell.Font = New Font(colLogUserName.AppearanceCell.Font.FontFamily, (colLogUserName.AppearanceCell.Font.Size * 100) / myGraph.DpiX)
            colLogUserPosition.AppearanceHeader.Font = New Font(colLogUserPosition.AppearanceHeader.Font.FontFamily, (colLogUserPosition.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colLogUserPosition.AppearanceCell.Font = New Font(colLogUserPosition.AppearanceCell.Font.FontFamily, (colLogUserPosition.AppearanceCell.Font.Size * 100) / myGraph.DpiX)
            colValueType.AppearanceHeader.Font = New Font(colValueType.AppearanceHeader.Font.FontFamily, (colValueType.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colValueType.AppearanceCell.Font = New Font(colValueType.AppearanceCell.Font.FontFamily, (colValueType.AppearanceCell.Font.Size * 100) / myGraph.DpiX)
            colFromValue.AppearanceHeader.Font = New Font(colFromValue.AppearanceHeader.Font.FontFamily, (colFromValue.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colFromValue.AppearanceCell.Font = New Font(colFromValue.AppearanceCell.Font.FontFamily, (colFromValue.AppearanceCell.Font.Size * 100) / myGraph.DpiX)
            colToValue.AppearanceHeader.Font = New Font(colToValue.AppearanceHeader.Font.FontFamily, (colToValue.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colToValue.AppearanceCell.Font = New Font(colToValue.AppearanceCell.Font.FontFamily, (colToValue.AppearanceCell.Font.Size * 100) / myGraph.DpiX)
            colDongleNumber.AppearanceHeader.Font = New Font(colDongleNumber.AppearanceHeader.Font.FontFamily, (colDongleNumber.AppearanceHeader.Font.Size * 100) / myGraph.DpiX)
            colDongleNumber.AppearanceCell.Font = New Font(colDongleNumber.AppearanceCell.Font.FontFamily, (colDongleNumber.AppearanceCell.Font.Size * 100) / myGraph.DpiX)

        End If

        myGraph.Dispose()

        ' The form size is restored again after the font changes.
        modCom.GetFormSize(Me, False)

        ' The Finally block closes the wait form even if loading throws. The exception still
        ' propagates, and flagLoadingData then stays True.
        Try
            Call Me.procGetData()
        Finally
            tempWaitFormManager.CloseForm()
        End Try

        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Rebuilds the list from the database on each call, choosing the loader by
    ''' SelectedItemItemStamp, then rebinds the grid.
    ''' </summary>
    Private Sub procGetData()

        Select Case Me.SelectedItemItemStamp
            Case ""

                Me.LogComponentsList = New clsMALogItemItemList(Me.Vessel.DatabaseConnectionString)

            Case Else
                Me.LogComponentsList = New clsMALogItemItemList(Me.SelectedItemItemStamp, Me.Vessel.DatabaseConnectionString)
        End Select

        Call procRefreshDataLocations(False)

    End Sub

    ''' <summary>
    ''' Binds the list and refreshes the main view. It then records the focused row's stamp both in
    ''' this form and in the frame entry under the key "gridLC".
    ''' </summary>
    Private Sub procRefreshDataLocations(ByVal RemainSelection As Boolean)

        Me.gridLogComponents.DataSource = Me.LogComponentsList

        Me.gridLogComponents.MainView.RefreshData()

        ' -2147483648 is Integer.MinValue, and the stamp is read only when the focused handle
        ' differs from it. Any failure while reading the row or storing the key is swallowed, so
        ' the refresh still completes.
        If Me.gviewMainView.FocusedRowHandle <> -2147483648 Then
            Try

                Me.SelectedItemItemStamp = Me.gviewMainView.GetFocusedDataRow().Item("ItemStamp").ToString
                frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Me.Vessel.ItemStamp).ItemSelectedKeys("gridLC").ItemKey = Me.SelectedItemItemStamp

            Catch ex As System.Exception


            End Try
        End If


    End Sub

    ''' <summary>
    ''' Buttons are told apart by visible index: 0 opens help and 1 opens the print header and
    ''' footer dialog.
    ''' </summary>
    Private Sub gboxLogComponents_CustomButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxLogComponents.CustomButtonClick

        Select Case e.Button.Properties.VisibleIndex
            Case 0
                ' "Help viewer" opens an in-app frmHelp only if ManageFrame grants a "Help" frame
                ' slot; otherwise the user is told that no more windows can open.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"

                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                            Dim frmNew As New frmHelp()

                            frmNew.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmNew.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            ' For "On-line", the viewer falls back to the local server when
                            ' TestInternetConnection fails. Only English and Polish set a help
                            ' file; any other language leaves HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                        frmNew.HelpFilesLocation = "Local server"
                                    Else
                                        frmNew.HelpFilesLocation = "On-line"
                                    End If

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmNew.HelpFile = "9200_LogComponents.html"

                                        Case "Polish"
                                            frmNew.HelpFile = "9200_LogComponentsPOL.html"

                                    End Select

                                Case "Local server"
                                    frmNew.HelpFilesLocation = "Local server"

                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmNew.HelpFile = "9200_LogComponents.html"

                                        Case "Polish"
                                            frmNew.HelpFile = "9200_LogComponentsPOL.html"

                                    End Select
                            End Select

                            frmNew.Show()

                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    ' "Web browser" hands the page path to the shell through Process.Start with no
                    ' connection test. Any other language or location opens nothing.
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9200_LogComponents.html")

                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9200_LogComponentsPOL.html")
                                End Select

                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9200_LogComponents.html")

                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9200_LogComponentsPOL.html")
                                End Select
                        End Select
                End Select

            Case 1

                ' The wait cursor covers only the dialog's construction and is restored before the
                ' dialog is shown.
                Dim cur As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor

                Dim frmNew As New dlgPrintHeaderFooter("LogComponents", Me.strRtfHeader, Me.strRtfFooter, Vessel.VesselStatus.DBLanguage)

                Cursor.Current = cur

                ' Shown non-modally with this form as owner, which makes FormClosing block closing
                ' until the dialog is gone.
                frmNew.Show(Me)
                Exit Select

        End Select
    End Sub

    ''' <summary>
    ''' Supplies the image for the unbound "mycolOperation" column from each entry's LogPicture. The
    ''' values "0", "1" and "2" map to images 4, 5 and 6 of imlIML, and anything else maps to image
    ''' 3; for example, LogPicture "1" shows image 5. Only reads are handled, so values set into the
    ''' column are ignored.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData

        Select Case e.Column.FieldName
            Case "mycolOperation"
                If e.IsGetData Then
                    Select Case Me.LogComponentsList(e.ListSourceRowIndex).LogPicture
                        Case Is = "0"
                            e.Value = Me.imlIML.Images(4)
                        Case Is = "1"
                            e.Value = Me.imlIML.Images(5)
                        Case Is = "2"
                            e.Value = Me.imlIML.Images(6)
                        Case Else
                            e.Value = Me.imlIML.Images(3)
                    End Select

                End If
        End Select

    End Sub

End Class
