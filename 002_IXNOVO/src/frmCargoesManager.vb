' Reads the cargo rows of one vessel's database into lstCargoes, opens a modal editor to add or
' change a row, and deletes the selected row through clsCargo. Load first resolves the vessel from
' flgVesselItemStamp, because its IMO number and connection string drive everything else. The
' selected row's ItemStamp is the single key shared by reselection after a reload, editing,
' deleting and button setup. After the editor closes, the list reloads only when the shared
' MustRefresh flag is set. Each button and menu item is enabled in two passes: first by whether a
' row is selected, then by the user's access grant.
Imports System.Data.SqlClient
Imports BriveRix
Imports System.Drawing.Printing
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports system.IO

''' <summary>
''' This window lists the cargo types of one vessel. Its selection and refresh state live in the
''' vessel's frame entry in frmZALVINIA.ZALVINIA.Frames.
''' </summary>
Public Class frmCargoesManager
    '
    Public flgVesselItemStamp As String
    '
    Private Vessel As New clsVessel(New clsVesselPathCollection)
    Private tempWaitFormManager As New SplashScreenManager
    '
    Private Sub frmCargoesManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        '
        frmZALVINIA.Refresh()
        '
    End Sub
    ''' <summary>
    ''' Saves the window size, then closes the frame entry under the same IMO-plus-"CargoesManager"
    ''' key used everywhere else in this form. That key must match exactly, or the entry is left
    ''' open.
    ''' </summary>
    Private Sub frmCargoesManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '
        modCom.SaveFormSize(Me, Nothing)
        '
        frmZALVINIA.ZALVINIA.ManageFrame("Close", Vessel.VesselIMONo & "CargoesManager", 1, "View")
        '
    End Sub
    ''' <summary>
    ''' Refuses to close while this form owns any other form. A cancelled close never reaches
    ''' FormClosed, so the frame entry stays open. cbtOK goes through this check too.
    ''' </summary>
    Private Sub frmCargoesManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '
        If Me.OwnedForms.Count <> 0 Then
            '
            e.Cancel = True
            '
            Exit Sub
            '
        End If
        '
    End Sub
    ''' <summary>
    ''' flgVesselItemStamp must be set before the form is shown, since LoadByItemStamp supplies the
    ''' IMO number and connection string used below. The frame entry is read here without a check,
    ''' so it must already exist.
    ''' </summary>
    Private Sub frmCargoesManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        Dim g As Graphics = Me.CreateGraphics
        ' The device DPI decides whether fonts are rescaled; at the standard 96 nothing changes.
        Dim dpi As Single = g.DpiX
        '
        If dpi <> 96.0 Then
            ' At 120 DPI a 9 pt font becomes 9*100/120 = 7.5 pt here and on the other controls.
            ' The popup menu uses 96 instead, giving 9*96/120 = 7.2 pt.
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100) / g.DpiX)
            popmnuCargoes.Font = New Font(popmnuCargoes.Font.FontFamily, (popmnuCargoes.Font.Size * 96) / g.DpiX)
            gboxX.Font = New Font(gboxX.Font.FontFamily, (gboxX.Font.Size * 100) / g.DpiX)
            cbtNew.Font = New Font(cbtNew.Font.FontFamily, (cbtNew.Font.Size * 100) / g.DpiX)
            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, (cbtEdit.Font.Size * 100) / g.DpiX)
            cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, (cbtDelete.Font.Size * 100) / g.DpiX)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, (cbtOK.Font.Size * 100) / g.DpiX)
        End If
        ' The Graphics object is released only after the last DpiX read above.
        g.Dispose()
        '
        modCom.GetFormSize(Me, False)
        '
        Vessel.LoadByItemStamp(flgVesselItemStamp)
        '
        Me.Text = Vessel.VesselName & " - cargo's manager"
        '
        ' Show SplashScreen
        '
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        '
        procRefreshData()
        '
        SplashScreenManager.CloseForm()
        '
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey)
        '
    End Sub
    ''' <summary>
    ''' Rebuilds only the list, not the button states. Callers that change the stored key follow it
    ''' with procSetUpButtons, as procDeleteCargo does.
    ''' </summary>
    Public Sub procRefreshData()
        '
        procRefreshList()
        '
    End Sub
    ''' <summary>
    ''' Works in two passes. First, the selection sets the states: an empty key disables Edit and
    ''' Delete but leaves New on. Then each control that is still enabled is checked against the
    ''' access grants.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)
        '
        If SelectedItem = "" Then
            '
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtNew.Enabled = True
            '
            popmnuCargoes.Items("NewCargo").Enabled = True
            popmnuCargoes.Items("EditCargo").Enabled = False
            popmnuCargoes.Items("DeleteCargo").Enabled = False
            '
        Else
            '
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtNew.Enabled = True
            '
            popmnuCargoes.Items("NewCargo").Enabled = True
            popmnuCargoes.Items("EditCargo").Enabled = True
            popmnuCargoes.Items("DeleteCargo").Enabled = True
            '
        End If
        '
        If cbtNew.Enabled Then
            '
            cbtNew.Enabled = modCom.GetAccessGranted("frmCargoesManager", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            '
        End If
        ' Each grant lookup runs only for a control that is still enabled, so a grant can turn a
        ' control off but never back on. For example, with no selection cbtEdit stays disabled and
        ' its grant is never queried.
        If cbtEdit.Enabled Then
            '
            cbtEdit.Enabled = modCom.GetAccessGranted("frmCargoesManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            '
        End If
        If cbtDelete.Enabled Then
            '
            cbtDelete.Enabled = modCom.GetAccessGranted("frmCargoesManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            '
        End If
        ' The popup menu items are checked under their own names ("NewCargo", "EditCargo",
        ' "DeleteCargo"), separately from the buttons. A menu item and its button can therefore
        ' end up in different states.
        If popmnuCargoes.Items("NewCargo").Enabled Then
            '
            popmnuCargoes.Items("NewCargo").Enabled = modCom.GetAccessGranted("frmCargoesManager", "NewCargo", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            '
        End If
        If popmnuCargoes.Items("EditCargo").Enabled Then
            '
            popmnuCargoes.Items("EditCargo").Enabled = modCom.GetAccessGranted("frmCargoesManager", "EditCargo", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            '
        End If
        If popmnuCargoes.Items("DeleteCargo").Enabled Then
            '
            popmnuCargoes.Items("DeleteCargo").Enabled = modCom.GetAccessGranted("frmCargoesManager", "DeleteCargo", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            '
        End If
        '
    End Sub
    ''' <summary>
    ''' Does nothing to the list when the vessel has no connection string, so any earlier rows
    ''' remain. The reselection loop at the end runs in every case.
    ''' </summary>
    Private Sub procRefreshList()
        '
        Dim oItem As ListViewItem
        '
        If Vessel.DatabaseConnectionString <> "" Then
            '
            Dim strConnString As String = Vessel.DatabaseConnectionString
            Dim Conn As New SqlConnection(strConnString)
            ' Only rows with IsDeleted false are listed, sorted by CargoName. SQL Server converts
            ' the string 'False' to 0 for a bit column.
            Dim strCmd As String = "SELECT * FROM Cargoes WHERE IsDeleted='False' ORDER BY CargoName ASC"
            Dim myCommand As New SqlCommand(strCmd, Conn)
            '
            Try
                '
                Dim itmX As ListViewItem
                Dim Reader As SqlDataReader
                ' IndexLine starts False, so the first row is white, the second GhostWhite, and so
                ' on alternately.
                Dim IndexLine As Boolean
                '
                Conn.Open()
                '
                Reader = myCommand.ExecuteReader
                '
                lstCargoes.Items.Clear()
                '
                Do While Reader.Read()
                    '
                    itmX = New System.Windows.Forms.ListViewItem
                    ' Flips the stripe flag on every row. Rows 1, 3 and 5 get White; rows 2 and 4
                    ' get GhostWhite.
                    If IndexLine = True Then
                        itmX.BackColor = Color.GhostWhite
                        IndexLine = False
                    Else
                        itmX.BackColor = Color.White
                        IndexLine = True
                    End If
                    '
                    If Reader.Item("ItemStamp") Is System.DBNull.Value Then
                        ' The row's ItemStamp goes into the item Text, and that text is the key
                        ' stored on selection and passed to Load by edit and delete. A NULL stamp
                        ' gives an empty key, which procSetUpButtons treats as no selection.
                        itmX.Text = ""
                    Else
                        itmX.Text = Reader.Item("ItemStamp").ToString
                    End If
                    '
                    If Reader.Item("CargoName") Is System.DBNull.Value Then
                        ' After the stamp in Text, the subitems follow in the fixed order name,
                        ' unit, comments. A NULL in any of them becomes an empty string.
                        itmX.SubItems.Add("")
                    Else
                        itmX.SubItems.Add(Reader.Item("CargoName").ToString)
                    End If
                    If Reader.Item("CargoUnit") Is System.DBNull.Value Then
                        itmX.SubItems.Add("")
                    Else
                        itmX.SubItems.Add(Reader.Item("CargoUnit").ToString)
                    End If
                    If Reader.Item("Comments") Is System.DBNull.Value Then
                        itmX.SubItems.Add("")
                    Else
                        itmX.SubItems.Add(Reader.Item("Comments").ToString)
                    End If
                    '
                    lstCargoes.Items.Add(itmX)
                    '
                Loop
                '
                Reader.Close()
                ' On an exception during open or read, control passes to the Catch, which only
                ' shows the message. The list then keeps the rows added before the failure, and
                ' the reselection loop still runs.
                Conn.Close()
                '
            Catch ex As Exception
                '
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                '
            Finally
                '
                Conn.Close()
                ' The connection is closed on both the success and the failure path, and the
                ' command is disposed on both. Closing an already closed SqlConnection has no
                ' effect.
                myCommand.Dispose()
                '
            End Try
            '
        End If
        '
        For Each oItem In lstCargoes.Items
            '
            If oItem.Text = frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey Then
                '
                oItem.Selected = True
                ' Every row whose Text equals the stored key is selected and scrolled into view,
                ' so an empty stored key also matches rows whose stamp was NULL. Setting Selected
                ' raises SelectedIndexChanged, which rewrites the same key.
                lstCargoes.TopItem = oItem
                '
            End If
            '
        Next
        '
    End Sub
    ''' <summary>
    ''' Clears the stored key, then writes the Text of each selected item, so with several selected
    ''' the last one in list order wins. Clicking a different row raises this event for the deselect
    ''' and again for the select; the key is briefly empty, then set to the new row.
    ''' </summary>
    Private Sub lstCargoes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCargoes.SelectedIndexChanged
        '
        Dim oItem As ListViewItem
        ' 
        frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey = ""
        '
        For Each oItem In lstCargoes.Items
            '
            If oItem.Selected = True Then
                '
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey = oItem.Text
                '
            End If
            '
        Next
        '
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey)
        '
    End Sub
    ''' <summary>
    ''' The buttons and the popup menu items both route to the same three procedures. A change to a
    ''' procedure affects both entry points.
    ''' </summary>
    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        '
        procNewCargo()
        '
    End Sub
    Private Sub NewCargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewCargo.Click
        '
        procNewCargo()
        '
    End Sub
    Private Sub EditCargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditCargo.Click
        '
        procEditCargo()
        '
    End Sub
    Private Sub DeleteCargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteCargo.Click
        '
        procDeleteCargo()
        '
    End Sub
    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        '
        procEditCargo()
        '
    End Sub
    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        '
        procDeleteCargo()
        '
    End Sub
    ''' <summary>
    ''' Differs from procEditCargo only in the open mode and in passing an empty stamp to
    ''' CargoEdited.Load instead of the stored key.
    ''' </summary>
    Private Sub procNewCargo()
        '
        Dim dlgX As New dlgCargoNewEdit
        '
        dlgX.flagOpenMode = "New"
        '
        dlgX.flagOwnerVesselIMONo = Vessel.VesselIMONo
        '
        dlgX.flagDBSystem = Vessel.VesselStatus.DBSystem
        '
        dlgX.CargoEdited.Load("", Vessel.DatabaseConnectionString)
        '
        dlgX.ShowDialog()
        ' ShowDialog blocks until the editor closes, so MustRefresh below is read only after it is
        ' gone. This method does not reset the flag.
        dlgX.Dispose()
        '
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").MustRefresh Then
            '
            procRefreshData()
            '
        End If
        '
        lstCargoes.Focus()
        '
    End Sub
    ''' <summary>
    ''' Loads the row named by the stored key. procSetUpButtons keeps this path disabled while that
    ''' key is empty.
    ''' </summary>
    Private Sub procEditCargo()
        '
        Dim dlgX As New dlgCargoNewEdit
        '
        dlgX.flagOpenMode = "Edit"
        '
        dlgX.flagOwnerVesselIMONo = Vessel.VesselIMONo
        '
        dlgX.flagDBSystem = Vessel.VesselStatus.DBSystem
        '
        dlgX.CargoEdited.Load(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey, Vessel.DatabaseConnectionString)
        '
        dlgX.ShowDialog()
        dlgX.Dispose()
        '
        If frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").MustRefresh Then
            '
            procRefreshData()
            '
        End If
        '
        lstCargoes.Focus()
        '
    End Sub
    ''' <summary>
    ''' Only a return of exactly 1 from UpdateDelete counts as success. Any other value, or
    ''' answering No, shows the same "not deleted" message and leaves the list and the key
    ''' unchanged.
    ''' </summary>
    Private Sub procDeleteCargo()
        '
        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected cargo ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            '
            Dim cargoX As New clsCargo(Vessel.DatabaseConnectionString)
            '
            cargoX.Load(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey, Vessel.DatabaseConnectionString)
            '
            If cargoX.UpdateDelete(False, "") = 1 Then
                '
                frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey = ""
                ' The key was cleared just before, so after the reload the deleted row cannot be
                ' reselected. Only rows with an empty stamp could match.
                procRefreshData()
                ' The buttons are recomputed from the now-empty key, which disables Edit and
                ' Delete.
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames(Vessel.VesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey)
                '
            Else
                '
                DevExpress.XtraEditors.XtraMessageBox.Show("Cargo not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                '
            End If
            '
        Else
            '
            DevExpress.XtraEditors.XtraMessageBox.Show("Cargo not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            '
        End If
        '
    End Sub
    ''' <summary>
    ''' Goes through FormClosing, so nothing happens while owned forms are open.
    ''' </summary>
    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        '
        Me.Close()
        '
    End Sub
    ''' <summary>
    ''' Only the caption button at visible index 0 does anything. For "Help viewer", frmHelp opens
    ''' only if ManageFrame grants an "Help" frame; otherwise the user is told no more windows can
    ''' open. An "On-line" setting falls back to "Local server" when TestInternetConnection fails.
    ''' "Web browser" starts the help page with Process.Start from the on-line or local path. Only
    ''' English and Polish select a page; any other language leaves it unset, or starts nothing.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        '
        ' manage caption buttons
        '
        Select Case e.Button.Properties.VisibleIndex
            '
            Case 0
                '
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    '
                    Case "Help viewer"
                        '
                        Dim frmHX As frmHelp
                        '
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            '
                            frmHX = New frmHelp
                            '
                            frmHX.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            '
                            frmHX.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            '
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                '
                                Case "On-line"
                                    '
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        '
                                        frmHX.HelpFilesLocation = "Local server"
                                        '
                                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                            '
                                            Case "English"
                                                '
                                                frmHX.HelpFile = "3900_DailyReportsCargoTypes.html"
                                                '
                                            Case "Polish"
                                                '
                                                frmHX.HelpFile = "3900_DailyReportsCargoTypesPOL.html"
                                                '
                                            Case Else
                                                '
                                        End Select
                                        '
                                    Else
                                        '
                                        frmHX.HelpFilesLocation = "On-line"
                                        '
                                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                            '
                                            Case "English"
                                                '
                                                frmHX.HelpFile = "3900_DailyReportsCargoTypes.html"
                                                '
                                            Case "Polish"
                                                '
                                                frmHX.HelpFile = "3900_DailyReportsCargoTypesPOL.html"
                                                '
                                            Case Else
                                                '
                                        End Select
                                        '
                                    End If
                                    '
                                Case "Local server"
                                    '
                                    frmHX.HelpFilesLocation = "Local server"
                                    '
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        '
                                        Case "English"
                                            '
                                            frmHX.HelpFile = "3900_DailyReportsCargoTypes.html"
                                            '
                                        Case "Polish"
                                            '
                                            frmHX.HelpFile = "3900_DailyReportsCargoTypesPOL.html"
                                            '
                                        Case Else
                                            '
                                    End Select
                                    '
                            End Select
                            '
                            frmHX.Show()
                            '
                        Else
                            '
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            '
                        End If
                        '
                    Case "Web browser"
                        '
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            '
                            Case "On-line"
                                '
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    '
                                    Case "English"
                                        '
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "3900_DailyReportsCargoTypes.html")
                                        '
                                    Case "Polish"
                                        '
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "3900_DailyReportsCargoTypesPOL.html")
                                        '
                                    Case Else
                                        '
                                End Select
                                '
                            Case "Local server"
                                '
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    '
                                    Case "English"
                                        '
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3900_DailyReportsCargoTypes.html")
                                        '
                                    Case "Polish"
                                        '
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3900_DailyReportsCargoTypesPOL.html")
                                        '
                                    Case Else
                                        '
                                End Select
                                '
                        End Select
                        '
                End Select
                '
            Case Else
                '
            End Select
        '
    End Sub
End Class
