' Shows every row of the Positions table from the vessels database in lstPositions and lets the
' user add, edit or delete positions. The selected row's ItemStamp is kept in
' frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey, so it
' survives reloads. Load scales fonts, fills the list, reselects the stored key and sets button
' states. Each selection change writes the key back and recomputes which buttons and menu items
' are enabled. New and Edit open dlgPositionNewEdit modally and reload afterwards only when the
' shared MustRefresh flag is True, while Delete works through clsPosition and reloads itself.
Imports DevExpress.XtraSplashScreen

Public Class frmPositionsManager

    ''' <summary>
    ''' Repaints the main frmZALVINIA form whenever this form loses activation.
    ''' </summary>
    Private Sub frmPositionsManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmPositionsManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Stores the window size for GetFormSize to restore on the next load, then reports the
        ' close of the "PositionsManager" frame to the shared ManageFrame.
        modCom.SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "PositionsManager", 1, "View")

    End Sub

    Private Sub frmPositionsManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The Graphics object is used only to read the screen DPI and is disposed once the fonts
        ' are rescaled.
        Dim tmpGraphics As Graphics = Me.CreateGraphics()
        If tmpGraphics.DpiX <> 96 Then
            ' The form and most controls scale by 100/DpiX, so at 120 DPI a 9 pt font becomes
            ' 9*100/120 = 7.5 pt; the popup menu on the next line uses 96 instead and gets
            ' 9*96/120 = 7.2 pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / tmpGraphics.DpiX)
            Me.popmnuPositions.Font = New Font(Me.popmnuPositions.Font.FontFamily, Me.popmnuPositions.Font.Size * 96 / tmpGraphics.DpiX)
            Me.gboxX.Font = New Font(Me.gboxX.Font.FontFamily, Me.gboxX.Font.Size * 100 / tmpGraphics.DpiX)
            Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / tmpGraphics.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / tmpGraphics.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / tmpGraphics.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / tmpGraphics.DpiX)
        End If
        tmpGraphics.Dispose()
        ' Restores the saved size after the fonts are rescaled.
        modCom.GetFormSize(Me, False)

        ' The wait form stays up only while the list is being read.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        procRefreshData()
        SplashScreenManager.CloseForm()

        ' Button state comes from the stored key, not from the list, so an empty key (nothing
        ' selected before) disables Edit and Delete from the start.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey)

    End Sub

    Dim tempWaitFormManager As New SplashScreenManager()

    ''' <summary>
    ''' Public entry point for reloading, which hands straight to procRefreshList.
    ''' </summary>
    Public Sub procRefreshData()
        procRefreshList()
    End Sub

    ''' <summary>
    ''' Works in two stages: the selection decides what may be enabled, then each control that is
    ''' still enabled is checked against the current user's access level. For example, with
    ''' SelectedItem = "" Edit and Delete are switched off, and only cbtNew and NewPosition go to
    ''' GetAccessGranted.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)

        If SelectedItem = "" Then

            Me.cbtEdit.Enabled = False
            Me.cbtDelete.Enabled = False
            Me.cbtNew.Enabled = True

            Me.popmnuPositions.Items.Item("NewPosition").Enabled = True
            Me.popmnuPositions.Items.Item("EditPosition").Enabled = False
            Me.popmnuPositions.Items.Item("DeletePosition").Enabled = False

        Else

            Me.cbtEdit.Enabled = True
            Me.cbtDelete.Enabled = True
            Me.cbtNew.Enabled = True

            Me.popmnuPositions.Items.Item("NewPosition").Enabled = True
            Me.popmnuPositions.Items.Item("EditPosition").Enabled = True
            Me.popmnuPositions.Items.Item("DeletePosition").Enabled = True

        End If

        ' Buttons and menu items are checked under their own names, so a button and its matching
        ' menu item can end up with different states. A control already disabled is never queried.
        If Me.cbtNew.Enabled = True Then Me.cbtNew.Enabled = modCom.GetAccessGranted("frmPositionsManager", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.cbtEdit.Enabled = True Then Me.cbtEdit.Enabled = modCom.GetAccessGranted("frmPositionsManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.cbtDelete.Enabled = True Then Me.cbtDelete.Enabled = modCom.GetAccessGranted("frmPositionsManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If Me.popmnuPositions.Items.Item("NewPosition").Enabled = True Then Me.popmnuPositions.Items.Item("NewPosition").Enabled = modCom.GetAccessGranted("frmPositionsManager", "NewPosition", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.popmnuPositions.Items.Item("EditPosition").Enabled = True Then Me.popmnuPositions.Items.Item("EditPosition").Enabled = modCom.GetAccessGranted("frmPositionsManager", "EditPosition", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.popmnuPositions.Items.Item("DeletePosition").Enabled = True Then Me.popmnuPositions.Items.Item("DeletePosition").Enabled = modCom.GetAccessGranted("frmPositionsManager", "DeletePosition", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub

#Region "lstPositions"

    ''' <summary>
    ''' Reads all positions sorted by PositionPolish. The row text is ItemStamp, used as the key,
    ''' and the sub-items are PositionPolish, PositionEnglish and Prefix, with NULL shown as "". If
    ''' the connection string is empty the list is left as it was and only the reselection below
    ''' runs.
    ''' </summary>
    Private Sub procRefreshList()

        Dim cmd As SqlClient.SqlCommand
        Dim strsql As String
        Dim dtr As SqlClient.SqlDataReader
        Dim lvwRow As ListViewItem
        ' bolColor starts as False, so rows alternate White, GhostWhite, White, and so on,
        ' beginning with White.
        Dim bolColor As Boolean

        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then

            Dim strConnection As String = frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim sqlConn As New SqlClient.SqlConnection(strConnection)

            strsql = "SELECT * FROM Positions ORDER BY PositionPolish ASC"

            cmd = New SqlClient.SqlCommand(strsql, sqlConn)
            Try
                sqlConn.Open()
                dtr = cmd.ExecuteReader()
                ' The list is cleared only after the query has run, so a failure to open or
                ' execute keeps the previous rows on screen.
                Me.lstPositions.Items.Clear()
                Do While dtr.Read
                    lvwRow = New ListViewItem
                    If bolColor = True Then
                        lvwRow.BackColor = Color.GhostWhite
                        bolColor = False
                    Else
                        lvwRow.BackColor = Color.White
                        bolColor = True
                    End If
                    If dtr.Item("ItemStamp") Is DBNull.Value Then
                        lvwRow.Text = ""
                    Else
                        lvwRow.Text = dtr.Item("ItemStamp").ToString
                    End If
                    If dtr.Item("PositionPolish") Is DBNull.Value Then
                        lvwRow.SubItems.Add("")
                    Else
                        lvwRow.SubItems.Add(dtr.Item("PositionPolish").ToString)
                    End If
                    If dtr.Item("PositionEnglish") Is DBNull.Value Then
                        lvwRow.SubItems.Add("")
                    Else
                        lvwRow.SubItems.Add(dtr.Item("PositionEnglish").ToString)
                    End If
                    If dtr.Item("Prefix") Is DBNull.Value Then
                        lvwRow.SubItems.Add("")
                    Else
                        lvwRow.SubItems.Add(dtr.Item("Prefix").ToString)
                    End If
                    Me.lstPositions.Items.Add(lvwRow)
                Loop
                dtr.Close()
                sqlConn.Close()

            Catch ex As Exception
                ' The reader is closed only if ExecuteReader got far enough to return one. Rows
                ' added before a read error stay in the list.
                If dtr IsNot Nothing Then dtr.Close()
                sqlConn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        ' Reselects every row whose text equals the stored key and scrolls it to the top. An empty
        ' key also matches rows whose ItemStamp was NULL.
        For Each lvwRow In Me.lstPositions.Items
            If lvwRow.Text = frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey Then
                lvwRow.Selected = True
                Me.lstPositions.TopItem = lvwRow
            End If
        Next

    End Sub

    Private Sub lstPositions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstPositions.SelectedIndexChanged

        Dim item As ListViewItem

        ' The key is reset first, so with no selection it stays "", and with several selected rows
        ' the last one in list order wins.
        frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey = ""
        For Each item In Me.lstPositions.Items
            If item.Selected Then
                frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey = item.Text
            End If
        Next

        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey)

    End Sub

#End Region

#Region "General buttons at the bottom of the form"

    ''' <summary>
    ''' The bottom buttons and the popup menu items share the same three procedures, so both paths
    ''' behave the same.
    ''' </summary>
    Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click
        procNewPosition()
    End Sub

    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
        procEditPosition()
    End Sub

    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click
        procDeletePosition()
    End Sub

#End Region

#Region "Actions button popup menu"

    Private Sub NewPosition_Click(sender As Object, e As EventArgs) Handles NewPosition.Click
        procNewPosition()
    End Sub

    Private Sub EditPosition_Click(sender As Object, e As EventArgs) Handles EditPosition.Click
        procEditPosition()
    End Sub

    Private Sub DeletePosition_Click(sender As Object, e As EventArgs) Handles DeletePosition.Click
        procDeletePosition()
    End Sub

#End Region

#Region "Procedures"

    ''' <summary>
    ''' The dialog opens in "New" mode with an empty key. After it closes, the list is reloaded only
    ''' if MustRefresh is True, and this form never sets or clears that flag itself.
    ''' </summary>
    Private Sub procNewPosition()

        Dim dialog As New dlgPositionNewEdit
        With dialog
            .flagOpenMode = "New"
            .PositionEdited.Load("")
            .ShowDialog()
        End With

        If frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").MustRefresh = True Then
            procRefreshData()
        End If

        Me.lstPositions.Focus()

    End Sub

    ''' <summary>
    ''' Edit is enabled only when the key is non-empty, so the dialog is loaded with the currently
    ''' stored ItemStamp.
    ''' </summary>
    Private Sub procEditPosition()

        Dim dialog As New dlgPositionNewEdit
        With dialog
            .flagOpenMode = "Edit"
            .PositionEdited.Load(frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey)
            .ShowDialog()
        End With

        If frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").MustRefresh = True Then
            procRefreshData()
        End If

        Me.lstPositions.Focus()

    End Sub

    ''' <summary>
    ''' Asks for confirmation, loads the position by the stored key and treats a return of 1 from
    ''' UpdateDelete as success. On success the key is cleared before reloading, so no row is
    ''' reselected and Edit and Delete become disabled. A "No" answer and any other return value
    ''' both show the same "Position not deleted." message.
    ''' </summary>
    Private Sub procDeletePosition()

        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected position ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim objPosition As New clsPosition
            objPosition.Load(frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey)
            If objPosition.UpdateDelete(False, "") = 1 Then
                frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey = ""

                procRefreshData()
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Position not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Position not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Closing runs FormClosed, which saves the size and reports the close.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the custom button at visible index 0 (Help) is handled. HelpFilesViewer chooses between
    ''' the built-in frmHelp window and the system's default handler for the URL or path.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim intButton As Integer = e.Button.Properties.VisibleIndex
        Select Case intButton
            Case 0 '####################################################################################### Help
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' ManageFrame returns False when another help frame cannot be opened, and
                        ' the user is then told so.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            Dim frmHelp As New frmHelp
                            frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' When the online location is chosen but
                                    ' TestInternetConnection fails, frmHelp falls back to the
                                    ' local server. The web-browser branch below has no such
                                    ' fallback.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                        frmHelp.HelpFilesLocation = "Local server"
                                    Else
                                        frmHelp.HelpFilesLocation = "On-line"
                                    End If
                                    ' A HelpLanguage other than "English" or "Polish" leaves
                                    ' HelpFile unset.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmHelp.HelpFile = "2500_Positions.html"
                                        Case "Polish"
                                            frmHelp.HelpFile = "2500_PositionsPOL.html"
                                    End Select
                                Case "Local server"
                                    frmHelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmHelp.HelpFile = "2500_Positions.html"
                                        Case "Polish"
                                            frmHelp.HelpFile = "2500_PositionsPOL.html"
                                    End Select
                            End Select
                            frmHelp.Show()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' Process.Start hands the URL to the default handler, and
                                        ' an unmatched language or location starts nothing.
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2500_Positions.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2500_PositionsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The file name is appended to HelpDirectoryLocal with no
                                        ' separator, so the stored directory needs its own
                                        ' trailing separator.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2500_Positions.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2500_PositionsPOL.html")
                                End Select
                        End Select
                End Select
        End Select
    End Sub

#End Region

End Class
