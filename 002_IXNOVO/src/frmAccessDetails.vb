' Shows the access points stored in the AccessDetails table in a grid and lets the user add, edit
' or delete them through a modal dialog, with a help button as well. Load scales the fonts, fills
' the grid through RefreshData under a wait form, and then sets the buttons from the stored
' selected key. The stored key and the MustRefresh flag, both kept on this window's frame entry in
' the application object, are the state that the grid, the button logic and the new/edit dialog
' share. flagLoadingData is raised while the grid is rebuilt, so SelectionChanged does not
' overwrite the stored key when rows are added or selected by code.
Option Explicit On
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Lists the access points from the AccessDetails table, one row each, with an allowed or denied
''' icon for levels 0 to 9. The selected row's key lives in
''' frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey rather than in
''' the grid, so it survives a reload.
''' </summary>
Public Class frmAccessDetails
    ''' <summary>
    ''' True while the grid is rebuilt or the form is closing. SelectionChanged ignores every event
    ''' while it is set, so selection changes made by code leave the stored key alone.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' Repaints the main window each time this one loses activation.
    ''' </summary>
    Private Sub frmAccessDetails_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
      frmZALVINIA.Refresh()
   End Sub

   Private Sub frmAccessDetails_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
      ' The grid clears its selection when the window is disposed, after its frame is closed below.
      flagLoadingData = True
      SaveFormSize(Me, Nothing)
      frmZALVINIA.ZALVINIA.ManageFrame("Close", "AccessDetails", 1, "View")
   End Sub
   Private Sub frmAccessDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      Dim g As Graphics = Me.CreateGraphics()
      ' Adjust font size for different system settings (default 96 DPI)
      If g.DpiX <> 96 Then
         ' Example: at 120 DPI a 10 pt font becomes 10 * 100 / 120, about 8.33 pt. Nothing changes
         ' at 96 DPI because the whole block is skipped.
         Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
         popmnuAccessDetails.Font = New Font(popmnuAccessDetails.Font.FontFamily, popmnuAccessDetails.Font.Size * 96 / g.DpiX)
         gboxX.Font = New Font(gboxX.Font.FontFamily, gboxX.Font.Size * 100 / g.DpiX)
         cbtNew.Font = New Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / g.DpiX)
         cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / g.DpiX)
         cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / g.DpiX)
         cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
      End If
      ' The wait form covers only the data load. Database errors are caught inside
      ' procRefreshGrid, so CloseForm is still reached after a failed query.
      DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
      RefreshData()
      DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
      procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey)
      GetFormSize(Me, False)  'load form size if stored
   End Sub
   ''' <summary>
   ''' Public entry point for a reload. The flag brackets the whole rebuild, so the Rows.Clear,
   ''' Rows.Add and Selected calls inside it never reach the key logic in SelectionChanged.
   ''' </summary>
   Public Sub RefreshData()
      flagLoadingData = True
      procRefreshGrid()
      flagLoadingData = False
   End Sub
   ''' <summary>
   ''' Works in two passes. The first pass enables controls by selection: New always, Edit and
   ''' Delete only when a key is stored. The second pass checks each control that is still enabled
   ''' against the permission table for the user's level. GetAccessGranted can only switch a control
   ''' off and never on, so with an empty key Edit and Delete stay disabled at any level.
   ''' </summary>
   Private Sub procSetUpButtons(SelectedItem As String)
      If SelectedItem = "" Then
         cbtEdit.Enabled = False
         cbtDelete.Enabled = False
         cbtNew.Enabled = True
         popmnuAccessDetails.Items("NewAccessDetails").Enabled = True
         popmnuAccessDetails.Items("EditAccessDetails").Enabled = False
         popmnuAccessDetails.Items("DeleteAccessDetails").Enabled = False
      Else
         cbtEdit.Enabled = True
         cbtDelete.Enabled = True
         cbtNew.Enabled = True
         popmnuAccessDetails.Items("NewAccessDetails").Enabled = True
         popmnuAccessDetails.Items("EditAccessDetails").Enabled = True
         popmnuAccessDetails.Items("DeleteAccessDetails").Enabled = True
      End If
      ' Each check passes the form name and the control name, so a button and its matching menu
      ' item are granted separately and can differ.
      If cbtNew.Enabled Then cbtNew.Enabled = GetAccessGranted("frmAccessDetails", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
      If cbtEdit.Enabled Then cbtEdit.Enabled = GetAccessGranted("frmAccessDetails", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
      If cbtDelete.Enabled Then cbtDelete.Enabled = GetAccessGranted("frmAccessDetails", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
      If popmnuAccessDetails.Items("NewAccessDetails").Enabled Then popmnuAccessDetails.Items("NewAccessDetails").Enabled = GetAccessGranted("frmAccessDetails", "NewAccessDetails", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
      If popmnuAccessDetails.Items("EditAccessDetails").Enabled Then popmnuAccessDetails.Items("EditAccessDetails").Enabled = GetAccessGranted("frmAccessDetails", "EditAccessDetails", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
      If popmnuAccessDetails.Items("DeleteAccessDetails").Enabled Then popmnuAccessDetails.Items("DeleteAccessDetails").Enabled = GetAccessGranted("frmAccessDetails", "DeleteAccessDetails", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
   End Sub
   ''' <summary>
   ''' Rebuilds the grid from the database and then restores the selection from the stored key.
   ''' Without a connection string the query is skipped and the current rows stay, but the selection
   ''' pass and the button setup still run.
   ''' </summary>
   Private Sub procRefreshGrid()
        Dim objDataRow As System.Windows.Forms.DataGridViewRow
        'Load Levels Access details data
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            Dim ConnectionString As String

            ConnectionString = frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim cnn As New SqlConnection(ConnectionString)
            Dim tmpCommand, tmpField As String
            Dim cmd As SqlCommand
            Dim rdr As SqlDataReader

            ' Rows come in Description order, so when a default key is picked below it comes from
            ' the first row in that order.
            tmpCommand = "SELECT * FROM AccessDetails ORDER BY Description"
            cmd = New SqlCommand(tmpCommand, cnn)
            Try
                With cmd
                    cnn.Open()
                    ' 1. Instantiate a new command with a query and connection
                    ' 2. Call execute reader to get query result
                    rdr = cmd.ExecuteReader()
                    ' Cleared only after the reader opens, so a failed connection or query leaves
                    ' the previous rows on screen.
                    dbgAccessDetails.Rows.Clear()
                    While rdr.Read()      '      <- This is where the data is retrieved
                        ' 3. Use the DataReader object to process the query results
                        Dim NewRowIndex As Integer = dbgAccessDetails.Rows.Add(New DataGridViewRow)
                        ' Null text values become empty strings, so the later ToString calls on
                        ' these cells, such as the key match below, get a string to compare.
                        If rdr("ItemStamp") Is System.DBNull.Value Then
                            dbgAccessDetails.Rows(NewRowIndex).Cells("ItemStamp").Value = ""
                        Else
                            dbgAccessDetails.Rows(NewRowIndex).Cells("ItemStamp").Value = rdr("ItemStamp").ToString
                        End If
                        If rdr("Description") Is System.DBNull.Value Then
                            dbgAccessDetails.Rows(NewRowIndex).Cells("Description").Value = ""
                        Else
                            dbgAccessDetails.Rows(NewRowIndex).Cells("Description").Value = rdr("Description").ToString
                        End If
                        ' Columns L0 to L9 hold one flag per access level. A true value shows
                        ' image 0, and a false or null value shows image 1, so an unset level
                        ' looks the same as one set to false.
                        For i As Integer = 0 To 9
                            tmpField = "L" & i.ToString
                            If rdr(tmpField) Is System.DBNull.Value Then
                                dbgAccessDetails.Rows(NewRowIndex).Cells(tmpField).Value = imlIML.Images(1)
                            Else
                                If CBool(rdr(tmpField)) Then
                                    dbgAccessDetails.Rows(NewRowIndex).Cells(tmpField).Value = imlIML.Images(0)
                                Else
                                    dbgAccessDetails.Rows(NewRowIndex).Cells(tmpField).Value = imlIML.Images(1)
                                End If
                            End If
                        Next
                    End While
                    ' The Finally block closes the connection again to cover the error path.
                    ' Calling Close on an SqlConnection that is already closed does nothing.
                    rdr.Close()
                    cnn.Close()
                End With
            Catch ex As Exception
                ' On error the message is shown and the method goes on to the selection pass with
                ' whatever rows the grid holds.
                XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cnn.Close()
            End Try
        End If

        ' Selects and scrolls to the top the row whose first cell equals the stored key, then
        ' stops. Trace with an empty key and rows "A", "B": row "A" does not match, so the key
        ' becomes "A". Row "B" does not match "A", and the key is no longer empty, so nothing more
        ' happens. The key ends as "A", but this pass marks no row as selected. A stored key that
        ' matches no row is left unchanged.
        For Each objDataRow In dbgAccessDetails.Rows
            If objDataRow.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey Then
                objDataRow.Selected = True
                dbgAccessDetails.FirstDisplayedScrollingRowIndex = objDataRow.Index
                Exit For
            Else
                If frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey = "" Then
                    If dbgAccessDetails.Rows.Count > 0 Then
                        frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey = dbgAccessDetails.Rows(0).Cells(0).Value.ToString
                    End If
                End If
            End If
        Next
        ' Buttons follow the key as it stands after the pass above, including a default taken from
        ' row 0.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey)
   End Sub
   ''' <summary>
   ''' Ignored during a reload. Otherwise the key is cleared first, so an event that leaves no row
   ''' selected ends with an empty key and with Edit and Delete disabled. If a row is selected, the
   ''' key becomes the first cell of the first selected row.
   ''' </summary>
   Private Sub dbgAccessDetails_SelectionChanged(sender As Object, e As EventArgs) Handles dbgAccessDetails.SelectionChanged
      If flagLoadingData = False Then
         frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey = ""
         Dim dg = TryCast(sender, DataGridView)
         If dg.SelectedRows.Count > 0 AndAlso dg.SelectedRows(0).Selected Then
            frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey = dg.SelectedRows(0).Cells(0).Value.ToString
         End If
         procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey)
      End If
   End Sub

   Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click
      procNewAccessDetails()
   End Sub
   Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
      procEditAccessDetails()
   End Sub
   Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click
      procDeleteAccessDetails()
   End Sub
   ''' <summary>
   ''' The context menu items run the same procedures as the buttons, so both paths share the same
   ''' key and the same permission state.
   ''' </summary>
   Private Sub NewAccessDetails_Click(sender As Object, e As EventArgs) Handles NewAccessDetails.Click
      procNewAccessDetails()
   End Sub
   Private Sub EditAccessDetails_Click(sender As Object, e As EventArgs) Handles EditAccessDetails.Click
      procEditAccessDetails()
   End Sub
   Private Sub DeleteAccessDetails_Click(sender As Object, e As EventArgs) Handles DeleteAccessDetails.Click
      procDeleteAccessDetails()
   End Sub

   ''' <summary>
   ''' The dialog is modal. After it returns, MustRefresh on the frame entry decides whether to
   ''' reload. This form only reads the flag and never sets it.
   ''' </summary>
   Private Sub procNewAccessDetails()
      Dim dlgNewEdit As New dlgAccessDetailsNewEdit
      dlgNewEdit.flagOpenMode = "New"
      ' An empty key loads a blank record for New mode.
      dlgNewEdit.AccessDetailsEdited.Load("")
      dlgNewEdit.ShowDialog()
      If frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").MustRefresh Then
         RefreshData()
      End If
      dbgAccessDetails.Focus()
   End Sub
   Private Sub procEditAccessDetails()
      Dim dlgNewEdit As New dlgAccessDetailsNewEdit
      dlgNewEdit.flagOpenMode = "Edit"
      ' Loads the record for the stored key. The button and menu item that lead here are enabled
      ' only when procSetUpButtons finds a non-empty key.
      dlgNewEdit.AccessDetailsEdited.Load(frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey)
      dlgNewEdit.ShowDialog()
      If frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").MustRefresh Then
         RefreshData()
      End If
      dbgAccessDetails.Focus()
   End Sub
   ''' <summary>
   ''' The deletion counts as done only when UpdateDelete returns 1. In that case the key is cleared
   ''' before RefreshData, so the selection pass takes the first row's key as the new default and
   ''' the buttons follow it. Any other return value, or a No answer, shows the same not-deleted
   ''' message.
   ''' </summary>
   Private Sub procDeleteAccessDetails()
      If XtraMessageBox.Show("Delete selected Access point ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
         Dim AccessDetailsDeleted As New clsLevelAccessDetails
         AccessDetailsDeleted.Load(frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey)
         If AccessDetailsDeleted.UpdateDelete(False, "") = 1 Then
            frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey = ""
            RefreshData()
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey)
         Else
            XtraMessageBox.Show("Access point not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
         End If
      Else
         XtraMessageBox.Show("Access point not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
      End If
   End Sub
   Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
      Me.Close()
   End Sub
   ''' <summary>
   ''' Only the custom button at visible index 0 is handled. A viewer setting other than the two
   ''' listed does nothing.
   ''' </summary>
   Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim buttonIndex As Integer = e.Button.Properties.VisibleIndex
        ' locate properly page of the help
        Select Case buttonIndex
            Case 0
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer 'Load  viewer
                    Case "Help viewer"
                        ' A False return is reported as the window limit message, and no help
                        ' window is created.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim frmHelpZALVINIA As New frmHelp

                            frmHelpZALVINIA.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmHelpZALVINIA.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' In the built-in viewer an On-line setting falls back to the
                                    ' local help files when TestInternetConnection fails. The web
                                    ' browser path below has no such fallback.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                        frmHelpZALVINIA.HelpFilesLocation = "On-line"
                                    Else
                                        frmHelpZALVINIA.HelpFilesLocation = "Local server"
                                    End If

                                    ' A help language other than English or Polish leaves HelpFile
                                    ' unset, yet the help window is still shown.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmHelpZALVINIA.HelpFile = "2600_AccessLevels.html"
                                        Case "Polish"
                                            frmHelpZALVINIA.HelpFile = "2600_AccessLevelsPOL.html"
                                    End Select
                                Case "Local server"
                                    frmHelpZALVINIA.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmHelpZALVINIA.HelpFile = "2600_AccessLevels.html"
                                        Case "Polish"
                                            frmHelpZALVINIA.HelpFile = "2600_AccessLevelsPOL.html"
                                    End Select
                            End Select
                            frmHelpZALVINIA.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Web browser"
                        ' In browser mode the page is opened with the system's default handler. A
                        ' language other than English or Polish opens nothing.
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2600_AccessLevels.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2600_AccessLevelsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2600_AccessLevels.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2600_AccessLevelsPOL.html")
                                End Select
                        End Select
                End Select
        End Select
    End Sub
End Class
