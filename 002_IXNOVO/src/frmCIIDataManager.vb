' Lists one vessel's CII data records in a grid and opens a dialog to view, add, edit or delete
' them. The constructor loads the record list while a wait form shows, and Load binds that list to
' the grid and restores the last selected record. The selected record's ItemStamp is kept both in
' SelectedCIIDataItemStamp and in the ItemKey of the main form's frame entry named by the IMO
' number plus "CIIDataManager". Each dialog action reads that frame entry's MustRefresh flag
' afterwards and calls procRefreshData, which updates the list, refocuses the row and then resets
' the buttons through procSetUpButtons.
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraSplashScreen
Imports System.ComponentModel

Public Class frmCIIDataManager
    ''' <summary>
    ''' Set to True in the constructor before the designer controls are built.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' ItemStamp of the record that View, Edit and Delete act on; an empty string means no record
    ''' is selected, which procSetUpButtons uses to disable those actions.
    ''' </summary>
    Public SelectedCIIDataItemStamp As String = ""
    Private VesselConnectionString As String
    Private VesselsConnectionString As String
    Private VesselIMONo As String
    ''' <summary>
    ''' Vessel details are loaded by IMO number in Load; its VesselIMONo, not the constructor
    ''' argument, builds the frame key in the dialog and delete methods.
    ''' </summary>
    Dim Vessel As New clsVessel(New clsVesselPathCollection)
    ''' <summary>
    ''' Grid data source; its item indexes are data-source indexes, so the grid's focused row must
    ''' be converted with GetFocusedDataSourceRowIndex before indexing it.
    ''' </summary>
    Private CIIDataList As clsDRCIIDataList
    Private tempWaitFormManager As SplashScreenManager = New SplashScreenManager

#Region " Initialization "
    ''' <summary>
    ''' Fetches the whole record list from the vessel database here, so the grid is filled before
    ''' Load runs.
    ''' </summary>
    Public Sub New(ByVal nVesselIMONo As String, ByVal nConnectionString As String, ByVal nVesselsConnectionString As String)
        flagLoadingData = True
        InitializeComponent()
        Call modCom.GetFormSize(Me, False)
        VesselConnectionString = nConnectionString
        VesselsConnectionString = nVesselsConnectionString
        VesselIMONo = nVesselIMONo
        Me.Text = "CII data manager"
#Region " Show frmWaitS "
        ' The wait form stays open only while the list is read and is closed right after.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
#End Region
        CIIDataList = New clsDRCIIDataList(VesselConnectionString)
#Region " Hide frmWaitS "
        SplashScreenManager.CloseForm()
#End Region
    End Sub
