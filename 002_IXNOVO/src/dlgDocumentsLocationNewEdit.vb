' Provides a dialog for adding or editing one document location record, held in
' DocumentLocationEdited and chosen by flagOpenMode. On load it scales fonts for the screen DPI,
' fills the in-charge combo from the Positions table and copies the record's fields into the
' editors. OK validates the name, copies the editors back into the record and calls UpdateNew or
' UpdateEdit. It then marks the manager list's selected key for refresh and closes. The closing
' handler relies on flagCanClose to tell a successful save, which shows a splash, from a plain
' close.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Public Class dlgDocumentsLocationNewEdit

#Region "Declarations"
    ' variables
    Public flagCanClose As Boolean = False 'True = form could close
    ''' <summary>
    ''' Read only by cbtOK_Click; any value other than "New" or "Edit" leaves RecordsAffected at 0,
    ''' so OK only warns that the database was not updated.
    ''' </summary>
    Public flagOpenMode As String ' "New", "Edit"
    ''' <summary>
    ''' Its fields are copied into the editors during Load, so the caller must fill it before the
    ''' dialog is shown; OK writes the edited values back into this same object.
    ''' </summary>
    Public DocumentLocationEdited As New clsDocumentLocation
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Both branches set e.Cancel to False, so closing is never blocked; the flag only decides
    ''' whether the splash dialog appears first.
    ''' </summary>
    Private Sub dlgDocumentsLocationNewEdit_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            Call SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgDocumentsLocationNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set font size DPI dependent and form border style
        With Me.CreateGraphics
            ' At exactly 96 DPI the designer font sizes are kept. At any other DPI each size is
            ' multiplied by 100/DpiX; for example, at 120 DPI a 10 pt font becomes 10*100/120 =
            ' 8.33 pt. Every listed control is rebuilt with a new Font object.
            If .DpiX = 96 Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Else
                Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / .DpiX)
                Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / .DpiX, FontStyle.Bold)
                Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / .DpiX)
                Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / .DpiX)
                Me.txtDLName.Font = New Font(Me.txtDLName.Font.FontFamily, Me.txtDLName.Font.Size * 100 / .DpiX)
                Me.cmbDLIncharged.Font = New Font(Me.cmbDLIncharged.Font.FontFamily, Me.cmbDLIncharged.Font.Size * 100 / .DpiX)
                Me.txtDLDescription.Font = New Font(Me.txtDLDescription.Font.FontFamily, Me.txtDLDescription.Font.Size * 100 / .DpiX)

                Me.LabelControl1.Font = New Font(Me.LabelControl1.Font.FontFamily, Me.LabelControl1.Font.Size * 100 / .DpiX)
                Me.LabelControl2.Font = New Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100 / .DpiX)
                Me.LabelControl3.Font = New Font(Me.LabelControl3.Font.FontFamily, Me.LabelControl3.Font.Size * 100 / .DpiX)

                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            End If
            ' The Graphics object from CreateGraphics is used only to read DpiX and is released
            ' here.
            .Dispose()
        End With

        Me.flagCanClose = False
        Call Me.procRefreshData()
    End Sub
#End Region

