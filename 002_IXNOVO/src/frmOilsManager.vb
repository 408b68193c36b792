' Shows one vessel's oil codes in a grouped list read from the Oils table of that vessel's
' database, and lets the user add, edit or delete them through a dialog, toolbar buttons or a
' popup menu. The selected oil's ItemStamp lives in frmZALVINIA.ZALVINIA.Frames, under the frame
' keyed by VesselIMONo & "OilsManager", in its "lstOils" entry. The selection handler writes that
' key, and refresh, edit, delete and button setup read it back. Load must run first: it loads
' Vessel from flgVesselItemStamp, fills the list and sets up buttons. After the new or edit dialog
' closes, the list reloads only when that entry's MustRefresh flag is set.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ButtonPanel

Public Class frmOilsManager
    ''' <summary>
    ''' ItemStamp of the vessel whose oils are shown. Nothing in this class assigns it, and Load
    ''' reads it once to load Vessel, so it must hold a value before the form loads.
    ''' </summary>
    Public flgVesselItemStamp As String
    ''' <summary>
    ''' Filled in Load. Its VesselIMONo builds the frame key used by every selection lookup here,
    ''' and its DatabaseConnectionString is where oils are read and changed.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection)

    Private Sub frmOilsManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Repaints the main form whenever this form loses activation.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmOilsManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Stores the current form size; GetFormSize in Load is its counterpart.
        SaveFormSize(Me, Nothing)
        ' Asks ManageFrame to close the frame under the same VesselIMONo & "OilsManager" key that
        ' all selection reads and writes in this form go through.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", Vessel.VesselIMONo & "OilsManager", 1, "View")

    End Sub

    Private Sub frmOilsManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while this form still owns other open forms, so FormClosed and the
        ' frame close only run once they are gone.
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub
    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager
    Private Sub frmOilsManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fonts are rescaled only when the screen is not at 96 DPI. At 120 DPI a 9 pt control font
        ' becomes 9 * 100 / 120 = 7.5 pt, while the popup menu font uses 96, so 9 * 96 / 120 = 7.2
        ' pt.
        Dim device As Graphics = Me.CreateGraphics
        If device.DpiX <> 96 Then

            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100.0F / device.DpiX)
            Me.popmnuOils.Font = New System.Drawing.Font(Me.popmnuOils.Font.FontFamily, Me.popmnuOils.Font.Size * 96.0F / device.DpiX)
            Me.gboxOilCodes.Font = New System.Drawing.Font(Me.gboxOilCodes.Font.FontFamily, Me.gboxOilCodes.Font.Size * 100.0F / device.DpiX)

            Me.cbtNew.Font = New System.Drawing.Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100.0F / device.DpiX)
            Me.cbtEdit.Font = New System.Drawing.Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100.0F / device.DpiX)
            Me.cbtDelete.Font = New System.Drawing.Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100.0F / device.DpiX)
            Me.cbtOK.Font = New System.Drawing.Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100.0F / device.DpiX)
        End If
        ' The Graphics object was only needed to read DpiX.
        device.Dispose()
        ' Applied after the font changes, so the restored size is not affected by rescaling.
        GetFormSize(Me, False)


        ' Must precede every use of Vessel below, because VesselIMONo and DatabaseConnectionString
        ' come from this load.
        Vessel.LoadByItemStamp(Me.flgVesselItemStamp)
        Me.Text = Vessel.VesselName & " - oil's manager"

        ' The wait form stays up only while the list is read from the database and is closed again
        ' before buttons are set up.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' Filling list of oils
        procRefreshData()

        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        ' Setting up buttons
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").ItemKey)

    End Sub
    ''' <summary>
    ''' Public entry for reloading the oils; it simply delegates to procRefreshList.
    ''' </summary>
    Public Sub procRefreshData()
        ' -------------------------------------------------------------------------------------------
        ' procRefreshData
        ' -------------------------------------------------------------------------------------------
        procRefreshList()
    End Sub

    ''' <summary>
    ''' Works in two passes. The selection key first decides what may be enabled, then access checks
    ''' can only switch enabled items off. With an oil selected but GetAccessGranted returning False
    ''' for "cbtDelete", Delete stays disabled; access is never checked for items already disabled.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)
        ' -------------------------------------------------------------------------------------------
        ' procSetUpButtons
        ' -------------------------------------------------------------------------------------------
        ' Default values
        If SelectedItem = "" Then
            ' An empty key means no oil is selected, so only New is offered.
            Me.cbtEdit.Enabled = False
            Me.cbtDelete.Enabled = False
            Me.cbtNew.Enabled = True

            Me.popmnuOils.Items("NewOil").Enabled = True
            Me.popmnuOils.Items("EditOil").Enabled = False
            Me.popmnuOils.Items("DeleteOil").Enabled = False
        Else
            Me.cbtEdit.Enabled = True
            Me.cbtDelete.Enabled = True
            Me.cbtNew.Enabled = True

            Me.popmnuOils.Items("NewOil").Enabled = True
            Me.popmnuOils.Items("EditOil").Enabled = True
            Me.popmnuOils.Items("DeleteOil").Enabled = True
        End If

        ' Active buttons are accordingly to access level
        If Me.cbtNew.Enabled = True Then Me.cbtNew.Enabled = GetAccessGranted("frmOilsManager", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.cbtEdit.Enabled = True Then Me.cbtEdit.Enabled = GetAccessGranted("frmOilsManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.cbtDelete.Enabled = True Then Me.cbtDelete.Enabled = GetAccessGranted("frmOilsManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' Menu items are checked under their own names (NewOil, EditOil, DeleteOil), so button and
        ' menu rights are granted separately even though both run the same procedures.
        If Me.popmnuOils.Items("NewOil").Enabled = True Then Me.popmnuOils.Items("NewOil").Enabled = GetAccessGranted("frmOilsManager", "NewOil", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.popmnuOils.Items("EditOil").Enabled = True Then Me.popmnuOils.Items("EditOil").Enabled = GetAccessGranted("frmOilsManager", "EditOil", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.popmnuOils.Items("DeleteOil").Enabled = True Then Me.popmnuOils.Items("DeleteOil").Enabled = GetAccessGranted("frmOilsManager", "DeleteOil", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
    End Sub
    ''' <summary>
    ''' Reads every Oils row ordered by OilName and builds one list item per row: ItemStamp as the
    ''' item text, then name and description as subitems, then a group. Afterwards it reselects the
    ''' item whose text matches the stored key. When the connection string is empty, the list is
    ''' left as it was, but reselection still runs.
    ''' </summary>
    Private Sub procRefreshList()
        ' ----------------------------------------------------------------------------------------------
        ' procRefreshList
        ' ----------------------------------------------------------------------------------------------
        Dim myOilRow As Boolean
        ' Also reused as the loop variable in the reselection pass below.
        Dim myOil As ListViewItem
        Dim myOilGroup As String

        ' No database read is attempted without a connection string.
        If Vessel.DatabaseConnectionString <> "" Then
            Dim mySQLConnectionString As String = Vessel.DatabaseConnectionString
            Dim myConnection As New SqlConnection(mySQLConnectionString)
            Dim mySQLCommand As String = "SELECT * FROM Oils ORDER BY OilName ASC"
            Dim myCommand As New SqlCommand(mySQLCommand, myConnection)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()

                ' Clear component
                lstOils.Items.Clear()

                ' Populate oils list
                Do While myReader.Read()
                    ' myOilRow starts False, so the first row is White, the second GhostWhite, and
                    ' so on alternating.
                    myOil = New ListViewItem

                    ' Setting alternate colors
                    If myOilRow = True Then
                        myOil.BackColor = Color.GhostWhite
                        myOilRow = False
                    Else
                        myOil.BackColor = Color.White
                        myOilRow = True
                    End If

                    ' The item text is the key stored as the selection. A null ItemStamp becomes
                    ' an empty string, the same value used to mean nothing selected.
                    If myReader("ItemStamp") Is DBNull.Value Then
                        myOil.Text = "" ' ItemStamp
                    Else
                        myOil.Text = myReader("ItemStamp").ToString
                    End If

                    ' Null name or description still adds an empty subitem, keeping the column
                    ' positions fixed.
                    If myReader("OilName") Is DBNull.Value Then
                        myOil.SubItems.Add("")
                    Else
                        myOil.SubItems.Add(myReader("OilName").ToString)
                    End If

                    If myReader("OilDescription") Is DBNull.Value Then
                        myOil.SubItems.Add("")
                    Else
                        myOil.SubItems.Add(myReader("OilDescription").ToString)
                    End If


                    ' A null OilGroup goes to group 0. Known names map by position, for example
                    ' "Grease" to Groups.Item(7), so lstOils must define at least eight groups in
                    ' this order. Any other text matches no Case and the item keeps no assigned
                    ' group.
                    If myReader("OilGroup") Is DBNull.Value Then
                        myOil.Group = lstOils.Groups.Item(0)
                    Else
                        myOilGroup = myReader("OilGroup").ToString
                        Select Case myOilGroup
                            Case "Engine oils"
                                myOil.Group = lstOils.Groups.Item(0)
                            Case "Gearbox oils"
                                myOil.Group = lstOils.Groups.Item(1)
                            Case "Turbocharger oils"
                                myOil.Group = lstOils.Groups.Item(2)
                            Case "Hydraulic oils"
                                myOil.Group = lstOils.Groups.Item(3)
                            Case "Compressor oils"
                                myOil.Group = lstOils.Groups.Item(4)
                            Case "Cooling system oils"
                                myOil.Group = lstOils.Groups.Item(5)
                            Case "Thermo oils"
                                myOil.Group = lstOils.Groups.Item(6)
                            Case "Grease"
                                myOil.Group = lstOils.Groups.Item(7)
                        End Select
                    End If

                    ' Add oil code to oils list
                    lstOils.Items.Add(myOil)

                Loop

                ' Close and Clean up objects
                myReader.Close()
                ' Reached only when every row was read without error.
                myConnection.Close()

                ' Error!
            Catch ex As Exception
                ' On failure the connection is closed and the message shown. The list was cleared
                ' before the loop, so it keeps only the rows added before the error.
                myConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        ' Selecting active row
        For Each myOil In lstOils.Items
            ' Matching the stored key selects the item and scrolls it to the top. Setting Selected
            ' raises SelectedIndexChanged, which writes the same key back and resets the buttons.
            If myOil.Text = frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").ItemKey Then
                myOil.Selected = True
                Me.lstOils.TopItem = myOil
            End If
        Next


    End Sub





    ''' <summary>
    ''' Rebuilds the stored key from the list: it is cleared first, then set to the text of each
    ''' selected item. When more than one item is selected, the last one in list order wins; with
    ''' none selected, the key stays empty.
    ''' </summary>
    Private Sub lstOils_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstOils.SelectedIndexChanged
        ' ----------------------------------------------------------------------------------------------
        ' lstOils_SelectedIndexChanged
        ' ----------------------------------------------------------------------------------------------
        Dim myItem As ListViewItem

        ' Actually selected oil
        frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").ItemKey = ""

        For Each myItem In Me.lstOils.Items
            If myItem.Selected Then frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").ItemKey = myItem.Text
        Next

        ' Setting up action buttons
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").ItemKey)
    End Sub

    ''' <summary>
    ''' Toolbar buttons and the matching popup items below call the same procedures, so both paths
    ''' behave identically.
    ''' </summary>
    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        ' ----------------------------------------------------------------------------------------------
        ' cbtNew_Click
        ' ----------------------------------------------------------------------------------------------
        procNewOil()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        ' ----------------------------------------------------------------------------------------------
        ' cbtEdit_Click
        ' ----------------------------------------------------------------------------------------------
        procEditOil()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        ' ----------------------------------------------------------------------------------------------
        ' cbtDelete_Click
        ' ----------------------------------------------------------------------------------------------
        procDeleteOil()
    End Sub
    ''' <summary>
    ''' Popup menu counterparts of the toolbar buttons above.
    ''' </summary>
    Private Sub NewOil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewOil.Click
        ' ----------------------------------------------------------------------------------------------
        ' NewOil_Click
        ' ----------------------------------------------------------------------------------------------
        procNewOil()
    End Sub

    Private Sub EditOil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditOil.Click
        ' ----------------------------------------------------------------------------------------------
        ' EditOil_Click
        ' ----------------------------------------------------------------------------------------------
        procEditOil()
    End Sub

    Private Sub DeleteOil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOil.Click
        ' ----------------------------------------------------------------------------------------------
        ' DeleteOil_Click
        ' ----------------------------------------------------------------------------------------------
        procDeleteOil()
    End Sub

    ''' <summary>
    ''' Opens the dialog in "New" mode with OilEdited loaded from an empty key. After it closes, the
    ''' list is reloaded only if the frame entry's MustRefresh flag is set; this form reads that
    ''' flag but never sets it.
    ''' </summary>
    Private Sub procNewOil()
        ' ----------------------------------------------------------------------------------------------
        ' procNewOil
        ' ----------------------------------------------------------------------------------------------
        Dim FormMode As New dlgOilNewEdit
        FormMode.flagOpenMode = "New"
        FormMode.flagOwnerVesselIMONo = Vessel.VesselIMONo
        FormMode.OilEdited.Load("", Vessel.DatabaseConnectionString)
        FormMode.ShowDialog()
        ' A form shown with ShowDialog is not disposed on close, so it is released here.
        FormMode.Dispose()

        If frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").MustRefresh Then procRefreshData()
        lstOils.Focus()
    End Sub

    ''' <summary>
    ''' Same flow as procNewOil, but in "Edit" mode and loading the oil under the stored key. Edit
    ''' is only enabled when that key is non-empty.
    ''' </summary>
    Private Sub procEditOil()
        ' ----------------------------------------------------------------------------------------------
        ' procEditOil
        ' ----------------------------------------------------------------------------------------------
        Dim FormMode As New dlgOilNewEdit
        FormMode.flagOpenMode = "Edit"
        FormMode.flagOwnerVesselIMONo = Vessel.VesselIMONo
        FormMode.OilEdited.Load(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").ItemKey, Vessel.DatabaseConnectionString)
        FormMode.ShowDialog()
        FormMode.Dispose()

        If frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").MustRefresh Then procRefreshData()
        lstOils.Focus()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, loads the oil under the stored key and deletes it through
    ''' UpdateDelete. A No answer and a failed delete both show the same "not deleted" message.
    ''' </summary>
    Private Sub procDeleteOil()
        ' ----------------------------------------------------------------------------------------------
        ' procDeleteOil
        ' ----------------------------------------------------------------------------------------------
        Dim DeletedOil As clsOil

        ' get question
        If XtraMessageBox.Show("Delete selected oil code ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' delete oil code
            DeletedOil = New clsOil(Vessel.DatabaseConnectionString)
            DeletedOil.Load(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").ItemKey, Vessel.DatabaseConnectionString)
            ' Only a return value of exactly 1 counts as success; any other value leaves the list
            ' untouched.
            If DeletedOil.UpdateDelete(False, "") = 1 Then
                ' The key is cleared before the refresh, so no row is reselected and the buttons
                ' return to the no-selection state.
                frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").ItemKey = ""
                procRefreshData()
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item(Vessel.VesselIMONo & "OilsManager").ItemSelectedKeys.Item("lstOils").ItemKey)
            Else
                XtraMessageBox.Show("Oil code not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Oil code not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        ' ----------------------------------------------------------------------------------------------
        ' cbtOK_Click
        ' ----------------------------------------------------------------------------------------------
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the left-most custom button (visible index 0) is handled. HelpFilesViewer chooses
    ''' between the internal help form and the system browser, and HelpFilesLocation and
    ''' HelpLanguage choose where the page comes from and which one. A language other than English
    ''' or Polish sets no help file in the viewer and starts nothing in the browser branch.
    ''' </summary>
    Private Sub gboxOilCodes_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles gboxOilCodes.CustomButtonClick

        ' Get clicked button
        Dim clickedButtonIndex As Integer = e.Button.Properties.VisibleIndex
        ' Left-most button
        If clickedButtonIndex = 0 Then
            ' Select help viewer
            Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                Case "Help viewer"
                    ' open tunel
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                        ' Open windows
                        Dim frmHelp As New frmHelp
                        ' Both directories are handed to the viewer so it can use whichever
                        ' HelpFilesLocation ends up chosen below.
                        frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                        frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                        ' Select help file location
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            ' On-line help falls back to the local server when
                            ' TestInternetConnection returns False; the browser branch further
                            ' down performs no such test.
                            Case "On-line"
                                ' Test internet connection
                                If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                    frmHelp.HelpFilesLocation = "Local server"
                                Else
                                    frmHelp.HelpFilesLocation = "On-line"
                                End If

                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        frmHelp.HelpFile = "3800_DailyReportsOilTypes.html"
                                    Case "Polish"
                                        frmHelp.HelpFile = "3800_DailyReportsOilTypesPOL.html"
                                End Select
                            Case "Local server"
                                ' Only local server is available when user select only local files
                                frmHelp.HelpFilesLocation = "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        frmHelp.HelpFile = "3800_DailyReportsOilTypes.html"
                                    Case "Polish"
                                        frmHelp.HelpFile = "3800_DailyReportsOilTypesPOL.html"
                                End Select
                        End Select
                        frmHelp.Show()
                    Else
                        ' Error message
                        DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ' Process.Start hands the URL or file path to the shell, which opens it with the
                ' default associated program.
                Case "Web browser"
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3800_DailyReportsOilTypes.html")
                                Case "Polish"
                                    Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3800_DailyReportsOilTypesPOL.html")
                            End Select
                        Case "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    ' The local directory and the file name are joined with no
                                    ' separator added, so HelpDirectoryLocal must already end with
                                    ' one.
                                    Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3800_DailyReportsOilTypes.html")
                                Case "Polish"
                                    Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3800_DailyReportsOilTypesPOL.html")
                            End Select
                    End Select
            End Select
        End If
    End Sub
End Class
