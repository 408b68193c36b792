' Lets the user copy ports from a shared port list into a local port list, and remove them again,
' with both lists shown side by side in DevExpress grids. The constructor loads the shared list
' from the vessels connection and the local list from the main connection while a wait form is
' shown. Load rescales the fonts and binds both grids through procGetData. Focus or filter changes
' in either grid record the focused entry's stamp and prefix, store the stamp in the frame
' registered under the vessel number plus "PortsManager", and re-evaluate the Add and Remove
' buttons. Add and Remove change only the in-memory local list; OK writes it back through
' procUpdatePorts, while Cancel closes without writing.
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Views.Grid

Public Class frmPortsLocalManager
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Set to True in the constructor and public for callers; nothing in this form reads it.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Stamp and prefix of the focused row in each grid. The stamp locates the entry when adding or
    ''' removing, and the prefix is the value passed to IsPortInList. They are public so the caller
    ''' can read the last selection.
    ''' </summary>
    Public SelectedPortItemCommonStamp As String = ""
    Public SelectedPortCommonPrefix As String = ""
    Public SelectedPortLocalItemStamp As String = ""
    Public SelectedPortLocalPrefix As String = ""

    ''' <summary>
    ''' Vessel number that, with "PortsManager" appended, forms the frame key used for the
    ''' selected-row keys and when the frame is closed.
    ''' </summary>
    Private flagVesselIMONo As String = ""
    Private VesselsConnectionString As String = ""
    Private ConnectionString As String = ""

    ''' <summary>
    ''' Shared ports read through the vessels connection, and the local ports read through the main
    ''' connection. PortsLocalList is edited in memory and only written back when OK is pressed.
    ''' </summary>
    Private PortsList As clsPortList
    Private PortsLocalList As clsPortLocalList

    ' for splash wait form               
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' Stores the vessel number and both connection strings, then builds the two port lists. Their
    ''' contents are ready before Load binds them to the grids.
    ''' </summary>
    Public Sub New(ByVal nVesselIMONo As String, _
                   ByVal nConnectionString As String, _
                   ByVal nVesselsConnectionString As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Restores the saved form size; Load calls it again after the fonts have been rescaled.
        GetFormSize(Me, False)
        flagCanClose = True

        flagVesselIMONo = nVesselIMONo
        VesselsConnectionString = nVesselsConnectionString
        ConnectionString = nConnectionString

        ' Both lists are built while the wait form is visible, so database reads done by their
        ' constructors happen behind it.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        Me.PortsList = New clsPortList(VesselsConnectionString)
        Me.PortsLocalList = New clsPortLocalList(ConnectionString)

        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

    End Sub


    ''' <summary>
    ''' Refreshes the main form whenever this window loses activation.
    ''' </summary>
    Private Sub frmPortsLocalManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the window size, then closes the frame under the same vessel-specific key the row
    ''' handlers write selected keys into.
    ''' </summary>
    Private Sub frmPortsLocalManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", flagVesselIMONo & "PortsManager", 1, "View")
    End Sub

    ''' <summary>
    ''' Closing is refused while any owned form is still open; this is checked on every close path,
    ''' including OK and Cancel.
    ''' </summary>
    Private Sub frmPortsLocalManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub frmPortsLocalManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim formGraphics As Graphics

        formGraphics = Me.CreateGraphics
        ' At any DPI other than 96, each listed font is multiplied by 100 / DpiX. For example, at
        ' 120 DPI a 9 pt font becomes 9 * 100 / 120 = 7.5 pt, and at 144 DPI it becomes 6.25 pt.
        ' Every grid column's header and cell appearance is scaled separately because the column
        ' fonts are set apart from the grid font.
        If formGraphics.DpiX <> 96 Then
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / formGraphics.DpiX)
            Me.gboxPorts.Font = New Font(Me.gboxPorts.Font.FontFamily, Me.gboxPorts.Font.Size * 100 / formGraphics.DpiX)
            Me.gboxPortsLocal.Font = New Font(Me.gboxPortsLocal.Font.FontFamily, Me.gboxPortsLocal.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtAddToLocal.Font = New Font(Me.cbtAddToLocal.Font.FontFamily, Me.cbtAddToLocal.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtRemoveFromLocal.Font = New Font(Me.cbtRemoveFromLocal.Font.FontFamily, Me.cbtRemoveFromLocal.Font.Size * 100 / formGraphics.DpiX)
            Me.gridPortsCommon.Font = New Font(Me.gridPortsCommon.Font.FontFamily, Me.gridPortsCommon.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolIsEUPortCommon.AppearanceHeader.Font = New Font(Me.mycolIsEUPortCommon.AppearanceHeader.Font.FontFamily, Me.mycolIsEUPortCommon.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolIsEUPortCommon.AppearanceCell.Font = New Font(Me.mycolIsEUPortCommon.AppearanceCell.Font.FontFamily, Me.mycolIsEUPortCommon.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolIsEUPortToDateCommon.AppearanceHeader.Font = New Font(Me.mycolIsEUPortToDateCommon.AppearanceHeader.Font.FontFamily, Me.mycolIsEUPortToDateCommon.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolIsEUPortToDateCommon.AppearanceCell.Font = New Font(Me.mycolIsEUPortToDateCommon.AppearanceCell.Font.FontFamily, Me.mycolIsEUPortToDateCommon.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.colPortNameCommon.AppearanceHeader.Font = New Font(Me.colPortNameCommon.AppearanceHeader.Font.FontFamily, Me.colPortNameCommon.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.colPortNameCommon.AppearanceCell.Font = New Font(Me.colPortNameCommon.AppearanceCell.Font.FontFamily, Me.colPortNameCommon.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.colPortCountryCommon.AppearanceHeader.Font = New Font(Me.colPortCountryCommon.AppearanceHeader.Font.FontFamily, Me.colPortCountryCommon.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.colPortCountryCommon.AppearanceCell.Font = New Font(Me.colPortCountryCommon.AppearanceCell.Font.FontFamily, Me.colPortCountryCommon.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.colPrefixCommon.AppearanceHeader.Font = New Font(Me.colPrefixCommon.AppearanceHeader.Font.FontFamily, Me.colPrefixCommon.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.colPrefixCommon.AppearanceCell.Font = New Font(Me.colPrefixCommon.AppearanceCell.Font.FontFamily, Me.colPrefixCommon.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.gridPortsLocal.Font = New Font(Me.gridPortsLocal.Font.FontFamily, Me.gridPortsLocal.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolIsEUPortLocal.AppearanceHeader.Font = New Font(Me.mycolIsEUPortLocal.AppearanceHeader.Font.FontFamily, Me.mycolIsEUPortLocal.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolIsEUPortLocal.AppearanceCell.Font = New Font(Me.mycolIsEUPortLocal.AppearanceCell.Font.FontFamily, Me.mycolIsEUPortLocal.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolIsEUPortToDateLocal.AppearanceHeader.Font = New Font(Me.mycolIsEUPortToDateLocal.AppearanceHeader.Font.FontFamily, Me.mycolIsEUPortToDateLocal.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolIsEUPortToDateLocal.AppearanceCell.Font = New Font(Me.mycolIsEUPortToDateLocal.AppearanceCell.Font.FontFamily, Me.mycolIsEUPortToDateLocal.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.colPortNameLocal.AppearanceHeader.Font = New Font(Me.colPortNameLocal.AppearanceHeader.Font.FontFamily, Me.colPortNameLocal.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.colPortNameLocal.AppearanceCell.Font = New Font(Me.colPortNameLocal.AppearanceCell.Font.FontFamily, Me.colPortNameLocal.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.colPortCountryLocal.AppearanceHeader.Font = New Font(Me.colPortCountryLocal.AppearanceHeader.Font.FontFamily, Me.colPortCountryLocal.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.colPortCountryLocal.AppearanceCell.Font = New Font(Me.colPortCountryLocal.AppearanceCell.Font.FontFamily, Me.colPortCountryLocal.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.colPrefixLocal.AppearanceHeader.Font = New Font(Me.colPrefixLocal.AppearanceHeader.Font.FontFamily, Me.colPrefixLocal.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.colPrefixLocal.AppearanceCell.Font = New Font(Me.colPrefixLocal.AppearanceCell.Font.FontFamily, Me.colPrefixLocal.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
        End If
        ' The Graphics object from CreateGraphics is only needed for DpiX, so it is released
        ' before the data is loaded.
        formGraphics.Dispose()

        GetFormSize(Me, False)

        ' Binding happens after the size and fonts are settled, so the grids lay out with the
        ' final fonts.
        procGetData()

    End Sub

    ''' <summary>
    ''' Binds each grid to its list and records the focused row's stamp and prefix. The focused row
    ''' is usually the first row after binding. Any exception while reading an entry is swallowed,
    ''' which leaves that grid's previous selection values unchanged.
    ''' </summary>
    Private Sub procGetData()
        gridPortsCommon.DataSource = PortsList
        gridPortsCommon.MainView.RefreshData()
        ' Integer.MinValue is the row handle the grid view reports when no row is focused, for
        ' example when the list is empty.
        If gviewMainViewCommon.FocusedRowHandle <> Integer.MinValue Then
            Try
                ' GetFocusedDataSourceRowIndex maps the visible row to its index in PortsList, so
                ' indexing stays correct when the grid is sorted or filtered.
                SelectedPortItemCommonStamp = PortsList(gviewMainViewCommon.GetFocusedDataSourceRowIndex).ItemStamp
                SelectedPortCommonPrefix = PortsList(gviewMainViewCommon.GetFocusedDataSourceRowIndex).PrefixCommon
            Catch ex As Exception
            End Try
        End If

        gridPortsLocal.DataSource = PortsLocalList
        gridPortsLocal.MainView.RefreshData()
        If gviewMainViewLocal.FocusedRowHandle <> Integer.MinValue Then
            Try
                SelectedPortLocalItemStamp = PortsLocalList(gviewMainViewLocal.GetFocusedDataSourceRowIndex).ItemStamp
                SelectedPortLocalPrefix = PortsLocalList(gviewMainViewLocal.GetFocusedDataSourceRowIndex).PortPrefixLocal
            Catch ex As Exception
            End Try
        End If

        ' Focus goes to the shared grid so the user starts by choosing a port to add.
        gridPortsCommon.Focus()
    End Sub


    ''' <summary>
    ''' The parameters only decide whether anything is selected; the membership test uses the stored
    ''' prefix fields. Add is enabled only for a selected shared port whose prefix is not yet local.
    ''' Remove is enabled only for a selected local port whose prefix IsPortInList reports as
    ''' present.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedPortCommon As String, ByVal SelectedPortLocal As String)
        If SelectedPortCommon <> "" Then
            If PortsLocalList.IsPortInList(SelectedPortCommonPrefix, ConnectionString) = True Then
                cbtAddToLocal.Enabled = False
            Else
                cbtAddToLocal.Enabled = True
            End If
        Else
            cbtAddToLocal.Enabled = False
        End If


        If SelectedPortLocal <> "" Then
            If PortsLocalList.IsPortInList(SelectedPortLocalPrefix, ConnectionString) = True Then
                cbtRemoveFromLocal.Enabled = True
            Else
                cbtRemoveFromLocal.Enabled = False
            End If
        Else
            cbtRemoveFromLocal.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited local list back. DeleteAll is called through a separate list object, and
    ''' then each entry still in PortsLocalList is written with UpdateNew. The writes must come
    ''' after the delete, so entries removed in the grid are not written again.
    ''' </summary>
    Private Sub procUpdatePorts()
        Dim DelPortsLocalList As New clsPortLocalList(ConnectionString)

        DelPortsLocalList.DeleteAll()

        For i As Integer = 0 To PortsLocalList.Count - 1
            PortsLocalList(i).UpdateNew(False, "")
        Next i
    End Sub

    ''' <summary>
    ''' Supplies images for the two unbound flag columns of the shared grid. Image 4 marks
    ''' IsEUPortCommon, image 5 marks IsEUPortToDateCommon, and image 3 is shown when the flag is
    ''' false. e.ListSourceRowIndex indexes PortsList directly, so sorting does not shift the
    ''' images.
    ''' </summary>
    Private Sub gviewMainViewCommon_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles gviewMainViewCommon.CustomUnboundColumnData

        If e.Column.FieldName = "mycolIsEUPortCommon" And e.IsGetData Then
            If PortsList(e.ListSourceRowIndex).IsEUPortCommon Then
                e.Value = imlIML.Images(4)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If

        If e.Column.FieldName = "mycolIsEUPortToDateCommon" And e.IsGetData Then
            If PortsList(e.ListSourceRowIndex).IsEUPortToDateCommon Then
                e.Value = imlIML.Images(5)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same image mapping as the shared grid, reading the flags from PortsLocalList.
    ''' </summary>
    Private Sub gviewMainViewLocal_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles gviewMainViewLocal.CustomUnboundColumnData

        If e.Column.FieldName = "mycolIsEUPortLocal" And e.IsGetData Then
            If PortsLocalList(e.ListSourceRowIndex).IsEUPortLocal Then
                e.Value = imlIML.Images(4)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If

        If e.Column.FieldName = "mycolIsEUPortToDateLocal" And e.IsGetData Then
            If PortsLocalList(e.ListSourceRowIndex).IsEUPortToDateLocal Then
                e.Value = imlIML.Images(5)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Records the newly focused shared port, or clears the selection when no data row is focused.
    ''' </summary>
    Private Sub gviewMainViewCommon_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gviewMainViewCommon.FocusedRowChanged

        If gviewMainViewCommon.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedPortItemCommonStamp = PortsList(gviewMainViewCommon.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedPortCommonPrefix = PortsList(gviewMainViewCommon.GetFocusedDataSourceRowIndex).PrefixCommon
        Else
            SelectedPortItemCommonStamp = ""
            SelectedPortCommonPrefix = ""
        End If

        ' The stamp is stored in the frame's selected-keys entry for the shared grid. The button
        ' check below reads it back from there, together with the key last stored for the local
        ' grid.
        frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsCommon").ItemKey = SelectedPortItemCommonStamp
        ' Both keys come from the frame, so the Remove button is re-evaluated with whatever local
        ' selection was last recorded.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsCommon").ItemKey, frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsLocal").ItemKey)

    End Sub

    ''' <summary>
    ''' A filter change can move focus to another row or leave no row focused, so the selection and
    ''' buttons are refreshed exactly as on a focus change.
    ''' </summary>
    Private Sub gviewMainViewCommon_ColumnFilterChanged(sender As Object, e As EventArgs) Handles gviewMainViewCommon.ColumnFilterChanged

        If gviewMainViewCommon.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedPortItemCommonStamp = PortsList(gviewMainViewCommon.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedPortCommonPrefix = PortsList(gviewMainViewCommon.GetFocusedDataSourceRowIndex).PrefixCommon
        Else
            SelectedPortItemCommonStamp = ""
            SelectedPortCommonPrefix = ""
        End If

        frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsCommon").ItemKey = SelectedPortItemCommonStamp

        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsCommon").ItemKey, frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsLocal").ItemKey)

    End Sub

    ''' <summary>
    ''' Mirror of the shared-grid handler for the local grid, storing its stamp under the
    ''' "dbgPortsLocal" key.
    ''' </summary>
    Private Sub gviewMainViewLocal_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gviewMainViewLocal.FocusedRowChanged

        If gviewMainViewLocal.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedPortLocalItemStamp = PortsLocalList(gviewMainViewLocal.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedPortLocalPrefix = PortsLocalList(gviewMainViewLocal.GetFocusedDataSourceRowIndex).PortPrefixLocal
        Else
            SelectedPortLocalItemStamp = ""
            SelectedPortLocalPrefix = ""
        End If


        frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsLocal").ItemKey = SelectedPortLocalItemStamp

        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsCommon").ItemKey, frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsLocal").ItemKey)

    End Sub


    ''' <summary>
    ''' Refreshes the local selection after filtering, since the previously focused row may now be
    ''' hidden.
    ''' </summary>
    Private Sub gviewMainViewLocal_ColumnFilterChanged(sender As Object, e As EventArgs) Handles gviewMainViewLocal.ColumnFilterChanged

        If gviewMainViewLocal.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedPortLocalItemStamp = PortsLocalList(gviewMainViewLocal.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedPortLocalPrefix = PortsLocalList(gviewMainViewLocal.GetFocusedDataSourceRowIndex).PortPrefixLocal
        Else
            SelectedPortLocalItemStamp = ""
            SelectedPortLocalPrefix = ""
        End If

        frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsLocal").ItemKey = SelectedPortLocalItemStamp

        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsCommon").ItemKey, frmZALVINIA.ZALVINIA.Frames(flagVesselIMONo & "PortsManager").ItemSelectedKeys("dbgPortsLocal").ItemKey)

    End Sub

    ''' <summary>
    ''' The local list is written back before the confirmation dialog is shown, and the form closes
    ''' only after that dialog is dismissed.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        procUpdatePorts()
        SplashUpdated.ShowDialog(Me)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the help page for this window. The viewer setting chooses between the in-app help form
    ''' and the system's default handler, the location setting chooses on-line or local files, and
    ''' the language setting chooses the English or Polish page.
    ''' </summary>
    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click
        Dim tempForm As frmHelp

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another Help frame may be opened; if it refuses,
                ' only a message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    tempForm = New frmHelp
                    tempForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    tempForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When the on-line location is configured but the connection test
                            ' fails, the help form is pointed at the local server instead.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                tempForm.HelpFilesLocation = "Local server"
                            Else
                                tempForm.HelpFilesLocation = "On-line"
                            End If
                            ' Only "English" and "Polish" set HelpFile; any other language leaves
                            ' it at the help form's default.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    tempForm.HelpFile = "2250_PortsLocal.html"
                                Case "Polish"
                                    tempForm.HelpFile = "2250_PortsLocalPOL.html"
                            End Select
                        Case "Local server"
                            tempForm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    tempForm.HelpFile = "2250_PortsLocal.html"
                                Case "Polish"
                                    tempForm.HelpFile = "2250_PortsLocalPOL.html"
                            End Select
                    End Select
                    tempForm.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' The page address is built from the configured directory and handed to Process.Start,
            ' which opens it with the system's default handler.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2250_PortsLocal.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2250_PortsLocalPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2250_PortsLocal.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2250_PortsLocalPOL.html")
                        End Select
                End Select
        End Select
    End Sub


    ''' <summary>
    ''' Copies the focused shared port into the local list as a new local entry. It keeps the same
    ''' ItemStamp, so the local row can later be matched by that stamp. Nothing is written to the
    ''' database until OK is pressed.
    ''' </summary>
    Private Sub cbtAddToLocal_Click(sender As Object, e As EventArgs) Handles cbtAddToLocal.Click
        Dim tempPortLocal As clsPortLocal
        Dim i As Integer

        ' The prefix is the duplicate check, so a port already in the local list shows a message
        ' instead of being added twice.
        If PortsLocalList.IsPortInList(SelectedPortCommonPrefix, ConnectionString) = False Then
            tempPortLocal = New clsPortLocal(ConnectionString)
            For i = 0 To PortsList.Count - 1
                ' The entry is found by stamp rather than by grid position, so the focused row's
                ' index after sorting or filtering does not matter.
                If PortsList(i).ItemStamp = SelectedPortItemCommonStamp Then
                    tempPortLocal.ItemStamp = PortsList(i).ItemStamp
                    tempPortLocal.PortNameLocal = PortsList(i).PortNameCommon
                    tempPortLocal.PortCountryLocal = PortsList(i).PortCountryCommon
                    tempPortLocal.PortPrefixLocal = PortsList(i).PrefixCommon
                    tempPortLocal.IsEUPortLocal = PortsList(i).IsEUPortCommon
                    tempPortLocal.IsEUPortToDateLocal = PortsList(i).IsEUPortToDateCommon
                    tempPortLocal.EUPortToDateLocal = PortsList(i).EUPortToDateCommon
                    ' After adding, the grid is rebound and refreshed so the new row appears and
                    ' the local selection fields follow the focused row.
                    PortsLocalList.Add(tempPortLocal)

                    gridPortsLocal.DataSource = PortsLocalList
                    gridPortsLocal.MainView.RefreshData()
                    If gviewMainViewLocal.FocusedRowHandle <> Integer.MinValue Then
                        Try
                            SelectedPortLocalItemStamp = PortsLocalList(gviewMainViewLocal.GetFocusedDataSourceRowIndex).ItemStamp
                            SelectedPortLocalPrefix = PortsLocalList(gviewMainViewLocal.GetFocusedDataSourceRowIndex).PortPrefixLocal
                        Catch ex As Exception
                        End Try
                    End If
                    ' Stops after the first match, so one click adds at most one entry.
                    Exit For
                End If
            Next i
        Else
            XtraMessageBox.Show("Port already in local database.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Removes the local entry whose stamp matches the focused local row, if IsPortInList reports
    ''' its prefix as present. The removal is in memory only until OK.
    ''' </summary>
    Private Sub cbtRemoveFromLocal_Click(sender As Object, e As EventArgs) Handles cbtRemoveFromLocal.Click
        Dim i As Integer

        If PortsLocalList.IsPortInList(SelectedPortLocalPrefix, ConnectionString) Then
            For i = 0 To PortsLocalList.Count - 1
                If PortsLocalList(i).ItemStamp = SelectedPortLocalItemStamp Then
                    ' Exit For below is required. The loop bound was fixed before RemoveAt shrank
                    ' the list, so with three entries and index 0 removed, continuing to i = 2
                    ' would index past the new Count of 2.
                    PortsLocalList.RemoveAt(i)
                    gridPortsLocal.DataSource = PortsLocalList
                    gridPortsLocal.MainView.RefreshData()
                    If gviewMainViewLocal.FocusedRowHandle <> Integer.MinValue Then
                        Try
                            ' Focus moves to a neighbouring row after removal, so the selection
                            ' fields are re-read. If the list is now empty, the exception is
                            ' swallowed and the previous values remain.
                            SelectedPortLocalItemStamp = PortsLocalList(gviewMainViewLocal.GetFocusedDataSourceRowIndex).ItemStamp
                            SelectedPortLocalPrefix = PortsLocalList(gviewMainViewLocal.GetFocusedDataSourceRowIndex).PortPrefixLocal
                        Catch ex As Exception
                        End Try
                    End If
                    Exit For
                End If
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Closes without calling procUpdatePorts, so additions and removals made in this window are
    ''' not written.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
End Class