#Region "Data procedures "
    ''' <summary>
    ''' The combo is reloaded before its Text is set, so the record's in-charge value is shown
    ''' against a fresh list. Old error marks are cleared first so a reopened dialog starts without
    ''' stale warnings.
    ''' </summary>
    Private Sub procRefreshData()
        Me.provErrEntry.ClearErrors()
        Call Me.procReloadCmbIncharged()
        With Me.DocumentLocationEdited
            Me.txtDLName.Text = .LocationName
            Me.cmbDLIncharged.Text = .LocationIncharged
            Me.txtDLDescription.Text = .LocationDescription
        End With
        Me.txtDLName.Select()
    End Sub

    Private Sub procReloadCmbIncharged()
        ' With no connection string the combo keeps whatever items it already had.
        If frmZALVINIA.ZALVINIA.VesselsConnectionString = "" Then Exit Sub
        Dim VesselsConnectionString As String = frmZALVINIA.ZALVINIA.VesselsConnectionString
        Dim Conn As New SqlConnection(VesselsConnectionString)
        Dim SQLquery As String = "SELECT PositionEnglish FROM Positions ORDER BY PositionEnglish ASC"
        Dim Cmnd As New SqlCommand(SQLquery, Conn)
        Try
            Conn.Open()
            Dim dtrRecordSet As SqlDataReader = Cmnd.ExecuteReader
            ' The list is cleared only after the reader has opened, so a failed Open or query
            ' leaves the previous items in place. A blank first entry lets the user choose no
            ' position, and NULL rows also become blank entries.
            Me.cmbDLIncharged.Properties.Items.Clear()
            Me.cmbDLIncharged.Properties.Items.Add("")
            While dtrRecordSet.Read
                If dtrRecordSet.Item("PositionEnglish") Is DBNull.Value Then
                    Me.cmbDLIncharged.Properties.Items.Add("")
                Else
                    Me.cmbDLIncharged.Properties.Items.Add(dtrRecordSet.Item("PositionEnglish").ToString)
                End If
            End While
            dtrRecordSet.Close()
            Conn.Close()
        Catch ex As Exception
            ' Any SQL failure is reported to the user rather than thrown, and loading continues
            ' with the combo as it stands.
            Conn.Close()
            XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Data validation"
    Private Function funValidateControls() As Boolean
        ' Moving focus into the name field and then onto the help button makes the name's
        ' Validating event fire. This refreshes its error mark before funIsInvalidField reads it,
        ' so only the name is checked.
        Me.txtDLName.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtDLName) Then Return False
        Return True
    End Function

    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        ' GetError returns "" when there is no error; a nonzero length converts to True, so any
        ' error text counts as invalid. The text is appended to the message, and focus returns to
        ' the control.
        If Me.provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        End If
        Return False
    End Function

    Private Sub txtDLName_Validating(sender As Object, e As CancelEventArgs) Handles txtDLName.Validating
        Call Me.procValidateTxtNoEmptyDX(Me.txtDLName, e.Cancel)
    End Sub

    ''' <summary>
    ''' cancel_event is passed ByVal, so setting it only chooses which error text to store; the
    ''' caller's e.Cancel is unchanged and focus may leave the field. The stored error is acted on
    ''' later by funIsInvalidField.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' check empty field
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Applies the same empty-field rule to a memo editor. No handler in this class calls it.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        ' check empty field
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
#End Region

#Region "Form command buttons"
    ''' <summary>
    ''' The dialog closes with flagCanClose still False, so no splash is shown; the manager form
    ''' then reloads its data.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
        frmDocumentsLocationsManager.procRefreshData()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' Note: All records edited or new are without ItemStamp because Voyager is for standalone vessel only
        Dim RecordsAffected As Integer = 0
        If Me.funValidateControls Then

            With Me.DocumentLocationEdited
                .LocationName = Me.txtDLName.Text
                .LocationIncharged = Me.cmbDLIncharged.Text
                .LocationDescription = Me.txtDLDescription.Text

                Select Case Me.flagOpenMode
                    Case "New"
                        RecordsAffected = .UpdateNew(False, "")
                        If RecordsAffected = 1 Then
                            ' On success the manager list's selected key is set to the record's
                            ' ItemStamp and MustRefresh is set to True, so the manager can
                            ' reselect this record. On failure MustRefresh is cleared instead.
                            frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Documents location not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").MustRefresh = False
                        End If

                    Case "Edit"
                        RecordsAffected = .UpdateEdit(False, "")
                        If RecordsAffected = 1 Then
                            frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Documents location not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames("DocumentsLocationsManager").ItemSelectedKeys("lstDocumentsLocations").MustRefresh = False
                        End If

                End Select
            End With
        End If

        ' Codes from UpdateNew and UpdateEdit are handled as 1 = saved (close with splash), 0 =
        ' nothing written, -1 = name already exists, -2 = record missing or duplicate. Failures
        ' first show the "not added" or "not updated" message and then this warning. Any other
        ' code shows nothing and keeps the dialog open.
        Select Case RecordsAffected
            Case 1 ' update succed
                Me.flagCanClose = True
                Me.Close()
            Case 0
                XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case -1
                XtraMessageBox.Show("Documents location already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case -2
                XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' HelpFilesViewer picks between the built-in help form and the system web browser. Any
        ' other value does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another help window may open; when it refuses, the
                ' user is told and no form is created.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim frmHelp As New frmHelp
                    With frmHelp
                        .HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                        .HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                ' On-line help falls back to the local server when
                                ' TestInternetConnection fails. A HelpLanguage other than English
                                ' or Polish leaves HelpFile unset.
                                If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                    frmHelp.HelpFilesLocation = "Local server"
                                Else
                                    frmHelp.HelpFilesLocation = "On-line"
                                End If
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
                        .Show()
                    End With
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' Process.Start hands the web address to the default browser; the
                                ' on-line directory name is wrapped in a web prefix and a trailing
                                ' slash.
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2800_DocumentsLocations.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2800_DocumentsLocationsPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local path is joined straight to the file name, so
                                ' HelpDirectoryLocal must already end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2800_DocumentsLocations.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2800_DocumentsLocationsPOL.html")
                        End Select
                End Select
        End Select
    End Sub
#End Region

End Class
