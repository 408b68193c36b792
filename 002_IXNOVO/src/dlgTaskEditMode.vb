' Asks whether a task edit should apply to the single task or to the whole clipping series, and
' reports the answer back to the owning tasks manager form. The caller sets
' flagEditSerieClippingName and flagTaskStatus before showing the dialog. Load then resets the
' choice to single task and enables the series option only when both flags allow it. OK copies the
' choice and a sent flag into the owner's fields, while Cancel sets only the sent flag to False.
' The help button opens the matching help page either in the program's own viewer or in a web
' browser.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Layout
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors.DXErrorProvider

Public Class dlgTaskEditMode
    Public MyOwnerForm As frmTasksManager 'ownerform
    ''' <summary>
    ''' A non-empty value is one of the two conditions that enable the series option.
    ''' </summary>
    Public flagEditSerieClippingName As String = "" 'clipping name EditSerie
    Public flagTaskStatus As String = "" 'task status
    ''' <summary>
    ''' Holds the choice until OK copies it to the owner; Cancel discards it.
    ''' </summary>
    Dim tempEditSerie As Boolean 'temporary
    '________________________________________________________________________procedures
    Private Sub procRefreshData()
        provErrEntry.ClearErrors() 'error check

        ' The dialog therefore always opens in single-task mode, whatever was chosen the last time
        ' it was shown.
        rbtgroupSelection.SelectedIndex = 0 'set project index

        tempEditSerie = False 'init as a single task

        ' Owner must be a frmTasksManager, otherwise CType throws. Both buttons dereference
        ' MyOwnerForm, so this must run before either is clicked.
        MyOwnerForm = CType(Owner, frmTasksManager) 'reads owner form

        ' The series option is enabled only when a clipping name is present and the status is
        ' exactly "Project". If either fails, the user can pick only the single task.
        If flagEditSerieClippingName <> "" And flagTaskStatus = "Project" Then rbtgroupSelection.Properties.Items.Item(1).Enabled = True Else rbtgroupSelection.Properties.Items.Item(1).Enabled = False
    End Sub
    '________________________________________________________________________standard events
    Private Sub dlgTaskEditMode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim grDpi As Graphics = CreateGraphics() 'check resolution
        If grDpi.DpiX = 96 Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog 'dialog setting
        Else
            ' Scales each font by 100/DpiX. For example, at 120 dpi a 9pt font becomes 9*100/120 =
            ' 7.5pt. At 96 dpi the fonts are left unchanged.
            Font = New Font(Font.FontFamily, Font.Size * 100 / grDpi.DpiX) 'fonts reset
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / grDpi.DpiX, FontStyle.Bold)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / grDpi.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / grDpi.DpiX)
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog 'dialog setting
        End If
        grDpi.Dispose() 'release device context

        procRefreshData() 'general display
    End Sub
    Private Sub rbtgroupSelection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupSelection.SelectedIndexChanged
        ' Only indices 0 and 1 are handled; any other index leaves the previous choice.
        Select Case rbtgroupSelection.SelectedIndex
            Case 0 'task mode
                tempEditSerie = False
            Case 1 'clipping mode
                tempEditSerie = True
        End Select
    End Sub
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' Only the two buttons write flagEditSerieSent. Closing the window by its frame leaves the
        ' owner's value unchanged.
        MyOwnerForm.flagEditSerieSent = False 'acknowldge send
        Close() 'close the form
    End Sub
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        MyOwnerForm.flagEditSerieSent = True 'acknowldge send
        ' True means the edit applies to the whole series.
        MyOwnerForm.flagEditSerie = tempEditSerie 'assign

        Close() 'close the form
    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' If the viewer setting matches neither case, the button does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another help window may open. If it refuses, the
                ' user sees a message instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True _
                       Then
                    Dim helpForm As frmHelp = New frmHelp 'create a new instance of a form
                    helpForm.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    helpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' For the on-line location, a failed connection test makes the viewer
                            ' fall back to the local server with the same file name.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                helpForm.HelpFilesLocation = "Local server" 'force local server
                            Else
                                helpForm.HelpFilesLocation = "On-line" 'force on-line
                            End If
                            ' A language other than English or Polish leaves HelpFile unset before
                            ' the viewer is shown.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    helpForm.HelpFile = "5200_TasksNewEditDelete.html"
                                Case "Polish"
                                    helpForm.HelpFile = "5200_TasksNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            helpForm.HelpFilesLocation = "Local server" 'force local server
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    helpForm.HelpFile = "5200_TasksNewEditDelete.html"
                                Case "Polish"
                                    helpForm.HelpFile = "5200_TasksNewEditDeletePOL.html"
                            End Select
                    End Select
                    helpForm.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If 'can open windows
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' Unlike the viewer path, the browser path runs no connection test
                                ' before opening the on-line page.
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/5200_TasksNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/5200_TasksNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The file name is appended directly to the local directory, so
                                ' that setting needs a trailing separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "5200_TasksNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "5200_TasksNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
