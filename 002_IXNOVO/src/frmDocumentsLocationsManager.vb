' Shows the document locations stored in the vessels database in a list view, and lets the user
' add or edit one through a modal dialog or delete one after a confirmation. Buttons and popup
' menu items are enabled according to the selection and the user's access level. The selected
' item's key is not held on the form but on the "DocumentsLocationsManager" frame record of
' frmZALVINIA.ZALVINIA, so load, selection, refresh and delete all read and write that shared
' ItemKey. Load fills the list under a wait form, and closing saves the form size and tells the
' frame manager the view is gone.
#Region "Options"
#End Region
#Region "Imports"
Imports DevExpress.XtraSplashScreen
#End Region
#Region "Class options"
#End Region
#Region "Class"
Public Class frmDocumentsLocationsManager
    Private tempWaitFormManager As New SplashScreenManager()
#Region "Form subs"

    ''' <summary>
    ''' Repaints the main form whenever this window loses focus, so anything this window covered or
    ''' changed is redrawn there.
    ''' </summary>
    Private Sub frmDocumentsLocationsManager_Deactivate(sender As System.Object, e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub
    ''' <summary>
    ''' Saves the size before the frame is released; ManageFrame("Close", ...) frees the slot that
    ''' ManageFrame("Open", ...) counts when it decides whether another window may open.
    ''' </summary>
    Private Sub frmDocumentsLocationsManager_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call modCom.SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "DocumentsLocationsManager", 1, "View")
    End Sub
    ''' <summary>
    ''' The order matters: fonts are scaled first, then the saved size is restored, then the list is
    ''' filled, and only then are the buttons set for the key the frame record already holds,
    ''' because the refresh reselects that item.
    ''' </summary>
    Private Sub frmDocumentsLocationsManager_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' ******************************************************** Dpi ***************************************************************
        Dim g As Graphics = Me.CreateGraphics
        ' Scales fonts down when the screen is not at 96 DPI. At 120 DPI a 9 pt form font becomes
        ' 9*100/120 = 7.5 pt, while the popup menu uses factor 96 and becomes 9*96/120 = 7.2 pt.
        If g.DpiX <> 96 Then
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            popmnuDocumentsLocations.Font = New System.Drawing.Font(popmnuDocumentsLocations.Font.FontFamily, popmnuDocumentsLocations.Font.Size * 96 / g.DpiX)
            gboxX.Font = New System.Drawing.Font(gboxX.Font.FontFamily, gboxX.Font.Size * 100 / g.DpiX)
            cbtNew.Font = New System.Drawing.Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / g.DpiX)
            cbtEdit.Font = New System.Drawing.Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / g.DpiX)
            cbtDelete.Font = New System.Drawing.Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / g.DpiX)
            cbtOK.Font = New System.Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
        End If
        ' The Graphics object from CreateGraphics is only needed to read DpiX, so it is released
        ' right after the scaling.
        g.Dispose()
        ' ******************************************************** Dpi ***************************************************************
        Call modCom.GetFormSize(Me, False)
        ' The static ShowForm shows the wait form only while the list loads, and CloseForm removes
        ' it before the buttons are set.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        Call Me.procRefreshData()
        SplashScreenManager.CloseForm()
        Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey)
    End Sub
    ''' <summary>
    ''' Single entry point for reloading this form's data, used by Load and after new, edit and
    ''' delete.
    ''' </summary>
    Sub procRefreshData()
        'Refresh diffrent kind of data in lists
        Call procRefreshList()
    End Sub
    ''' <summary>
    ''' Sets enablement in two passes. The first pass goes by selection: New is always on, and Edit
    ''' and Delete are on only when SelectedItem is not empty. The second pass asks
    ''' modCom.GetAccessGranted only for controls that are still enabled, so access can switch a
    ''' control off but never on. For example, with no selection Edit stays off even if the user's
    ''' access level would allow it.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)
        '2. Set up buttons
        '2.1 In the toolpanel
        If SelectedItem = "" Then
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtNew.Enabled = True
            '2.2 In the popup menu
            popmnuDocumentsLocations.Items("NewDocumentsLocation").Enabled = True
            popmnuDocumentsLocations.Items("EditDocumentsLocation").Enabled = False
            popmnuDocumentsLocations.Items("DeleteDocumentsLocation").Enabled = False
        Else
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtNew.Enabled = True
            '2.2 In the popup menu
            popmnuDocumentsLocations.Items("NewDocumentsLocation").Enabled = True
            popmnuDocumentsLocations.Items("EditDocumentsLocation").Enabled = True
            popmnuDocumentsLocations.Items("DeleteDocumentsLocation").Enabled = True
        End If
        'Now check if widget is actually granted
        '2.1 In the toolpanel
        If cbtNew.Enabled = True Then
            ' Each toolbar button and each menu item is checked under its own name, so the toolbar
            ' and the popup menu can be granted differently.
            cbtNew.Enabled = modCom.GetAccessGranted("frmDocumentsLocationsManager", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtEdit.Enabled = True Then
            cbtEdit.Enabled = modCom.GetAccessGranted("frmDocumentsLocationsManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtDelete.Enabled = True Then
            cbtDelete.Enabled = modCom.GetAccessGranted("frmDocumentsLocationsManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        '2.2 In the popup menu
        If popmnuDocumentsLocations.Items("NewDocumentsLocation").Enabled = True Then
            popmnuDocumentsLocations.Items("NewDocumentsLocation").Enabled = modCom.GetAccessGranted("frmDocumentsLocationsManager", "NewDocumentsLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuDocumentsLocations.Items("EditDocumentsLocation").Enabled = True Then
            popmnuDocumentsLocations.Items("EditDocumentsLocation").Enabled = modCom.GetAccessGranted("frmDocumentsLocationsManager", "EditDocumentsLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuDocumentsLocations.Items("DeleteDocumentsLocation").Enabled = True Then
            popmnuDocumentsLocations.Items("DeleteDocumentsLocation").Enabled = modCom.GetAccessGranted("frmDocumentsLocationsManager", "DeleteDocumentsLocation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub
#End Region
#Region "Functions and operations"
    '=========================================================
    '               Sqlite lists management
    '=========================================================
#Region "Operations List"
    ''' <summary>
    ''' Fills the list only when a connection string is set. With an empty string the old items are
    ''' kept, but the reselection loop at the end still runs.
    ''' </summary>
    Private Sub procRefreshList()
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            Dim SSQL As String
            Dim CnStr As String
            Dim SelectCmd As String
            CnStr = frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim CN As New SqlClient.SqlConnection(CnStr)
            ' Rows arrive sorted by LocationName, and the colour alternation below follows that
            ' order.
            SSQL = "SELECT * FROM DocumentsLocations ORDER BY LocationName ASC"
            SelectCmd = SSQL
            Dim CMD As New SqlClient.SqlCommand(SelectCmd, CN)
            ' Starts at False, so the first row is White, the second GhostWhite, the third White
            ' again, and so on.
            Dim POColor As Boolean
            Try
                CN.Open()
                Dim Reader As SqlClient.SqlDataReader = CMD.ExecuteReader
                ' The list is cleared only after the reader has opened, so a failed open or query
                ' leaves the previous items on screen and only shows the error message.
                lstDocumentsLocations.Items.Clear()
                Do While Reader.Read
                    Dim listItem As New ListViewItem
                    If POColor = True Then
                        listItem.BackColor = Color.GhostWhite
                        POColor = False
                    Else
                        listItem.BackColor = Color.White
                        POColor = True
                    End If
                    ' ItemStamp becomes the item text, and that text is the key stored in the
                    ' frame record and passed to Load for edit and delete. NULL columns become
                    ' empty strings, so every item has three subitems in the same column order.
                    If Reader("ItemStamp") Is System.DBNull.Value Then
                        listItem.Text = ""
                    Else
                        listItem.Text = Reader("ItemStamp").ToString
                    End If
                    If Reader("LocationName") Is System.DBNull.Value Then
                        listItem.SubItems.Add("")
                    Else
                        listItem.SubItems.Add(Reader("LocationName").ToString)
                    End If
                    If Reader("LocationIncharged") Is System.DBNull.Value Then
                        listItem.SubItems.Add("")
                    Else
                        listItem.SubItems.Add(Reader("LocationIncharged").ToString)
                    End If
                    If Reader("LocationDescription") Is System.DBNull.Value Then
                        listItem.SubItems.Add("")
                    Else
                        listItem.SubItems.Add(Reader("LocationDescription").ToString)
                    End If
                    lstDocumentsLocations.Items.Add(listItem)
                Loop
                Reader.Close()
                CN.Close()
            Catch ex As Exception
                ' The connection is closed here too, so that the error path does not leave it open
                ' before the message box is shown.
                CN.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' Restores the selection by matching item text against the stored frame key and scrolls
        ' the matching item to the top; if no item matches, nothing is selected.
        For Each listitem As ListViewItem In lstDocumentsLocations.Items
            If listitem.Text = frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey Then
                listitem.Selected = True
                lstDocumentsLocations.TopItem = listitem
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the shared key first, so an empty selection leaves it as "". It then writes the text
    ''' of each selected item in turn, so with several items selected the last one in list order is
    ''' the one kept.
    ''' </summary>
    Private Sub lstDocumentsLocations_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstDocumentsLocations.SelectedIndexChanged
        'Identify the selected item and set up the right frame properties
        'and message the system about this
        frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey = ""
        For Each litem As ListViewItem In lstDocumentsLocations.Items
            If litem.Selected = True Then
                frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey = litem.Text
            End If
        Next
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey)
    End Sub

