' Lets the user pick a saved task scenario from the vessels database and apply it to the task or
' series of tasks being edited in the owning dialog. On load, fonts are rescaled for non-96 DPI
' screens, the spell-checker culture is set and the combo is filled with names from the
' TasksScenarios table. Choosing a name builds a clsTaskScenario and shows its description and
' details. OK hands that scenario's ItemStamp to LoadScenario on the owner's edited task or tasks,
' so the owner must be a dlgTaskNewEdit.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class dlgTaskScenarioLoad

    Public flagCanClose As Boolean = False 'false to prevent owner to close when child is open
    Private flagLoadingData As Boolean

    Public EditSerie As Boolean = False
    Public Language As String
    Public TaskScenarioLoaded As New clsTaskScenario

    Public MyOwnerFormDialog As dlgTaskNewEdit

    ''' <summary>
    ''' Neither branch cancels the close. A plain close, such as Cancel or the window button, leaves
    ''' flagCanClose False, so the flag is just set to True. After OK has set the flag,
    ''' SplashUpdated is shown modally first.
    ''' </summary>
    Private Sub dlgTaskScenarioLoad_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgTaskScenarioLoad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim g As Graphics

        g = Me.CreateGraphics()

        ' Scaling runs only when DPI differs from 96 and divides by 100. For example, at 120 DPI a
        ' 10 pt font becomes 10 * 100 / 120, about 8.33 pt.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / g.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / g.DpiX)
            Me.cmbTaskScenarioName.Font = New Font(Me.cmbTaskScenarioName.Font.FontFamily, Me.cmbTaskScenarioName.Font.Size * 100 / g.DpiX)

            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        g.Dispose()

        flagCanClose = False ' true to allow close of parent

        ' Any other Language value leaves the spell checker's culture unchanged.
        Select Case Language
            Case "Polish"
                Dim culture As New CultureInfo("pl-PL")
                Me.SpellCheckerPOL.Culture = culture
            Case "English"
                Dim culture As New CultureInfo("en-US")
                Me.SpellCheckerPOL.Culture = culture
        End Select

        ' This must run after Load, because the owner is read from Me.Owner inside it.
        procRefreshData()

    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' An empty combo text only shows a message and the dialog stays open.
        If cmbTaskScenarioName.Text <> "" Then
            Select Case EditSerie

                Case True
                    ' In series mode the same scenario stamp is applied to each entry of the
                    ' owner's TasksEdited collection, in index order.
                    For i As Integer = 0 To (MyOwnerFormDialog.TasksEdited.Count - 1)
                        ' The stamp comes from TaskScenarioLoaded, which only SelectedIndexChanged
                        ' replaces.
                        MyOwnerFormDialog.TasksEdited.ElementAt(i).Value.LoadScenario(TaskScenarioLoaded.ItemStamp)

                    Next

                    flagCanClose = True
                    Me.Close()

                Case Else
                    MyOwnerFormDialog.TaskEdited.LoadScenario(TaskScenarioLoaded.ItemStamp)

                    flagCanClose = True
                    Me.Close()

            End Select

        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Scenario not selected.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub procRefreshData()

        provErrEntry.ClearErrors()

        ' This blocks SelectedIndexChanged from loading a scenario while the combo items are being
        ' cleared and refilled.
        flagLoadingData = True

        ' TryCast gives Nothing when the owner is not a dlgTaskNewEdit. The OK handler
        ' dereferences this field.
        MyOwnerFormDialog = TryCast(Me.Owner, dlgTaskNewEdit)

        Call procRefreshCmbTasksScenarios()

        flagLoadingData = False

    End Sub

    Private Sub procRefreshCmbTasksScenarios()
        Dim conn As SqlConnection
        Dim connString As String
        Dim sql As String
        Dim cmd1 As SqlCommand
        Dim reader1 As SqlDataReader

        ' With no connection string set, nothing is queried and the combo keeps its current items.
        If frmZALVINIA.ZALVINIA.VesselsConnectionString = "" Then

        Else
            connString = frmZALVINIA.ZALVINIA.VesselsConnectionString

            conn = New SqlConnection(connString)

            sql = "SELECT * FROM TasksScenarios"
            cmd1 = New SqlCommand(sql, conn)
            Try
                conn.Open()
                reader1 = cmd1.ExecuteReader()
                ' Items are cleared only after the reader opens. A failed open therefore keeps the
                ' old list, while a failure during reading leaves a partial one.
                cmbTaskScenarioName.Properties.Items.Clear()

                While reader1.Read()
                    ' Null names still add an empty item, so there is one item per row. Selecting
                    ' it does nothing, because of the empty-text check below.
                    If reader1.Item("ScenarioName") Is DBNull.Value Then
                        cmbTaskScenarioName.Properties.Items.Add("")
                    Else
                        cmbTaskScenarioName.Properties.Items.Add(reader1.Item("ScenarioName").ToString())
                    End If
                End While
                reader1.Close()
                conn.Close()

            Catch ex As Exception
                ' On any error the connection is closed and the exception message is shown, and
                ' the dialog stays usable.
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub cmbTaskScenarioName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTaskScenarioName.SelectedIndexChanged
        'load related data

        If flagLoadingData = True Then
            Exit Sub
        Else
            ' An empty selection keeps the previously loaded scenario and its displayed texts.
            If cmbTaskScenarioName.Text = "" Then
                Exit Sub
            Else
                ' A fresh scenario object is built on each selection from the chosen name and the
                ' vessels connection string. It replaces whatever OK would apply.
                TaskScenarioLoaded = New clsTaskScenario(Me.cmbTaskScenarioName.Text, frmZALVINIA.ZALVINIA.VesselsConnectionString, True)

                txtTaskScenarioDescription.Text = TaskScenarioLoaded.ScenarioDescription
                txtScenarioDetailsDisplayed.Text = TaskScenarioLoaded.ScenarioDetailsDisplayed

            End If
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim frmHelp As frmHelp

        ' The help target depends on the viewer setting, then on the file location, then on the
        ' language. Unmatched values at any level open nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' The built-in viewer opens only if ManageFrame allows another frame. Otherwise a
                ' message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                    frmHelp = New frmHelp
                    frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' The On-line location falls back to the local server when the
                            ' internet test fails.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                frmHelp.HelpFilesLocation = "Local server"
                            Else
                                frmHelp.HelpFilesLocation = "On-line"
                            End If

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    ' HelpFile is left unset when HelpLanguage is neither English
                                    ' nor Polish.
                                    frmHelp.HelpFile = "5800_TasksScenario.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "5800_TasksScenarioPOL.html"
                            End Select

                        Case "Local server"
                            frmHelp.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp.HelpFile = "5800_TasksScenario.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "5800_TasksScenarioPOL.html"
                            End Select

                    End Select

                    frmHelp.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ' In browser mode Process.Start hands the address or file path to the shell's default
            ' handler, and no internet check is made.
            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"

                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5800_TasksScenario.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5800_TasksScenarioPOL.html")
                        End Select

                    Case "Local server"

                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' HelpDirectoryLocal is joined directly to the file name, so it
                                ' needs a trailing path separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5800_TasksScenario.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5800_TasksScenarioPOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