#End Region
#Region "frmCIIDataManager_Deactivate"
    ''' <summary>
    ''' Refreshes the main form when this window loses focus.
    ''' </summary>
    Private Sub frmCIIDataManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub
#End Region
#Region "frmCIIDataManager_Closed"
    ''' <summary>
    ''' Saves the window size and then asks the main form to close this window's frame entry, which
    ''' frees the key that tracks the selection.
    ''' </summary>
    Private Sub frmCIIDataManager_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Call modCom.SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", VesselIMONo & "CIIDataManager", 1, "View")
    End Sub
#End Region
#Region "frmCIIDataManager_Closing"
    ''' <summary>
    ''' Cancels closing while this form still owns other open forms, so it cannot be closed out from
    ''' under a child window.
    ''' </summary>
    Private Sub frmCIIDataManager_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
#End Region
#Region "frmCIIDataManager_Load"
    ''' <summary>
    ''' Scales fonts for non-96 DPI screens, loads the vessel for the title, binds the grid and sets
    ''' the buttons from the key stored in the frame entry. For example at 120 DPI a 9-point font
    ''' becomes 9 * 100 / 120 = 7.5 points, while the popup menu uses 96 in place of 100 and gets 9
    ''' * 96 / 120 = 7.2 points.
    ''' </summary>
    Private Sub frmCIIDataManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim grCIIData As Graphics = Me.CreateGraphics
        ' At exactly 96 DPI no font is changed.
        If grCIIData.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / grCIIData.DpiX)
            Me.popmnuCIIData.Font = New Font(Me.popmnuCIIData.Font.FontFamily, Me.popmnuCIIData.Font.Size * 96 / grCIIData.DpiX)
            Me.gboxX.Font = New Font(Me.gboxX.Font.FontFamily, Me.gboxX.Font.Size * 100 / grCIIData.DpiX)
            Me.cbtClose.Font = New Font(Me.cbtClose.Font.FontFamily, Me.cbtClose.Font.Size * 100 / grCIIData.DpiX)
            Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / grCIIData.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / grCIIData.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / grCIIData.DpiX)
            Me.cbtView.Font = New Font(Me.cbtView.Font.FontFamily, Me.cbtView.Font.Size * 100 / grCIIData.DpiX)
            Me.gridCIIData.Font = New Font(Me.gridCIIData.Font.FontFamily, Me.gridCIIData.Font.Size * 100 / grCIIData.DpiX)
            Me.colItemStamp.AppearanceHeader.Font = New Font(Me.colItemStamp.AppearanceHeader.Font.FontFamily, Me.colItemStamp.AppearanceHeader.Font.Size * 100 / grCIIData.DpiX)
            Me.colItemStamp.AppearanceCell.Font = New Font(Me.colItemStamp.AppearanceCell.Font.FontFamily, Me.colItemStamp.AppearanceCell.Font.Size * 100 / grCIIData.DpiX)
            Me.colIsDeleted.AppearanceHeader.Font = New Font(Me.colIsDeleted.AppearanceHeader.Font.FontFamily, Me.colIsDeleted.AppearanceHeader.Font.Size * 100 / grCIIData.DpiX)
            Me.colIsDeleted.AppearanceCell.Font = New Font(Me.colIsDeleted.AppearanceCell.Font.FontFamily, Me.colIsDeleted.AppearanceCell.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIIYear.AppearanceHeader.Font = New Font(Me.colCIIYear.AppearanceHeader.Font.FontFamily, Me.colCIIYear.AppearanceHeader.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIIYear.AppearanceCell.Font = New Font(Me.colCIIYear.AppearanceCell.Font.FontFamily, Me.colCIIYear.AppearanceCell.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIIRequired.AppearanceHeader.Font = New Font(Me.colCIIRequired.AppearanceHeader.Font.FontFamily, Me.colCIIRequired.AppearanceHeader.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIIRequired.AppearanceCell.Font = New Font(Me.colCIIRequired.AppearanceCell.Font.FontFamily, Me.colCIIRequired.AppearanceCell.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIITargeted.AppearanceHeader.Font = New Font(Me.colCIITargeted.AppearanceHeader.Font.FontFamily, Me.colCIITargeted.AppearanceHeader.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIITargeted.AppearanceCell.Font = New Font(Me.colCIITargeted.AppearanceCell.Font.FontFamily, Me.colCIITargeted.AppearanceCell.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIID1factor.AppearanceHeader.Font = New Font(Me.colCIID1factor.AppearanceHeader.Font.FontFamily, Me.colCIID1factor.AppearanceHeader.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIID1factor.AppearanceCell.Font = New Font(Me.colCIID1factor.AppearanceCell.Font.FontFamily, Me.colCIID1factor.AppearanceCell.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIID2factor.AppearanceHeader.Font = New Font(Me.colCIID2factor.AppearanceHeader.Font.FontFamily, Me.colCIID2factor.AppearanceHeader.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIID2factor.AppearanceCell.Font = New Font(Me.colCIID2factor.AppearanceCell.Font.FontFamily, Me.colCIID2factor.AppearanceCell.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIID3factor.AppearanceHeader.Font = New Font(Me.colCIID3factor.AppearanceHeader.Font.FontFamily, Me.colCIID3factor.AppearanceHeader.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIID3factor.AppearanceCell.Font = New Font(Me.colCIID3factor.AppearanceCell.Font.FontFamily, Me.colCIID3factor.AppearanceCell.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIID4factor.AppearanceHeader.Font = New Font(Me.colCIID4factor.AppearanceHeader.Font.FontFamily, Me.colCIID4factor.AppearanceHeader.Font.Size * 100 / grCIIData.DpiX)
            Me.colCIID4factor.AppearanceCell.Font = New Font(Me.colCIID4factor.AppearanceCell.Font.FontFamily, Me.colCIID4factor.AppearanceCell.Font.Size * 100 / grCIIData.DpiX)
        End If
        ' The Graphics object is only needed to read DpiX and is released before the form is laid
        ' out.
        grCIIData.Dispose()
        ' Window size is read again after the fonts change.
        Call modCom.GetFormSize(Me, False)
        Vessel.LoadByIMONumber(VesselIMONo)
        Me.Text = Vessel.VesselName & " - CII data manager"
        Call procGetData()
        ' Buttons follow the key saved in the frame entry, which may differ from the row the grid
        ' focused in procGetData.
        Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey)
    End Sub
#End Region
#Region "procGetData"
    ''' <summary>
    ''' Binds the list to the grid and takes the focused row's ItemStamp as the current selection.
    ''' </summary>
    Private Sub procGetData()
        gridCIIData.DataSource = CIIDataList
        gridCIIData.MainView.RefreshData()
        ' Int32.MinValue is the grid's invalid row handle, returned when no row is focused.
        If gviewMainViewCIIData.FocusedRowHandle <> Int32.MinValue Then
            ' Any error while reading the focused item is ignored, leaving the previous selection
            ' stamp unchanged.
            Try
                SelectedCIIDataItemStamp = CIIDataList.Item(gviewMainViewCIIData.GetFocusedDataSourceRowIndex).ItemStamp
            Catch ex As Exception
            End Try
        End If
        gridCIIData.Focus()
    End Sub