#End Region
#Region "Frame operations"
    ''' <summary>
    ''' Each toolbar button and its popup menu item call the same procedure, so both routes behave
    ''' the same.
    ''' </summary>
    Private Sub cbtNew_Click(sender As System.Object, e As System.EventArgs) Handles cbtNew.Click
        Call procNewDocumentsLocation()
    End Sub
    Private Sub NewDocumentsLocation_Click(sender As System.Object, e As System.EventArgs) Handles NewDocumentsLocation.Click
        Call procNewDocumentsLocation()
    End Sub
    Private Sub cbtEdit_Click(sender As System.Object, e As System.EventArgs) Handles cbtEdit.Click
        Call procEditDocumentsLocation()
    End Sub
    Private Sub EditDocumentsLocation_Click(sender As System.Object, e As System.EventArgs) Handles EditDocumentsLocation.Click
        Call procEditDocumentsLocation()
    End Sub
    Private Sub cbtDelete_Click(sender As System.Object, e As System.EventArgs) Handles cbtDelete.Click
        Call procDeleteDocumentsLocation()
    End Sub
    Private Sub DeleteDocumentsLocation_Click(sender As System.Object, e As System.EventArgs) Handles DeleteDocumentsLocation.Click
        Call procDeleteDocumentsLocation()
    End Sub
    ''' <summary>
    ''' The dialog is opened in "New" mode with an empty key. ShowDialog blocks, so MustRefresh is
    ''' read only after the dialog closes and reflects whatever was set during it.
    ''' </summary>
    Private Sub procNewDocumentsLocation()
        Dim dlg As New dlgDocumentsLocationNewEdit With {.flagOpenMode = "New"}
        dlg.DocumentLocationEdited.Load("")
        dlg.ShowDialog()
        If frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").MustRefresh = True Then
            Call procRefreshData()
        End If
        lstDocumentsLocations.Focus()
    End Sub
    ''' <summary>
    ''' Loads the record whose key is the currently stored frame key. The buttons that lead here are
    ''' enabled only when that key is not empty.
    ''' </summary>
    Private Sub procEditDocumentsLocation()
        Dim dlg As New dlgDocumentsLocationNewEdit With {.flagOpenMode = "Edit"}
        dlg.DocumentLocationEdited.Load(frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey)
        dlg.ShowDialog()
        If frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").MustRefresh = True Then
            Call procRefreshData()
        End If
        lstDocumentsLocations.Focus()
    End Sub
    ''' <summary>
    ''' Any answer other than Yes, and any delete result other than 1, ends with the same "not
    ''' deleted" message.
    ''' </summary>
    Private Sub procDeleteDocumentsLocation()
        Dim Answ As DialogResult
        Answ = DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected document's location ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Answ = vbYes Then
            Dim X As New clsDocumentLocation
            X.Load(frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey)
            ' Only a return of 1 counts as success. The key is cleared before the refresh so that
            ' the deleted item is not looked for, and the buttons are then reset for an empty
            ' selection, which turns Edit and Delete off.
            If X.UpdateDelete(False, "") = 1 Then
                frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey = ""
                Call procRefreshData()
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Document's location not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Document's location not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region
#Region "Buttons clic"
    ''' <summary>
    ''' Closing runs FormClosed, which saves the size and releases the frame.
    ''' </summary>
    Private Sub cbtOK_Click(sender As System.Object, e As System.EventArgs) Handles cbtOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the first visible custom button (index 0) has an action, which is help. Other indexes
    ''' fall through the Select Case and do nothing.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim Idx As Integer
        Idx = e.Button.Properties.VisibleIndex
        Select Case Idx
            Case 0 'Help
                '################ Normal Help ##################
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' ManageFrame("Open", ...) returns False when no more windows may be
                        ' opened. In that case no viewer is created and only the message is shown.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            'Get the help viewer
                            Dim frmHelp As New frmHelp
                            'open with the parameters, directory and language
                            frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' When on-line help is configured but the internet test fails,
                                    ' the viewer is pointed at the local server instead, while the
                                    ' on-line directory is still passed along.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        frmHelp.HelpFilesLocation = "Local server"
                                    Else
                                        frmHelp.HelpFilesLocation = "On-line"
                                    End If
                                    ' Only "English" and "Polish" choose a file. Any other
                                    ' language leaves HelpFile unset on the viewer.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmHelp.HelpFile = "2800_DocumentsLocations.html"
                                        Case "Polish"
                                            frmHelp.HelpFile = "2800_DocumentsLocationsPOL.html"
                                    End Select
                                Case "Local server"
                                    frmHelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmHelp.HelpFile = "2800_DocumentsLocations.html"
                                        Case "Polish"
                                            frmHelp.HelpFile = "2800_DocumentsLocationsPOL.html"
                                    End Select
                            End Select
                            'Show the help file
                            frmHelp.Show()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    ' Browser mode opens the page through the shell with no connectivity check.
                    ' The local path is built by plain concatenation, so HelpDirectoryLocal must
                    ' already end with a path separator.
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2800_DocumentsLocations.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2800_DocumentsLocationsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2800_DocumentsLocations.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2800_DocumentsLocationsPOL.html")
                                End Select
                        End Select
                End Select
        End Select
    End Sub
#End Region
#End Region
End Class
#End Region
#Region "procedures and functions"
#End Region
