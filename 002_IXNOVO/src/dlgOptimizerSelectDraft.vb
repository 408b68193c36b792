' Lets the user enter a Tm value and get the matching trim and comments from the optimization
' results stored for one vessel, preview a report of those results, and import a new result set
' from a compressed file. The constructor loads a settings object and a Tm table from the vessel
' database through the given connection string, and the toolbar handlers all work on these two
' shared fields. The import handler rebuilds both objects from the file and writes them to the
' database. If the save or the read fails, it reloads them from the database, so the lookup and
' the report keep working on stored data. The lookup and the report first check the settings
' object's IsEmpty flag and only show a message when it is set.
Option Explicit On

Imports DevExpress.XtraEditors
Imports System.IO
Imports System.IO.Compression
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports IXNOVO.modLib

Public Class dlgOptimizerSelectDraft

#Region "************************** Declarations **************************"
    ''' <summary>
    ''' Tm table that answers FindTrim and FindComments for the lookup button; replaced by an empty
    ''' instance at the start of an import and filled from the file.
    ''' </summary>
    Private OPTITms As clsOPTITms
    ''' <summary>
    ''' Settings of the current optimization result; its IsEmpty flag decides whether the lookup and
    ''' the report may run.
    ''' </summary>
    Private OPTISettings As clsOPTISettings
    ''' <summary>
    ''' Connection string used for every load and save of the two optimization objects and for the
    ''' report.
    ''' </summary>
    Private ConnectionString As String
    ''' <summary>
    ''' Item stamp of the vessel, passed only to the report.
    ''' </summary>
    Private ItemStampVessel As String
#End Region

#Region "------------- Custom functions --------------"
    ''' <summary>
    ''' Stores the connection data, loads both optimization objects from the database at once, and
    ''' sets whether the import button can be used. These steps must come after InitializeComponent
    ''' because they read the designer's controls.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String, ByVal VesselItemStamp As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = VesselConnectionString
        ItemStampVessel = VesselItemStamp

        OPTISettings = New clsOPTISettings(ConnectionString)
        OPTITms = New clsOPTITms(ConnectionString)
        ' The import button is enabled from the result of modCom.GetAccessGranted for this dialog
        ' and button name, the access level of the user held by frmZALVINIA.ZALVINIA, and that
        ' form's vessels connection string.
        cbtImportOptimizationResults.Enabled = modCom.GetAccessGranted("dlgOptimizerSelectDraft", "cbtImportOptimizationResults", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
    End Sub
    ''' <summary>
    ''' Reports a control as invalid when the error provider holds text for it. In that case it
    ''' shows the text in a message box, puts focus back on the control and returns True. Otherwise
    ''' it returns False and does nothing.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        ' The Length is converted to Boolean, so any non-empty error text counts as True and an
        ' empty one as False.
        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString(), "",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Sets or clears the "Numeric values only !" error text on the error provider. IsNumeric lets
    ''' "12.5" pass and rejects "" or "abc". The cancel_event argument only chooses which text is
    ''' set.
    ''' </summary>
    Private Sub procValidateTxtNumberDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)
        If Not IsNumeric(myTextBox.Text) Then
            cancel_event = True
        End If
        If (cancel_event) Then
            Me.provErrEntry.SetError(myTextBox, "Numeric values only !")
        Else
            ' Everything is OK. Remove the prompt.
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for a memo field: text of length zero gets the error text. A memo holding only
    ''' spaces has a non-zero length and passes.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If (cancel_event) Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            ' Everything is OK. Remove the prompt.
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Runs when txtTm loses focus and leaves an error mark on it if its text is not numeric;
    ''' funIsInvalidField later reads that mark.
    ''' </summary>
    Private Sub txtTm_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) _
        Handles txtTm.Validating
        Call Me.procValidateTxtNumberDX(txtTm, e.Cancel)
    End Sub

    ''' <summary>
    ''' Moving focus into txtTm and then on to txtTrim makes txtTm lose focus, which raises its
    ''' Validating handler and refreshes its error text before the check below. Without the two
    ''' Focus calls the check would read whatever text was left from the last time the field was
    ''' left.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        Me.txtTm.Focus()
        Me.txtTrim.Focus()
        If funIsInvalidField(txtTm) Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region "------------- Main Toolbar Actions --------------"
    ''' <summary>
    ''' Runs the lookup only when optimization data is present and txtTm holds a number, then fills
    ''' the trim and comments boxes from the Tm table. Each failed check shows its own message and
    ''' changes nothing.
    ''' </summary>
    Private Sub cbtOptimalTrim_Click(sender As Object, e As EventArgs) Handles cbtOptimalTrim.Click
        If OPTISettings.IsEmpty = False Then
            If IsNumeric(txtTm.Text) Then
                If funValidateControls() Then
                    ' The trim from the table is rounded to two decimals before display; for
                    ' example, a trim of 1.237 for the entered Tm is shown as "1.24".
                    txtTrim.Text = Math.Round(OPTITms.FindTrim(CSng(txtTm.Text)), 2).ToString
                    txtComments.Text = OPTITms.FindComments(CSng(txtTm.Text))
                Else
                    XtraMessageBox.Show("Improper Tm value. Numeric values only.", "",
                                        MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            Else
                XtraMessageBox.Show("Improper Tm value. Numeric values only.", "",
                                    MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Else
            XtraMessageBox.Show("Optimization data not found.", "",
                                MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub
    ''' <summary>
    ''' Builds the optimization report for the user's signature, the connection and the vessel item
    ''' stamp, and opens it in the DevExpress ribbon print preview. When no optimization data is
    ''' present, it only shows a message.
    ''' </summary>
    Private Sub cbtOptimizationReport_Click(sender As Object, e As EventArgs) Handles cbtOptimizationReport.Click
        If OPTISettings.IsEmpty = False Then
            Dim OPTIReport As New repOPTIReport(frmZALVINIA.ZALVINIA.User.UserSignature, ConnectionString, ItemStampVessel)
            Dim PrintTool As New ReportPrintTool(OPTIReport, False)
            PrintTool.ShowRibbonPreview()
        Else
            XtraMessageBox.Show("Optimization data not found.", "",
                                MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub
    ''' <summary>
    ''' Imports an optimization result from a GZip-compressed file of length-prefixed strings and
    ''' typed values written by BinaryWriter. It fills fresh in-memory objects, then saves both to
    ''' the database. Cancelling the file dialog or choosing an empty name leaves the current data
    ''' untouched.
    ''' </summary>
    Private Sub cbtImportOptimizationResults_Click(sender As Object, e As EventArgs) Handles cbtImportOptimizationResults.Click
        Dim FileName As String = ""
        ' The file dialog always starts on the user's desktop folder.
        dlgLoadConfiguration.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If (dlgLoadConfiguration.ShowDialog() = DialogResult.OK) Then
            FileName = dlgLoadConfiguration.FileName
            If FileName <> "" Then
                Dim FileStream As System.IO.FileStream = Nothing
                Dim DecompressionStream As System.IO.Compression.GZipStream = Nothing
                Dim BinaryReader As System.IO.BinaryReader = Nothing
                Try
                    ' The in-memory objects are replaced before reading. After a failed import,
                    ' they are loaded again from the vessel database.
                    OPTISettings = New clsOPTISettings
                    OPTITms = New clsOPTITms
                    ' FileMode.Open throws if the file does not exist; the outer Catch then shows
                    ' the import error and reloads the stored data.
                    FileStream = New System.IO.FileStream(FileName, System.IO.FileMode.Open)
                    DecompressionStream = New GZipStream(FileStream, CompressionMode.Decompress)
                    BinaryReader = New System.IO.BinaryReader(DecompressionStream)

                    Dim cParServiceDelimiter As String
                    Dim cParBlock1Delimiter As String
                    Dim cParBlock2Delimiter As String
                    Dim cParBlock3Delimiter As String
                    Dim cParBlock4Delimiter As String
                    Dim cInputParBlock As String
                    Dim cInputParValueBlock As String

                    ' Markers built from two character codes. The three-character marker closes a
                    ' record, the four-character marker ends the data, and a two-character prefix
                    ' marks a section header.
                    cParServiceDelimiter = Chr(135) & Chr(135) & Chr(135)
                    cParBlock1Delimiter = Chr(135) & Chr(135) & Chr(135) & Chr(135)
                    cParBlock2Delimiter = Chr(135) & Chr(135)
                    cParBlock3Delimiter = Chr(135) & Chr(134)
                    cParBlock4Delimiter = Chr(134) & Chr(134)
                    cInputParBlock = ""
                    cInputParValueBlock = ""

                    ' Each pass reads one string from the stream. The fixed upper bound keeps a
                    ' file without an end marker from looping forever.
                    For LoopCounter = 1 To 10000000
                        Try
                            cInputParBlock = BinaryReader.ReadString
                        Catch ex As EndOfStreamException
                            ' Reaching the end of the stream is treated like the
                            ' four-character end marker and stops the loop.
                            cInputParBlock = cParBlock1Delimiter
                        End Try

                        Select Case cInputParBlock
                            Case cParBlock1Delimiter
                                Exit For
                            ' Empty strings between sections are skipped without reading anything
                            ' more.
                            Case ""
                            Case Else
                                ' A string whose first two characters are the section prefix is a
                                ' header, and the rest of it names the section. Any other string
                                ' is ignored and the next pass reads on.
                                If LeftRemainString(cInputParBlock, 2) = cParBlock2Delimiter Then
                                    cInputParValueBlock = LeftTrimString(cInputParBlock, 2)
                                    ' The string after a header is read and its first two
                                    ' characters stripped; the next pass of the loop reads a new
                                    ' string.
                                    cInputParBlock = BinaryReader.ReadString
                                    cInputParBlock = LeftTrimString(cInputParBlock, 2)
                                    Select Case cInputParValueBlock
                                        ' Setup fields must follow in exactly this order as
                                        ' label/value pairs. Each label is compared after its
                                        ' two-character prefix is removed. Each pair sits in its
                                        ' own Try, so a bad value leaves that property as it was
                                        ' and reading goes on with the next pair. A label that
                                        ' does not match leaves its value unread, and the next
                                        ' pair then reads that value as its label.
                                        Case "OPTISetup"
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "ItemStamp" Then
                                                    OPTISettings.ItemStamp = BinaryReader.ReadString
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "DateCreated" Then
                                                    ' CDate parses the stored date text with the current
                                                    ' culture; a failure is swallowed and DateCreated
                                                    ' keeps its previous value.
                                                    OPTISettings.DateCreated = CDate(BinaryReader.ReadString)
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "DateFrom" Then
                                                    OPTISettings.DateFrom = CDate(BinaryReader.ReadString)
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "DateTo" Then
                                                    OPTISettings.DateTo = CDate(BinaryReader.ReadString)
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "MinPassageHours" Then
                                                    OPTISettings.MinPassageHours = BinaryReader.ReadInt32
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "MaxWeatherFactor" Then
                                                    OPTISettings.MaxWeatherFactor = BinaryReader.ReadSingle
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "MinTm" Then
                                                    OPTISettings.MinTm = BinaryReader.ReadSingle
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "DraftToAverage" Then
                                                    OPTISettings.DraftToAverage = BinaryReader.ReadInt32
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "TrimToAverage" Then
                                                    OPTISettings.TrimToAverage = BinaryReader.ReadInt32
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "IsTimetable" Then
                                                    OPTISettings.IsTimetable = BinaryReader.ReadBoolean
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "SinglePassages" Then
                                                    OPTISettings.SinglePassages = BinaryReader.ReadInt32
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "AveragedPassages" Then
                                                    OPTISettings.AveragedPassages = BinaryReader.ReadInt32
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "Vessels" Then
                                                    OPTISettings.Vessels = BinaryReader.ReadString
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "Comments" Then
                                                    OPTISettings.Comments = BinaryReader.ReadString
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            ' The string that closes the setup record is read and
                                            ' ignored, whatever it holds.
                                            Select Case BinaryReader.ReadString
                                                Case cParServiceDelimiter
                                                Case Else
                                            End Select
                                        ' Each OPTIData section becomes one new Tm row, read in
                                        ' this fixed field order with the same label/value pattern
                                        ' as the setup section.
                                        Case "OPTIData"
                                            Dim OPTITm As New clsOPTITm
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "ItemStamp" Then
                                                    OPTITm.ItemStamp = BinaryReader.ReadString
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "TmIntegrated" Then
                                                    OPTITm.TmIntegrated = BinaryReader.ReadSingle
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "TmRangeFrom" Then
                                                    OPTITm.TmRangeFrom = BinaryReader.ReadSingle
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "TmRangeTo" Then
                                                    OPTITm.TmRangeTo = BinaryReader.ReadSingle
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "TmRangeDescription" Then
                                                    OPTITm.TmRangeDescription = BinaryReader.ReadString
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "Trim" Then
                                                    OPTITm.Trim = BinaryReader.ReadSingle
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If LeftTrimString(BinaryReader.ReadString, 2) = "Comments" Then
                                                    OPTITm.Comments = BinaryReader.ReadString
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            ' The row is added to the table only when its closing
                                            ' string is the three-character marker. A row that
                                            ' ends any other way is dropped, while rows read
                                            ' before it are kept.
                                            Select Case BinaryReader.ReadString
                                                Case cParServiceDelimiter
                                                    OPTITms.OPTITms.Add(OPTITm)
                                                Case Else
                                            End Select
                                        ' Sections with any other name are skipped after their
                                        ' header and the string that follows it.
                                        Case Else
                                    End Select
                                End If
                        End Select
                    Next
                    ' Closing the BinaryReader also closes the GZip stream and the file beneath
                    ' it. This happens before the database writes, so the file is released even if
                    ' saving fails.
                    BinaryReader.Close()
                    ' Both objects are saved to the database. The import counts as done only when
                    ' the two UpdateNew return values add up to 2.
                    If OPTISettings.UpdateNew(ConnectionString, True) + OPTITms.UpdateNew(ConnectionString) = 2 Then
                        XtraMessageBox.Show("Optimization data imported.", "",
                                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Else
                        XtraMessageBox.Show("Optimization data NOT imported.", "",
                                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        ' The database holds the earlier data, so reloading it puts the form back
                        ' in step with what is stored.
                        OPTISettings = New clsOPTISettings(ConnectionString)
                        OPTITms = New clsOPTITms(ConnectionString)
                    End If
                Catch exception As Exception
                    ' Any exception from opening, decompressing or reading the file lands here.
                    ' The streams are closed from the outermost down, skipping any that were never
                    ' created, before the stored data is reloaded.
                    If BinaryReader IsNot Nothing Then BinaryReader.Close()
                    If DecompressionStream IsNot Nothing Then DecompressionStream.Close()
                    If FileStream IsNot Nothing Then FileStream.Close()
                    XtraMessageBox.Show("Optimization data import error.", "",
                                        MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    OPTISettings = New clsOPTISettings(ConnectionString)
                    OPTITms = New clsOPTITms(ConnectionString)
                End Try
            End If
        End If
    End Sub
    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub

#End Region

#Region "------------- Other Toolbar Actions --------------"
    ''' <summary>
    ''' Drops the first OmitLeftCharsNumber characters. With 2, "xxMinTm" gives "MinTm", a
    ''' two-character string gives "", and a one-character string gives "Err". The import strips
    ''' label prefixes with it, so a label that is too short compares as "Err" and matches no field
    ''' name.
    ''' </summary>
    Private Function LeftTrimString(ByVal StringToTrim As String, ByVal OmitLeftCharsNumber As Integer) As String
        Dim StringToTrimLength As Integer = StringToTrim.Length
        If StringToTrimLength > OmitLeftCharsNumber Then
            LeftTrimString = StringToTrim.Substring(OmitLeftCharsNumber, StringToTrim.Length - OmitLeftCharsNumber)
        ElseIf StringToTrimLength = OmitLeftCharsNumber Then
            LeftTrimString = ""
        ElseIf StringToTrimLength < OmitLeftCharsNumber Then
            LeftTrimString = "Err"
        End If
    End Function
    ''' <summary>
    ''' Mirror of LeftTrimString from the right end. With 2, "MinTmxx" gives "MinTm", a
    ''' two-character string gives "", and a shorter string gives "Err".
    ''' </summary>
    Private Function RightTrimString(ByVal StringToTrim As String, ByVal OmitRightCharsNumber As Integer) As String
        Dim StringToTrimLength As Integer = StringToTrim.Length
        If StringToTrimLength > OmitRightCharsNumber Then
            RightTrimString = StringToTrim.Substring(0, StringToTrim.Length - OmitRightCharsNumber)
        ElseIf StringToTrimLength = OmitRightCharsNumber Then
            RightTrimString = ""
        ElseIf StringToTrimLength < OmitRightCharsNumber Then
            RightTrimString = "Err"
        End If
    End Function
    ''' <summary>
    ''' Returns the first RemainLeftCharsNumber characters, or the whole string when it is not
    ''' longer. With 2, "xxOPTIData" gives "xx", and a one-character string comes back unchanged, so
    ''' it never equals the two-character section prefix.
    ''' </summary>
    Private Function LeftRemainString(ByVal StringToTrim As String, ByVal RemainLeftCharsNumber As Integer) As String
        Dim StringToTrimLength As Integer = StringToTrim.Length
        If StringToTrimLength > RemainLeftCharsNumber Then
            LeftRemainString = StringToTrim.Substring(0, RemainLeftCharsNumber)
        ElseIf StringToTrimLength <= RemainLeftCharsNumber Then
            LeftRemainString = StringToTrim
        End If
    End Function

#End Region

#Region "------------- Dialog default settings --------------"
    ''' <summary>
    ''' Fixes the border style and, on screens not at 96 DPI, scales the form font and each listed
    ''' control's font by 100 divided by the horizontal DPI.
    ''' </summary>
    Private Sub dlgOptimizerSelectDraft_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim g As Graphics = Me.CreateGraphics()
        If g.DpiX = 96 Then 'it here because other resolutions don't work with .net form units
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            ' The factor uses 100 rather than 96. At 120 DPI a 10-point font becomes 10 * 100 /
            ' 120, about 8.33 points. Controls not listed here keep the size they get from the
            ' form font.
            Font = New Font(Font.FontFamily, Font.Size * 100 / g.DpiX)
            cbtClose.Font = New Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / g.DpiX)
            cbtImportOptimizationResults.Font = New Font(cbtImportOptimizationResults.Font.FontFamily, cbtImportOptimizationResults.Font.Size * 100 / g.DpiX)
            cbtOptimalTrim.Font = New Font(cbtOptimalTrim.Font.FontFamily, cbtOptimalTrim.Font.Size * 100 / g.DpiX)
            cbtOptimizationReport.Font = New Font(cbtOptimizationReport.Font.FontFamily, cbtOptimizationReport.Font.Size * 100 / g.DpiX)
            txtTm.Font = New Font(txtTm.Font.FontFamily, txtTm.Font.Size * 100 / g.DpiX)
            txtTrim.Font = New Font(txtTrim.Font.FontFamily, txtTrim.Font.Size * 100 / g.DpiX)
            txtComments.Font = New Font(txtComments.Font.FontFamily, txtComments.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        ' The Graphics object from CreateGraphics is disposed here, since it is only needed to
        ' read the DPI.
        g.Dispose()
    End Sub

#End Region

End Class
