' Shows the vessels stored in the Vessels table in lstVessels and enables the New, Edit and Delete
' buttons and popup menu items to match the current selection and the user's access checks. The
' selected vessel's ItemStamp is kept in the shared state
' frmZALVINIA.ZALVINIA.Frames("VesselsManager").ItemSelectedKeys("lstVessels").ItemKey. Selection
' changes write it, and loading, refreshing, editing and deleting read it. On load the form scales
' its fonts for the screen DPI and restores its saved size. It then fills the list behind a wait
' form and sets up the buttons from the stored key. New and Edit open dlgVesselNewEdit without
' blocking. Delete asks for confirmation and reloads the list only when the delete reports
' success.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen


Public Class frmVesselsManager

    Private tempWaitFormManager As New SplashScreenManager()

    Private Sub frmVesselsManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Repaints the main form each time this form loses activation.
        My.Forms.frmZALVINIA.Refresh()
    End Sub
    Private Sub frmVesselsManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Pairs with GetFormSize in the Load handler, so the next opening restores the size saved
        ' here.
        modCom.SaveFormSize(Me, Nothing)
        ' Counterpart of the ManageFrame "Open" call; tells the main form's frame manager this
        ' view is closed.
        My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Close", "VesselsManager", 1, "View")
    End Sub
    Private Sub frmVesselsManager_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Dynamically adjust to the DPI settings
        Dim g As System.Drawing.Graphics
        ' DpiX is compared with 96, the baseline DPI at which the designer sizes apply; at 96 DPI
        ' no font is changed.
        g = Me.CreateGraphics()
        If g.DpiX <> 96 Then
            ' Fonts shrink by 100/DpiX; at 120 DPI a 10 pt font becomes 10 * 100 / 120, about 8.33
            ' pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            ' The popup menu uses 96 instead of 100 as the numerator, so at 120 DPI a 10 pt menu
            ' font becomes exactly 8 pt.
            Me.popmnuVessels.Font = New Font(Me.popmnuVessels.Font.FontFamily, Me.popmnuVessels.Font.Size * 96 / g.DpiX)
            Me.gboxX.Font = New Font(Me.gboxX.Font.FontFamily, Me.gboxX.Font.Size * 100 / g.DpiX)
            Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / g.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / g.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / g.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / g.DpiX)
        End If
        g.Dispose()

        modCom.GetFormSize(Me, False)

        ' The wait form covers the database read in procRefreshData and is closed once the list
        ' has been filled.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        procRefreshData()
        SplashScreenManager.CloseForm()

        ' The stored key may still hold the selection from an earlier opening, so the buttons
        ' start in the state that matches it.
        procSetUpButtons(My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey)
    End Sub

    Sub procRefreshData()
        procRefreshList()
    End Sub

    ''' <summary>
    ''' Works in three passes. First it enables controls by whether a key is selected ("" means
    ''' nothing is selected). Then each control that is still enabled is narrowed by
    ''' GetAccessGranted under its own control name. A control that is already disabled is never
    ''' re-enabled by the access check. Finally, edit and delete are turned off if the selected
    ''' vessel is marked as open.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)

        If SelectedItem = "" Then
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtNew.Enabled = True
            popmnuVessels.Items.Item("NewVessel").Enabled = True
            popmnuVessels.Items.Item("EditVessel").Enabled = False
            popmnuVessels.Items.Item("DeleteVessel").Enabled = False
        Else
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtNew.Enabled = True
            popmnuVessels.Items.Item("NewVessel").Enabled = True
            popmnuVessels.Items.Item("EditVessel").Enabled = True
            popmnuVessels.Items.Item("DeleteVessel").Enabled = True
        End If

        ' Access is checked against the user's AccessLevel and the vessels connection string, one
        ' query per control that is still enabled.
        If cbtNew.Enabled = True Then
            cbtNew.Enabled = modCom.GetAccessGranted("frmVesselsManager", "cbtNew", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtEdit.Enabled = True Then
            cbtEdit.Enabled = modCom.GetAccessGranted("frmVesselsManager", "cbtEdit", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtDelete.Enabled = True Then
            cbtDelete.Enabled = modCom.GetAccessGranted("frmVesselsManager", "cbtDelete", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuVessels.Items.Item("NewVessel").Enabled = True Then
            popmnuVessels.Items.Item("NewVessel").Enabled = modCom.GetAccessGranted("frmVesselsManager", "NewVessel", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuVessels.Items.Item("EditVessel").Enabled = True Then
            popmnuVessels.Items.Item("EditVessel").Enabled = modCom.GetAccessGranted("frmVesselsManager", "EditVessel", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuVessels.Items.Item("DeleteVessel").Enabled = True Then
            popmnuVessels.Items.Item("DeleteVessel").Enabled = modCom.GetAccessGranted("frmVesselsManager", "DeleteVessel", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        ' Compares against the stored shared key, not the SelectedItem parameter. The two agree
        ' whenever the caller passes that key, as every caller here does.
        Dim Item As New ListViewItem
        For Each Item In lstVessels.Items
            If Item.SubItems(1).Text = My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey Then
                ' Text " " is set by procRefreshList for vessels that have an open DR or DOMAN
                ' frame, so such a vessel cannot be edited or deleted while it is open.
                If Item.Text = " " Then
                    cbtEdit.Enabled = False
                    cbtDelete.Enabled = False
                    popmnuVessels.Items.Item("EditVessel").Enabled = False
                    popmnuVessels.Items.Item("DeleteVessel").Enabled = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads lstVessels from the database, marks the vessels that have open frames and, if
    ''' requested, reselects the stored key. The column layout is Text (open marker), ItemStamp at
    ''' SubItems(1), then VesselNo, VesselName, VesselPrefix, VesselIMONo, VesselFlag,
    ''' VesselDatabase, synchronized Yes/No and DBSystem. When the connection string is empty, the
    ''' existing items are kept and only the marking and reselection passes run.
    ''' </summary>
    Private Sub procRefreshList()
        Dim flagTrue As Boolean = 1
        Dim Item As ListViewItem
        ' Create the Connection
        Dim MyConnectionString As String
        If My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            MyConnectionString = My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim cn As New SqlConnection(MyConnectionString)
            ' Create the query
            Dim MyQuery As String = "SELECT * FROM Vessels" & " ORDER BY VesselName"
            ' Create the command
            Dim cm As New SqlCommand(MyQuery, cn)
            ' Create the drr
            Dim drr As SqlDataReader = Nothing
            ' flagTurn starts as False, so row 1 is White, row 2 GhostWhite, row 3 White, and so
            ' on.
            Dim flagTurn As Boolean
            Dim ListItem As ListViewItem
            Try
                ' Open the connection
                cn.Open()
                ' Execute the reader
                drr = cm.ExecuteReader()
                ' The list is cleared only after the reader has opened. If the connection or query
                ' fails, the previous items stay on screen.
                lstVessels.Items.Clear()
                While drr.Read()
                    ListItem = New ListViewItem
                    If flagTurn Then
                        ListItem.BackColor = System.Drawing.Color.GhostWhite
                        flagTurn = False
                    Else
                        ListItem.BackColor = System.Drawing.Color.White
                        flagTurn = True
                    End If
                    ' Starts with an empty marker; the open-frame pass below may change it to " ".
                    ListItem.Text = ""
                    ' A null column becomes "", so each filled column still adds one subitem and
                    ' later columns keep their positions.
                    If drr.Item("ItemStamp") Is System.DBNull.Value Then
                        ListItem.SubItems.Add("")
                    Else
                        ListItem.SubItems.Add(drr.Item("ItemStamp").ToString)
                    End If
                    If drr.Item("VesselNo") Is System.DBNull.Value Then
                        ListItem.SubItems.Add("")
                    Else
                        ListItem.SubItems.Add(drr.Item("VesselNo").ToString)
                    End If
                    If drr.Item("VesselName") Is System.DBNull.Value Then
                        ListItem.SubItems.Add("")
                    Else
                        ListItem.SubItems.Add(drr.Item("VesselName").ToString)
                    End If
                    If drr.Item("VesselPrefix") Is System.DBNull.Value Then
                        ListItem.SubItems.Add("")
                    Else
                        ListItem.SubItems.Add(drr.Item("VesselPrefix").ToString)
                    End If
                    If drr.Item("VesselIMONo") Is System.DBNull.Value Then
                        ListItem.SubItems.Add("")
                    Else
                        ListItem.SubItems.Add(drr.Item("VesselIMONo").ToString)
                    End If
                    If drr.Item("VesselFlag") Is System.DBNull.Value Then
                        ListItem.SubItems.Add("")
                    Else
                        ListItem.SubItems.Add(drr.Item("VesselFlag").ToString)
                    End If
                    If drr.Item("VesselDatabase") Is System.DBNull.Value Then
                        ListItem.SubItems.Add("")
                    Else
                        ListItem.SubItems.Add(drr.Item("VesselDatabase").ToString)
                    End If
                    ' A non-null IsSynchronized is converted with CBool and shown as "Yes" or
                    ' "No"; a null shows "".
                    If drr.Item("IsSynchronized") Is System.DBNull.Value Then
                        ListItem.SubItems.Add("")
                    Else
                        Dim flagAutoSynchronized As Boolean
                        flagAutoSynchronized = CBool(drr.Item("IsSynchronized"))
                        If flagAutoSynchronized = True Then
                            If flagAutoSynchronized = flagTrue Then
                                ListItem.SubItems.Add("Yes")
                            End If
                        Else
                            ListItem.SubItems.Add("No")
                        End If
                    End If
                    ' DBSystem does not come from the query. A clsVessel is built for each row
                    ' from its ItemStamp while the reader is still open, and its VesselStatus
                    ' supplies the last column.
                    Dim oVessel As New clsVessel(drr.Item("ItemStamp").ToString, New clsVesselPathCollection)
                    ListItem.SubItems.Add(oVessel.VesselStatus.DBSystem)
                    lstVessels.Items.Add(ListItem)
                End While
                ' Closing here covers the success path. The Catch block closes both objects itself
                ' and shows the error, which can leave the list holding only the rows added before
                ' the failure.
                drr.Close()
                cn.Close()
            Catch ex As Exception
                If drr IsNot Nothing Then drr.Close()
                cn.Close()
                ' DevExpress.XtraEditors.XtraMessageBox.Show() method is used to display popup
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' A vessel counts as open when any main-form frame key equals "DR" or "DOMAN" followed by
        ' its ItemStamp; with ItemStamp "ABC" that means a key of "DRABC" or "DOMANABC". Such
        ' items get the " " marker and image 0.
        For Each Item In lstVessels.Items
            For i As Integer = 0 To My.Forms.frmZALVINIA.ZALVINIA.Frames.Count - 1
                If My.Forms.frmZALVINIA.ZALVINIA.Frames.ElementAt(i).Key = "DR" & Item.SubItems.Item(1).Text Or My.Forms.frmZALVINIA.ZALVINIA.Frames.ElementAt(i).Key = "DOMAN" & Item.SubItems.Item(1).Text Then
                    Item.Text = " "
                    Item.ImageIndex = 0
                End If
            Next
        Next
        ' Reselection happens only when MustRefresh is set. Selecting the item also makes it the
        ' top visible row of the list.
        If My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").MustRefresh = True Then
            For Each Item In lstVessels.Items
                If Item.SubItems.Item(1).Text = My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey Then
                    Item.Selected = True
                    lstVessels.TopItem = Item
                End If
            Next
        End If
    End Sub


    Private Sub lstVessels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVessels.SelectedIndexChanged
        ' The key is cleared first, so an empty selection leaves "". If several items are
        ' selected, the last one in list order wins.
        My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey = ""
        Dim Item As ListViewItem
        For Each Item In lstVessels.Items
            If Item.Selected = True Then
                My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey = Item.SubItems.Item(1).Text
            End If
        Next
        ' Buttons are rebuilt after every selection change, so access checks run again on each
        ' click in the list.
        procSetUpButtons(My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey)
    End Sub

    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        procNewVessel()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditVessel()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteVessel()
    End Sub

    Private Sub NewVessel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewVessel.Click
        procNewVessel()
    End Sub

    Private Sub EditVessel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditVessel.Click
        procEditVessel()
    End Sub

    Private Sub DeleteVessel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteVessel.Click
        procDeleteVessel()
    End Sub

    ''' <summary>
    ''' Shows the dialog without blocking, so this method returns at once and does not reload the
    ''' list itself.
    ''' </summary>
    Private Sub procNewVessel()
        Dim dlgNewEdit As New dlgVesselNewEdit
        dlgNewEdit.flagOpenMode = "New"
        ' An empty ItemStamp is passed for a vessel that has not been saved yet.
        dlgNewEdit.VesselEdited.LoadByItemStamp("")
        dlgNewEdit.Show(Me)
        Me.lstVessels.Focus()
    End Sub


    Private Sub procEditVessel()
        Dim dlgNewEdit As New dlgVesselNewEdit
        dlgNewEdit.flagOpenMode = "Edit"
        ' Loads the vessel whose ItemStamp is the stored selection key.
        dlgNewEdit.VesselEdited.LoadByItemStamp(My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey)
        dlgNewEdit.Show(Me)
        Me.lstVessels.Focus()
    End Sub


    ''' <summary>
    ''' Deletes the stored selected vessel after a Yes/No confirmation. Answering No and a failed
    ''' delete show the same "Vessel not deleted." message.
    ''' </summary>
    Private Sub procDeleteVessel()
        Dim SelectedItem As String
        Dim UpdateOK As Integer
        SelectedItem = My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey
        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected vessel ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim oldVessel As New clsVessel(New clsVesselPathCollection)
            oldVessel.LoadByItemStamp(SelectedItem)
            ' Only a return value of 1 counts as a successful delete; any other value goes to the
            ' failure message.
            UpdateOK = oldVessel.UpdateDelete(False, "")
            If UpdateOK = 1 Then
                ' The key is cleared before reloading so the deleted vessel is not reselected, and
                ' the buttons return to the no-selection state.
                My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey = ""
                procRefreshData()
                procSetUpButtons(My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Vessel not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Vessel not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles the group box's custom buttons; only the button at visible index 0 (help) does
    ''' anything, and other indices are ignored.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim index As Integer = CType(e.Button.Properties.VisibleIndex, Integer)
        Select Case index
            Case 0
                ' HelpFilesViewer chooses between the in-app frmHelp window and the system's
                ' default handler through Process.Start; any other value does nothing.
                Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' The help window needs its own frame slot from ManageFrame; if that call
                        ' returns False, no help form is created.
                        If Not (My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View")) Then
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim Form As New frmHelp
                        ' The online help directory is turned into a URL with a fixed prefix and a
                        ' trailing slash, so file names can be appended to it directly.
                        Form.HelpDirectoryOnLine = "http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                        Form.HelpDirectoryLocal = My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                        Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                ' "On-line" falls back to "Local server" when
                                ' TestInternetConnection returns False.
                                If My.Forms.frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                    Form.HelpFilesLocation = "Local server"
                                Else
                                    Form.HelpFilesLocation = "On-line"
                                End If
                                ' Only "English" and "Polish" set HelpFile; for any other language
                                ' the form is shown with HelpFile left unset.
                                Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Form.HelpFile = "2300_Vessels.html"
                                    Case "Polish"
                                        Form.HelpFile = "2300_VesselsPOL.html"
                                End Select
                            Case "Local server"
                                Form.HelpFilesLocation = "Local server"
                                Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Form.HelpFile = "2300_Vessels.html"
                                    Case "Polish"
                                        Form.HelpFile = "2300_VesselsPOL.html"
                                End Select
                        End Select
                        Form.Show()
                    Case "Web browser"
                        Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2300_Vessels.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2300_VesselsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The local directory is joined to the file name without
                                        ' adding a separator, so HelpDirectoryLocal must already
                                        ' end with one.
                                        System.Diagnostics.Process.Start(My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2300_Vessels.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2300_VesselsPOL.html")
                                End Select
                        End Select
                End Select
        End Select
    End Sub
End Class
