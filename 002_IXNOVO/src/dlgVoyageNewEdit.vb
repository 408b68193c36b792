' Shows a modal dialog for entering a new voyage or editing the one held in VoyageEdited, checks
' the entries and records the voyage through clsVoyage's update methods. Load scales fonts to the
' screen DPI and copies VoyageEdited into the editors, while each required editor's Validating
' handler sets or clears an error text in provErrEntry. On OK, funValidateControls makes those
' handlers run, the editors are copied back into VoyageEdited, and UpdateNew or UpdateEdit is
' called according to the open mode. In Window mode the voyages manager frame is then told which
' item to select and whether to refresh, and the returned code decides between closing the form
' and showing a warning.
Option Strict On

Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.Math

Public Class dlgVoyageNewEdit
    ' Fields
    Dim flagCanClose As Boolean = False
    ''' <summary>
    ''' Holds "New" or "Edit" and selects both the hour defaults in procRefreshData and the
    ''' clsVoyage update method in cbtOK.
    ''' </summary>
    Dim flagOpenMode As String
    ''' <summary>
    ''' Holds "Window" or "Control"; only "Window" updates the voyages manager frame after saving,
    ''' and any other value records nothing, so intUpdate stays 0.
    ''' </summary>
    Dim flagOpenFrom As String
    ''' <summary>
    ''' Prefix of the frame key: the IMO number followed by "VoyagesManager" picks the voyages
    ''' manager frame that belongs to this vessel.
    ''' </summary>
    Dim flagOwnerVesselIMONo As String
    Dim flagDatabaseConnectionString As String
    Public flagRefreshRequired As Boolean
    ''' <summary>
    ''' Read by procRefreshData when the form loads and overwritten from the editors on OK, so a
    ''' caller wanting existing values shown must set it before the dialog loads.
    ''' </summary>
    Public VoyageEdited As New clsVoyage("")
    ''' <param name="OpenMode">"New" or "Edit"</param>
    ''' <param name="OpenFrom">"Window" or "Control" </param>
    Public Sub New(ByVal OpenMode As String, ByVal OpenFrom As String, ByVal OwnerVesselIMONo As String, ByVal DatabaseConnectionString As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        flagOpenMode = OpenMode
        flagOpenFrom = OpenFrom
        flagOwnerVesselIMONo = OwnerVesselIMONo
        flagDatabaseConnectionString = DatabaseConnectionString

    End Sub

    ''' <summary>
    ''' The first close with flagCanClose False just lets the form close; when flagCanClose is
    ''' already True, as after a successful OK, SplashUpdated is shown modally over this form before
    ''' it closes.
    ''' </summary>
    Private Sub dlgVoyageNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            'First return from ShowDialog() :
            flagCanClose = True
            e.Cancel = False
        Else
            'Second return from ShowDialog() :
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgVoyageNewEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Scaling the forms fonts and sizes maybe necessary for larger resolutions in screen settings
        Dim mygraph As Graphics = Me.CreateGraphics()
        ' At 96 DPI the fonts keep their designed sizes, and only the border style is fixed.
        If mygraph.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Each font is scaled by 100 / DpiX, so at 120 DPI a 10 pt font becomes 10 * 100 /
            ' 120, about 8.33 pt; only the form, the header, both buttons and the owner combo are
            ' resized here.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / mygraph.DpiX)
            With lblHeader
                .Font = New Font(.Font.FontFamily, .Font.Size * 100 / mygraph.DpiX, FontStyle.Bold)
            End With
            With Me.cbtOK
                .Font = New Font(.Font.FontFamily, .Font.Size * 100 / mygraph.DpiX)
            End With
            With Me.cbtCancel
                .Font = New Font(.Font.FontFamily, .Font.Size * 100 / mygraph.DpiX)
            End With
            With Me.cmbVoyageOwner
                .Font = New Font(.Font.FontFamily, .Font.Size * 100 / mygraph.DpiX)
            End With
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object is needed only to read DpiX and is released once scaling is done.
        mygraph.Dispose()

        ' Resetting here means the next close without a successful save takes the plain branch of
        ' FormClosing.
        flagCanClose = False

        procRefreshData()

    End Sub

    ''' <summary>
    ''' Clears old error marks first, so a reload does not leave stale errors that funIsInvalidField
    ''' would report.
    ''' </summary>
    Private Sub procRefreshData()
        ' Erase errors
        provErrEntry.ClearErrors()
        With Me.VoyageEdited
            ' Fill the form parameters
            Me.txtVoyageNo.Text = .VoyageNo
            Me.cmbVoyageOwner.Text = .VoyageOwner
            Me.dtpDateBegin.DateTime = .DateBegin
            Me.dtpDateEnd.DateTime = .DateEnd
            ' In New mode both hours start as 00:00 and 23:59, covering the whole day. In Edit
            ' mode the stored hours are shown, and an hour never stored starts as in New mode.
            If flagOpenMode = "Edit" AndAlso .HourBegin <> "" Then
                Me.txtHourBegin.Text = .HourBegin
            Else
                Me.txtHourBegin.Text = "00:00"
            End If
            If flagOpenMode = "Edit" AndAlso .HourEnd <> "" Then
                Me.txtHourEnd.Text = .HourEnd
            Else
                Me.txtHourEnd.Text = "23:59"
            End If
            Me.txtPlaceBegin.Text = .PlaceBegin
            Me.txtPlaceEnd.Text = .PlaceEnd
            Me.txtRemarks.Text = .Remarks
            ' Puts the caret in the voyage number, which is the first field funValidateControls
            ' checks.
            Me.txtVoyageNo.Select()
        End With
    End Sub

    Private Sub txtVoyageNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVoyageNo.Validating
        With Me.flagRefreshRequired
            procValidateTxtNoEmptyDX(Me.txtVoyageNo, e.Cancel)
        End With
    End Sub

    Private Sub cmbVoyageOwner_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbVoyageOwner.Validating
        With Me.flagRefreshRequired
            procValidateCmbNoEmptyDX(Me.cmbVoyageOwner, e.Cancel)
        End With
    End Sub

    Private Sub txtHourBegin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHourBegin.Validating
        With Me.flagRefreshRequired
            procValidateTxtHourDX(Me.txtHourBegin, e.Cancel)
        End With
    End Sub


    Private Sub txtHourEnd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHourEnd.Validating
        With Me.flagRefreshRequired
            procValidateTxtHourDX(Me.txtHourEnd, e.Cancel)
        End With
    End Sub

    ''' <summary>
    ''' Reports a control as invalid when provErrEntry holds a non-empty error text for it, shows
    ''' that text after a fixed prefix and moves focus back to the control so the user can correct
    ''' it.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        ' Validate if needed
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else : Return False
        End If

    End Function

    ''' <summary>
    ''' An empty Text gets the error text "Empty field Not alowed !", and any other text clears the
    ''' control's error, which is what funIsInvalidField later reads.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' Do not allow to work with empty filed
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field Not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Accepts only text of exactly five characters that CDate can parse: "07:30" passes, while
    ''' "7:30" (four characters) and "25:00" (CDate throws) both get an error, as does text equal to
    ''' two spaces followed by a colon.
    ''' </summary>
    Private Sub procValidateTxtHourDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' Validate if it is valid .Net hour format
        If myTextBox.Text <> "  :" Then
            If myTextBox.Text.Length = 5 Then
                Try
                    ' The parsed value is not kept; the conversion only tests whether the text is
                    ' a valid time.
                    Dim dtTEST As Date = CDate(myTextBox.Text)
                Catch ex As Exception
                    cancel_event = True
                End Try
            Else
                cancel_event = True
            End If
        Else
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Improper data entry.")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Works like procValidateTxtNoEmptyDX but for a ComboBoxEdit, so a typed owner that is not in
    ''' the list still passes as long as it is not empty.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
        ' Do not allow to work with empty filed
        If myCmb.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    ''' <summary>
    ''' Same empty-text rule for a MemoEdit.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        ' Do not allow to work with empty filed
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Moving focus into each checked control and then out to btnHelp makes that control's
    ''' Validating handler run, so provErrEntry is current even for fields the user never visited;
    ''' the checks stop at the first invalid field in the order voyage number, owner, begin hour,
    ''' end hour.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        Me.txtVoyageNo.Focus()
        Me.btnHelp.Focus()
        'Text fields
        If funIsInvalidField(Me.txtVoyageNo) Then Return False
        Me.cmbVoyageOwner.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.cmbVoyageOwner) Then Return False
        Me.txtHourBegin.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtHourBegin) Then Return False
        Me.txtHourEnd.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtHourEnd) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' When flagRefreshRequired is set, the voyages manager reloads its data after this form is
    ''' closed.
    ''' </summary>
    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        If Me.flagRefreshRequired Then
            Me.Close()
            frmVoyagesManager.procGetData()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        ' Stays 0 unless an update call runs, and the final Select reads 0 as database not
        ' updated.
        Dim intUpdate As Integer = 0
        If funValidateControls() Then
            With Me.VoyageEdited
                'gather data
                .VoyageNo = Me.txtVoyageNo.Text
                .VoyageOwner = Me.cmbVoyageOwner.Text
                ' .Date keeps only the calendar day, since the time of day is stored separately as
                ' the HourBegin and HourEnd text.
                .DateBegin = Me.dtpDateBegin.DateTime.Date
                .DateEnd = Me.dtpDateEnd.DateTime.Date
                .HourBegin = Me.txtHourBegin.Text
                .HourEnd = Me.txtHourEnd.Text
                .PlaceBegin = Me.txtPlaceBegin.Text
                .PlaceEnd = Me.txtPlaceEnd.Text
                .Remarks = Me.txtRemarks.Text
                'record data
                Select Case flagOpenFrom
                    Case "Control"
                        Select Case flagOpenMode
                            Case "New"
                                ' Per the final Select, 1 means saved, 0 not updated, -1 the
                                ' voyage number already exists and -2 the record is missing or
                                ' duplicated.
                                intUpdate = .UpdateNew(False, "")
                                If intUpdate <> 1 Then
                                    XtraMessageBox.Show("Voyage not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            Case "Edit"
                                intUpdate = .UpdateEdit(False, "")
                                If intUpdate <> 1 Then XtraMessageBox.Show("Voyage not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End Select
                    Case "Window"
                        Select Case flagOpenMode
                            Case "New"
                                intUpdate = .UpdateNew(False, "")
                                If intUpdate = 1 Then
                                    ' On success the manager grid "dbgVoyages" gets the saved
                                    ' item's ItemStamp as its key and is flagged for refresh,
                                    ' presumably so that it can select the saved voyage again; on
                                    ' failure refresh is switched off.
                                    frmZALVINIA.ZALVINIA.Frames.Item(flagOwnerVesselIMONo & ("VoyagesManager")).ItemSelectedKeys.Item("dbgVoyages").ItemKey = .ItemStamp
                                    frmZALVINIA.ZALVINIA.Frames.Item(flagOwnerVesselIMONo & ("VoyagesManager")).ItemSelectedKeys.Item("dbgVoyages").MustRefresh = True
                                Else
                                    XtraMessageBox.Show("Voyage not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    frmZALVINIA.ZALVINIA.Frames.Item(flagOwnerVesselIMONo & ("VoyagesManager")).ItemSelectedKeys.Item("dbgVoyages").MustRefresh = False
                                End If
                            Case "Edit"
                                intUpdate = .UpdateEdit(False, "")
                                If intUpdate = 1 Then
                                    frmZALVINIA.ZALVINIA.Frames.Item(flagOwnerVesselIMONo & ("VoyagesManager")).ItemSelectedKeys.Item("dbgVoyages").ItemKey = .ItemStamp
                                    frmZALVINIA.ZALVINIA.Frames.Item(flagOwnerVesselIMONo & ("VoyagesManager")).ItemSelectedKeys.Item("dbgVoyages").MustRefresh = True
                                Else
                                    XtraMessageBox.Show("Voyage not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    frmZALVINIA.ZALVINIA.Frames.Item(flagOwnerVesselIMONo & ("VoyagesManager")).ItemSelectedKeys.Item("dbgVoyages").MustRefresh = False
                                End If
                        End Select
                End Select
            End With
        End If
        ' Only code 1 closes the form, and since flagCanClose is set first, FormClosing shows
        ' SplashUpdated; every other code leaves the dialog open for correction.
        Select Case intUpdate
            Case 1
                'Data updated sucesfully
                flagCanClose = True
                ' Close the form
                Me.Close()
            Case 0
                'Database not updated
                XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case -1
                'Record already exists
                XtraMessageBox.Show("Voyage with specified number already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case -2
                'Record doesn't exists or duplicate
                XtraMessageBox.Show("Record not exists or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        ' HelpFilesViewer chooses between the built-in help window and the system's default
        ' handler for a URL or file path.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                ' ManageFrame returning False means no further help window may be opened, so the
                ' user only gets a message.
                If Not frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim HelpWindow As New IXNOVO.frmHelp
                    ' The on-line address is built from HelpDirectoryOnLine with a trailing slash,
                    ' so the viewer can append a file name to it.
                    HelpWindow.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    HelpWindow.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' With no internet connection, on-line help falls back to the local
                            ' server copy.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                HelpWindow.HelpFilesLocation = "Local server"
                            Else
                                HelpWindow.HelpFilesLocation = "On-line"
                            End If

                            ' Only English and Polish set a help file; any other language leaves
                            ' HelpFile as the viewer already had it.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpWindow.HelpFile = "3700_DailyReportVoyages.html"
                                Case "Polish"
                                    HelpWindow.HelpFile = "3700_DailyReportVoyagesPOL.html"
                            End Select

                        Case "Local server"

                            HelpWindow.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpWindow.HelpFile = "3700_DailyReportVoyages.html"
                                Case "Polish"
                                    HelpWindow.HelpFile = "3700_DailyReportVoyagesPOL.html"
                            End Select

                    End Select

                    HelpWindow.Show()

                End If

            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3700_DailyReportVoyages.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3700_DailyReportVoyagesPOL.html")
                        End Select

                    Case "Local server"

                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' HelpDirectoryLocal is joined directly to the file name, so it
                                ' must already end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3700_DailyReportVoyages.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3700_DailyReportVoyagesPOL.html")
                        End Select
                End Select
        End Select
    End Sub

End Class