#End Region
#Region "procRefreshData"
    ''' <summary>
    ''' Brings the list in line with the database after a dialog and reselects a record. "New"
    ''' reloads the whole list, "Edit" reloads only the record whose ItemStamp matches, "Delete"
    ''' removes the matching record from the list without a database read, and any other mode, such
    ''' as "View", only rebinds and refocuses.
    ''' </summary>
    Public Sub procRefreshData(ByVal SelectedCIIData As String, ByVal RefreshMode As String)
        Select Case RefreshMode
            Case "New"
                CIIDataList = New clsDRCIIDataList(VesselConnectionString)
            Case "Edit"
                ' Only the first record with a matching stamp is reloaded; if none matches, the
                ' list stays as it was.
                For i As Integer = 0 To CIIDataList.Count - 1
                    If CIIDataList(i).ItemStamp = SelectedCIIData Then
                        CIIDataList(i).Load(CIIDataList(i).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                For i As Integer = 0 To CIIDataList.Count - 1
                    If CIIDataList(i).ItemStamp = SelectedCIIData Then
                        ' Exit For right after RemoveAt keeps the loop from reading past the
                        ' list's new, shorter end.
                        CIIDataList.RemoveAt(i)
                        SelectedCIIData = ""
                        Exit For
                    End If
                Next
        End Select
        gridCIIData.DataSource = CIIDataList
        gridCIIData.MainView.RefreshData()
        ' In Delete mode the stored stamp is left as it was, so the line below writes that same
        ' stamp back to the frame entry.
        If RefreshMode <> "Delete" Then SelectedCIIDataItemStamp = SelectedCIIData
        ' The frame entry's key is written before refocusing so the main form and this grid agree
        ' on the selection.
        frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey = SelectedCIIDataItemStamp
        Call RemoteSelectCIIData(SelectedCIIDataItemStamp)
        Call procSetUpButtons(SelectedCIIDataItemStamp)
    End Sub
#End Region
#Region "RemoteSelectCIIData"
    ''' <summary>
    ''' Focuses the grid row whose ItemStamp column shows the given text and stores that text as the
    ''' selection. If no row matches, the focus stays where it was but the stamp is still stored.
    ''' </summary>
    Public Sub RemoteSelectCIIData(ByVal SelectedCIIData As String)
        Dim RowHandle As Integer = 0
        Dim SelectedColumn As GridColumn = gviewMainViewCIIData.Columns.Item("ItemStamp")
        Try
            SelectedCIIDataItemStamp = SelectedCIIData
            ' Searches from row handle 0 by the column's display text, so the match is on the text
            ' shown in the ItemStamp column.
            RowHandle = gviewMainViewCIIData.LocateByDisplayText(0, SelectedColumn, SelectedCIIDataItemStamp)
        Catch ex As Exception
        End Try
        ' No row matched, so the focused row is left alone.
        If RowHandle = Int32.MinValue Then
        Else
            gviewMainViewCIIData.FocusedRowHandle = RowHandle
        End If
    End Sub
#End Region
#Region "gviewMainViewCIIData_FocusedRowChanged"
    ''' <summary>
    ''' Keeps the stored selection, the frame entry key and the button states in step with the
    ''' focused grid row. With no focused data row the stamp becomes an empty string and the record
    ''' actions are disabled.
    ''' </summary>
    Private Sub gviewMainViewCIIData_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles gviewMainViewCIIData.FocusedRowChanged
        If gviewMainViewCIIData.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            SelectedCIIDataItemStamp = CIIDataList.Item(gviewMainViewCIIData.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedCIIDataItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey = SelectedCIIDataItemStamp
        Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey)
    End Sub
#End Region
#Region "gviewMainViewCIIData_DoubleClick"
    ''' <summary>
    ''' Opens the record for editing when the user may edit it and only for viewing otherwise; with
    ''' no record selected both buttons are disabled and a double-click does nothing.
    ''' </summary>
    Private Sub gviewMainViewCIIData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gviewMainViewCIIData.DoubleClick
        If cbtEdit.Enabled Then
            procEditCIIData()
        Else
            If cbtView.Enabled Then
                procViewCIIData()
            End If
        End If
    End Sub
#End Region
#Region "gboxX_CustomButtonClick"
    ''' <summary>
    ''' Only the group box button at visible index 0 is handled, and it opens the help page for this
    ''' window. The main form's settings pick the viewer, the location and the language; a language
    ''' other than English or Polish opens nothing in the browser and leaves the help form without a
    ''' file.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim VisibleIndex As Integer = e.Button.Properties.VisibleIndex
        If VisibleIndex = 0 Then
            Dim HelpFilesViewer As String = frmZALVINIA.ZALVINIA.HelpFilesViewer
            Select Case HelpFilesViewer
                Case "Help viewer"
#Region "Help viewer section"
                    Dim ChildForm As frmHelp
                    Dim HelpFilesLocation As String
                    Dim HelpLanguage As String
                    ' ManageFrame returns False when the main form allows no more windows, and the
                    ' user is told so.
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                        ChildForm = New frmHelp
                        ChildForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                        ChildForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                        HelpFilesLocation = frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Select Case HelpFilesLocation
                            Case "On-line"
                                ' When the on-line location is chosen but the internet test fails,
                                ' the help form falls back to the local server copy.
                                If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                    ChildForm.HelpFilesLocation = "Local server"
                                Else
                                    ChildForm.HelpFilesLocation = "On-line"
                                End If
                                HelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                Select Case HelpLanguage
                                    Case "English"
                                        ChildForm.HelpFile = "3970_CIIData.html"
                                    Case "Polish"
                                        ChildForm.HelpFile = "3970_CIIDataPOL.html"
                                End Select
                            Case "Local server"
                                ChildForm.HelpFilesLocation = "Local server"
                                HelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                Select Case HelpLanguage
                                    Case "English"
                                        ChildForm.HelpFile = "3970_CIIData.html"
                                    Case "Polish"
                                        ChildForm.HelpFile = "3970_CIIDataPOL.html"
                                End Select
                        End Select
                        ChildForm.Show()
                    Else
                        XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
#End Region
                Case "Web browser"
                    ' In browser mode the page is handed to the shell to open, with no window
                    ' limit check and no internet test.
                    Dim HelpFilesLocation As String = frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Select Case HelpFilesLocation
                        Case "On-line"
                            Dim HelpLanguage As String = frmZALVINIA.ZALVINIA.HelpLanguage
                            Select Case HelpLanguage
                                Case "English"
                                    Call System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3970_CIIData.html")
                                Case "Polish"
                                    Call System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3970_CIIDataPOL.html")
                            End Select
                        Case "Local server"
                            Dim HelpLanguage As String = frmZALVINIA.ZALVINIA.HelpLanguage
                            Select Case HelpLanguage
                                Case "English"
                                    Call System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3970_CIIData.html")
                                Case "Polish"
                                    Call System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3970_CIIDataPOL.html")
                            End Select
                    End Select
            End Select
        End If
    End Sub
#End Region
#Region "cbtClose_Click"
    Private Sub cbtClose_Click(sender As System.Object, e As System.EventArgs) Handles cbtClose.Click
        Close()
    End Sub
#End Region
#Region " Context menu manager "
    Private Sub ViewCIIData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewCIIData.Click
        procViewCIIData()
    End Sub
    Private Sub NewCIIData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewCIIData.Click
        procNewCIIData()
    End Sub
    Private Sub EditCIIData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditCIIData.Click
        procEditCIIData()
    End Sub
    Private Sub DeleteCIIData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteCIIData.Click
        procDeleteCIIData()
    End Sub
    Private Sub cbtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtView.Click
        procViewCIIData()
    End Sub
    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        procNewCIIData()
    End Sub
    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditCIIData()
    End Sub
    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteCIIData()
    End Sub
    ''' <summary>
    ''' Opens the selected record read-only in a modal dialog; the list is refreshed only if the
    ''' frame entry's MustRefresh flag is set after the dialog closes, using the key held there at
    ''' that time.
    ''' </summary>
    Private Sub procViewCIIData()
        Dim dlg As New dlgCIIDataNewEdit(Vessel.VesselIMONo, VesselConnectionString)
        dlg.flagOpenMode = "View"
        dlg.CIIDataEdited.Load(SelectedCIIDataItemStamp)
        dlg.ShowDialog()
        dlg.Dispose()
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").MustRefresh Then
            procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey, "View")
        End If
    End Sub
    ''' <summary>
    ''' Opens the dialog on an empty stamp to create a record; after a refresh request the whole
    ''' list is reloaded because the new record is not in the current list.
    ''' </summary>
    Private Sub procNewCIIData()
        Dim dlg As New dlgCIIDataNewEdit(Vessel.VesselIMONo, VesselConnectionString)
        dlg.flagOpenMode = "New"
        dlg.CIIDataEdited.Load("")
        dlg.ShowDialog()
        dlg.Dispose()
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").MustRefresh Then
            procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey, "New")
        End If
    End Sub
    ''' <summary>
    ''' Opens the selected record for editing; after a refresh request only that record is reloaded
    ''' in place, keeping the other rows and their order.
    ''' </summary>
    Private Sub procEditCIIData()
        Dim dlg As New dlgCIIDataNewEdit(Vessel.VesselIMONo, VesselConnectionString)
        dlg.flagOpenMode = "Edit"
        dlg.CIIDataEdited.Load(SelectedCIIDataItemStamp)
        dlg.ShowDialog()
        dlg.Dispose()
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").MustRefresh Then
            procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey, "Edit")
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then deletes the selected record through clsDRCIIData and removes it
    ''' from the grid. Only a return value of 1 from UpdateDelete counts as a deletion; any other
    ''' value, or answering No, shows the not-deleted message and leaves the list untouched.
    ''' </summary>
    Private Sub procDeleteCIIData()
        If XtraMessageBox.Show("Delete selected CII data?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Dim CIIDataDeleted As New clsDRCIIData(SelectedCIIDataItemStamp, VesselConnectionString)
            If CIIDataDeleted.UpdateDelete(False, "") = 1 Then
                procRefreshData(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey, "Delete")
                ' After the row is removed, the grid's newly focused row becomes the selection, or
                ' an empty stamp when the list is now empty.
                If gviewMainViewCIIData.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
                    SelectedCIIDataItemStamp = CIIDataList.Item(gviewMainViewCIIData.GetFocusedDataSourceRowIndex).ItemStamp
                Else
                    SelectedCIIDataItemStamp = ""
                End If
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey = SelectedCIIDataItemStamp
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey)
            Else
                XtraMessageBox.Show("CII data not deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("CII data not deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Sets buttons and popup menu items in two stages: first by whether a record is selected, then
    ''' by access rights for the current user. The access check can only turn an item off, never on,
    ''' and View is not checked, so a selected record can always be viewed. For example with a
    ''' record selected and edit access denied, Edit is disabled and a double-click opens View.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)
        If SelectedItem = "" Then
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtNew.Enabled = True
            cbtView.Enabled = False
            popmnuCIIData.Items("NewCIIData").Enabled = True
            popmnuCIIData.Items("EditCIIData").Enabled = False
            popmnuCIIData.Items("DeleteCIIData").Enabled = False
            popmnuCIIData.Items("ViewCIIData").Enabled = False
        Else
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtNew.Enabled = True
            cbtView.Enabled = True
            popmnuCIIData.Items("NewCIIData").Enabled = True
            popmnuCIIData.Items("EditCIIData").Enabled = True
            popmnuCIIData.Items("DeleteCIIData").Enabled = True
            popmnuCIIData.Items("ViewCIIData").Enabled = True
        End If
        ' Each access check runs only for an item still enabled, which avoids a database query for
        ' items already off.
        If cbtNew.Enabled Then
            cbtNew.Enabled = GetAccessGranted("frmCIIDataManager", "NewCIIData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtEdit.Enabled Then
            cbtEdit.Enabled = GetAccessGranted("frmCIIDataManager", "EditCIIData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtDelete.Enabled Then
            cbtDelete.Enabled = GetAccessGranted("frmCIIDataManager", "DeleteCIIData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuCIIData.Items("NewCIIData").Enabled Then
            popmnuCIIData.Items("NewCIIData").Enabled = GetAccessGranted("frmCIIDataManager", "NewCIIData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuCIIData.Items("EditCIIData").Enabled Then
            popmnuCIIData.Items("EditCIIData").Enabled = GetAccessGranted("frmCIIDataManager", "EditCIIData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuCIIData.Items("DeleteCIIData").Enabled Then
            popmnuCIIData.Items("DeleteCIIData").Enabled = GetAccessGranted("frmCIIDataManager", "DeleteCIIData", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

#End Region

End Class
