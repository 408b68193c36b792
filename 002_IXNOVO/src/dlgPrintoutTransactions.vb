' Collects the filters for a log-transactions printout, checks them, builds a
' clsMALogTransactionsReport and then opens dlgPrintHeaderFooter. The filter is either one
' component number (optionally with subcomponents) or a range of part numbers, plus a date range
' and either all users or only checked users. On Load the fonts are rescaled for non-96 DPI
' screens, then three SQL queries on the vessel database fill the part-number combos, the date
' edits and the user checklist. The ordered part list kept at Load is what OK uses to expand a
' from/to pair into explicit part numbers. The report and the chosen options are left in public
' fields.
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Collections
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraReports.Wizards
Imports DevExpress.XtraRichEdit

''' <summary>
''' Must be constructed with a vessel, because its connection strings, language and ItemStamp are
''' used from load through closing.
''' </summary>
Public Class dlgPrintoutTransactions

    ''' <summary>
    ''' Set False in the constructor and later given the result of the frame manager's "Close" call
    ''' in FormClosed.
    ''' </summary>
    Private flagCanClose As Boolean = False
    ''' <summary>
    ''' True from construction until the end of Load, covering the time when controls are being
    ''' filled from the database.
    ''' </summary>
    Private flagLoadingData As Boolean = False

    ''' <summary>
    ''' Set on each successful OK: True when the report was built for a single component, False when
    ''' it was built for a part-number range.
    ''' </summary>
    Public PartsForComponent As Boolean = False
    ''' <summary>
    ''' Set from the printout type text on OK; if the text matches neither known option, it keeps
    ''' its previous value.
    ''' </summary>
    Public DetailedPrintout As Boolean = False

    ''' <summary>
    ''' RTF header and footer passed to dlgPrintHeaderFooter; both start empty.
    ''' </summary>
    Public strRtfHeader As String = ""
    Public strRtfFooter As String = ""

    ''' <summary>
    ''' Stays Nothing until OK passes validation; each later OK replaces it with a new report
    ''' object.
    ''' </summary>
    Public TransactionReportList As clsMALogTransactionsReport
    ''' <summary>
    ''' Cleared on every OK and refilled only with checked user names, so it stays empty when all
    ''' users are chosen.
    ''' </summary>
    Public UsersArrayList As New ArrayList

    ''' <summary>
    ''' Every non-null part number in query order (owner, then tree number); positions in this list
    ''' define what a from/to range covers. It is filled once at Load.
    ''' </summary>
    Dim PartsAllNumbersArrayList As New ArrayList
    ''' <summary>
    ''' Part numbers between the chosen from and to positions, rebuilt on each OK; empty in
    ''' component mode.
    ''' </summary>
    Public PartsNumbersArrayList As New ArrayList
    ''' <summary>
    ''' Supplies the database and vessels connection strings, the DB language and the ItemStamp used
    ''' to key this frame.
    ''' </summary>
    Public Vessel As clsVessel


#Region "- Subs & functions for form management -"
    '#########################################################################################################
    Public Sub New(relVessel As clsVessel)
        ' Overload constructor for form library
        '#########################################################################################################
        flagLoadingData = True

        'This call is required by the Windows Form Designer.
        InitializeComponent() : provErrEntry.SetError(dtpDateFrom, "")

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        ' Vessel must be assigned before the language switch below reads its status.
        Vessel = relVessel

        ' The DB language sets the spell checker culture; any language other than Polish or
        ' English leaves the culture as the designer set it.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim cultureInfo As CultureInfo
                cultureInfo = New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = cultureInfo
            Case "English"
                Dim cultureInfo As CultureInfo
                cultureInfo = New CultureInfo("en-US")
                SpellCheckerPOL.Culture = cultureInfo
        End Select
    End Sub

    '#########################################################################################################
    Private Sub dlgPrintoutTransactions_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Form deactiveted
        '#########################################################################################################
        frmZALVINIA.Refresh()
    End Sub

    '#########################################################################################################
    Private Sub dlgPrintoutTransactions_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Form unloaded by closing
        '#########################################################################################################
        SaveFormSize(Me, Nothing)
        ' The frame is registered under "TRREDLG" plus the vessel's ItemStamp, so this call
        ' releases the entry for this vessel's dialog; the size is saved first.
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "TRREDLG" + Vessel.ItemStamp, 1, "View")
    End Sub

    '#########################################################################################################
    Private Sub dlgPrintoutTransactions_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Form loaded by classical way
        '#########################################################################################################
        Dim grp As Graphics = Me.CreateGraphics()

        ' At the standard 96 DPI the designer fonts are kept and only the border style is fixed.
        If grp.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Otherwise each font size is multiplied by 100/DPI; for example, at 120 DPI a 10 pt
            ' font becomes 10*100/120 ≈ 8.33 pt.
            Me.Font = New Font(Me.Font.FontFamily, CSng(Me.Font.Size * (100.0F) / grp.DpiX))
            ' The header label is rebuilt with FontStyle.Bold because the new Font takes only
            ' family and size.
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, CSng(Me.lblHeader.Font.Size * (100.0F) / grp.DpiX), FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, CSng(Me.cbtOK.Font.Size * (100.0F) / grp.DpiX))
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, CSng(Me.cbtCancel.Font.Size * (100.0F) / grp.DpiX))
            Me.txtlblComponentNumber.Font = New Font(Me.txtlblComponentNumber.Font.FontFamily, CSng(Me.txtlblComponentNumber.Font.Size * (100.0F) / grp.DpiX))
            Me.dtpDateFrom.Font = New Font(Me.dtpDateFrom.Font.FontFamily, CSng(Me.dtpDateFrom.Font.Size * (100.0F) / grp.DpiX))
            Me.dtpDateTo.Font = New Font(Me.dtpDateTo.Font.FontFamily, CSng(Me.dtpDateTo.Font.Size * (100.0F) / grp.DpiX))
            Me.cmbNumberFrom.Font = New Font(Me.cmbNumberFrom.Font.FontFamily, CSng(Me.cmbNumberFrom.Font.Size * (100.0F) / grp.DpiX))
            Me.cmbNumberTo.Font = New Font(Me.cmbNumberTo.Font.FontFamily, CSng(Me.cmbNumberTo.Font.Size * (100.0F) / grp.DpiX))
            Me.cmbPrintoutType.Font = New Font(Me.cmbPrintoutType.Font.FontFamily, CSng(Me.cmbPrintoutType.Font.Size * (100.0F) / grp.DpiX))
            Me.cmbchkUsers.Font = New Font(Me.cmbchkUsers.Font.FontFamily, CSng(Me.cmbchkUsers.Font.Size * (100.0F) / grp.DpiX))
            Me.rbtgroupFilter.Font = New Font(Me.rbtgroupFilter.Font.FontFamily, CSng(Me.rbtgroupFilter.Font.Size * (100.0F) / grp.DpiX))
            Me.rbtgroupUsers.Font = New Font(Me.rbtgroupUsers.Font.FontFamily, CSng(Me.rbtgroupUsers.Font.Size * (100.0F) / grp.DpiX))
            Me.chkWithSubcomponents.Font = New Font(Me.chkWithSubcomponents.Font.FontFamily, CSng(Me.chkWithSubcomponents.Font.Size * (100.0F) / grp.DpiX))

            ' Both branches end with a fixed dialog border, so the user cannot resize the form.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object was needed only to read DpiX, so it is released here.
        grp.Dispose()
        ' The stored form size is restored after the fonts change.
        GetFormSize(Me, True)
        ' Part numbers are loaded before the dates and users; flagLoadingData is cleared only
        ' after all three queries have run.
        procGetCmbPartNumbers()
        procGetDates()
        procGetCmbUsers()
        flagLoadingData = False
    End Sub

    '#########################################################################################################
    Private Sub procGetCmbPartNumbers()
        ' Fill serialNumber combo box
        '#########################################################################################################

        If Vessel.DatabaseConnectionString <> "" Then
            ' Runs only when the vessel has a connection string; otherwise both combos and the
            ' part list stay empty.
            Dim sqlConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

            ' Only parts that are not deleted are loaded; ordering by owner and then tree number
            ' fixes the positions that ranges are taken over.
            Dim sqlSelect As String = "SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_IsDeleted='False' AND MAC_IsPart='True' ORDER BY MAC_ComponentNumberOwner ASC, MAC_ComponentTreeNumber ASC"

            Dim sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand With {
                .Connection = sqlConnection,
                .CommandText = sqlSelect
            }

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                ' Both combos are cleared, but PartsAllNumbersArrayList is not, so this loader
                ' relies on being called once per form.
                Me.cmbNumberFrom.Properties.Items.Clear()
                Me.cmbNumberTo.Properties.Items.Clear()
                While sqlReader.Read
                    ' Null numbers are skipped, so the list and the combos hold the same items in
                    ' the same order.
                    If sqlReader("MAC_ComponentNumber") IsNot DBNull.Value Then
                        PartsAllNumbersArrayList.Add(sqlReader("MAC_ComponentNumber").ToString)
                    End If
                End While

                ' The items are added after the read loop finishes; if the read throws, the combos
                ' stay empty even when some numbers have already been added to the list.
                Me.cmbNumberFrom.Properties.Items.AddRange(PartsAllNumbersArrayList)
                Me.cmbNumberTo.Properties.Items.AddRange(PartsAllNumbersArrayList)

                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                ' Any failure closes the connection and shows the exception text, and loading
                ' continues with the remaining queries.
                sqlConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub


    '#########################################################################################################
    Private Sub procGetCmbUsers()
        ' Fill serialNumber combo box
        '#########################################################################################################

        If Vessel.DatabaseConnectionString <> "" Then
            Dim sqlConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

            ' DISTINCT with ORDER BY gives each logged user name once, sorted, as a checkable
            ' item.
            Dim sqlSelect As String = "SELECT DISTINCT MAT_LogUserName FROM MALogTransactions ORDER BY MAT_LogUserName ASC"

            Dim sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand With {
                .Connection = sqlConnection,
                .CommandText = sqlSelect
            }

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                Me.cmbchkUsers.Properties.Items.Clear()
                While sqlReader.Read
                    If sqlReader("MAT_LogUserName") IsNot DBNull.Value Then
                        ' Null user names are skipped; every item starts unchecked.
                        Me.cmbchkUsers.Properties.Items.Add(sqlReader("MAT_LogUserName").ToString)
                    End If
                End While

                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                sqlConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    '#########################################################################################################
    Private Sub procGetDates()
        ' Fill serialNumber combo box
        '#########################################################################################################

        If Vessel.DatabaseConnectionString <> "" Then
            Dim sqlConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

            ' Aggregates return a single row; on an empty table both values are NULL, and the date
            ' edits keep their designer values.
            Dim sqlSelect As String = "SELECT MIN (MAT_DateTime) as MinDate, MAX (MAT_DateTime) as MaxDate FROM MALogTransactions"

            Dim sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand With {
                .Connection = sqlConnection,
                .CommandText = sqlSelect
            }

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                Me.cmbchkUsers.Properties.Items.Clear()
                While sqlReader.Read
                    If sqlReader("MinDate") IsNot DBNull.Value Then
                        ' The date range defaults to the whole logged period, from the earliest
                        ' transaction to the latest.
                        Me.dtpDateFrom.EditValue = CDate(sqlReader("MinDate"))
                    End If
                    If sqlReader("MaxDate") IsNot DBNull.Value Then
                        Me.dtpDateTo.EditValue = CDate(sqlReader("MaxDate"))
                    End If
                End While

                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                sqlConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    '#########################################################################################################
    Public Function funIsInvalidField(ValidatedControl As Control) As Boolean
        ' Checks serialNumber fields error state, and sets focus it control, if it has error state
        ' Returns true, if field has error
        ' Created 26.10.09
        '#########################################################################################################

        If provErrEntry.GetError(ValidatedControl).Length = 0 Then
            ' A field passes only when the error provider holds no text for it, and that text is
            ' set by the Validating handlers.
            funIsInvalidField = False
        Else
            ' The stored error text is appended to the message, and focus moves to the failing
            ' control so the user can correct it.
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
        End If
    End Function

    '#########################################################################################################
    Private Sub procValidateTxtNoEmptyDX(myTextBox As TextEdit, cancel_event As Boolean)
        '#########################################################################################################
        If myTextBox.Text.Length = 0 Then
            ' Empty text forces the error state whatever value was passed in.
            cancel_event = True
        End If
        If cancel_event Then
            ' This text is what funIsInvalidField later finds and reports.
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            ' Clearing the text with an empty string lets funIsInvalidField pass the control.
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    '#########################################################################################################
    Private Sub procValidateCmbNoEmptyDX(myCmbBox As ComboBoxEdit, cancel_event As Boolean)
        '#########################################################################################################
        If myCmbBox.Text.Length = 0 Then
            ' Same rule as for text edits, applied to a combo's typed or selected text.
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmbBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmbBox, "")
        End If
    End Sub

    '#########################################################################################################
    Private Function funValidateControls() As Boolean
        ' Validates controls data
        ' Created: 27.05.09
        '#########################################################################################################

        If rbtgroupFilter.SelectedIndex = 0 Then
            ' Moving focus to the help button first makes whichever control held focus run its
            ' Validating handler, so the error provider is current before it is read; focus then
            ' goes to the field being checked.
            btnHelp.Focus() : txtlblComponentNumber.Focus()

            ' The empty-field check runs before the database lookup, so an empty number is never
            ' looked up.
            If funIsInvalidField(txtlblComponentNumber) Then Return False

            Dim TempMAComponentList As New clsMAComponentList()

            ' The number must exist as a component in the vessel database, not just be non-empty.
            If Not TempMAComponentList.IsComponentNumber(txtlblComponentNumber.Text, Vessel.DatabaseConnectionString) Then
                XtraMessageBox.Show("Component number not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Else
            btnHelp.Focus() : cmbNumberFrom.Focus()

            ' In range mode both ends are checked in turn, and the first failure stops validation
            ' with its own message.
            If funIsInvalidField(cmbNumberFrom) Then Return False

            Dim TempMAComponentList As New clsMAComponentList()

            ' From and To are checked with IsPartNumber, so each end must be a part and not just
            ' any component.
            If TempMAComponentList.IsPartNumber(cmbNumberFrom.Text, Vessel.DatabaseConnectionString) = False Then
                XtraMessageBox.Show("Part number from not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            btnHelp.Focus() : cmbNumberTo.Focus()

            If funIsInvalidField(cmbNumberTo) Then Return False

            Dim TempMAComponentList1 As New clsMAComponentList()

            If TempMAComponentList1.IsPartNumber(cmbNumberTo.Text, Vessel.DatabaseConnectionString) = False Then
                XtraMessageBox.Show("Part number to not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        End If

        ' Index 1 means the user chose specific users, so at least one item must be checked; index
        ' 0 needs no check.
        If rbtgroupUsers.SelectedIndex = 1 Then
            Dim ANYSelected As Boolean = False
            For i As Integer = 0 To (cmbchkUsers.Properties.Items.Count - 1)
                If Me.cmbchkUsers.Properties.Items(i).CheckState = CheckState.Checked Then
                    ANYSelected = True
                End If
            Next
            If ANYSelected = False Then
                XtraMessageBox.Show("User not selected !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If

        ' Reached only when every applicable check has passed.
        Return True

    End Function

    '#########################################################################################################
    Private Sub txtlblComponentNumber_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtlblComponentNumber.Validating
        ' Cancels focus if no data entered (Default = false)
        '#########################################################################################################
        If rbtgroupFilter.SelectedIndex = 0 Then
            ' The component field is required only while the component filter (index 0) is active.
            procValidateTxtNoEmptyDX(txtlblComponentNumber, e.Cancel)
        End If
    End Sub
    Private Sub cmbNumberFrom_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbNumberFrom.Validating
        ' Cancels focus if no data entered (Default = false)
        '#########################################################################################################
        If rbtgroupFilter.SelectedIndex = 1 Then
            ' The from and to combos are required only in part-range mode (index 1).
            procValidateCmbNoEmptyDX(cmbNumberFrom, e.Cancel)
        End If
    End Sub

    Private Sub cmbNumberTo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbNumberTo.Validating
        ' Cancels focus if no data entered (Default = false)
        '#########################################################################################################
        If rbtgroupFilter.SelectedIndex = 1 Then
            procValidateCmbNoEmptyDX(cmbNumberTo, e.Cancel)
        End If
    End Sub

    '#########################################################################################################
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Explains functions of controls
        ' Created: 26.07.08
        '#########################################################################################################
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            ' In browser mode the help page is opened directly through the shell: the online
            ' setting builds a web address from the configured directory and the local setting
            ' uses the local directory path.
            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            ' The help language picks the English or the Polish page; any other
                            ' language opens nothing.
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/12100_PrintTransactions.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/12100_PrintTransactionsPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "12100_PrintTransactions.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "12100_PrintTransactionsPOL.html")
                        End Select
                End Select

            Case "Help viewer"
                ' The frame manager limits how many windows are open; when it refuses, no help
                ' form is created and a message is shown instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim newFrmHelp As New frmHelp
                    newFrmHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    newFrmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' If the help location is set to on-line but there is no internet
                            ' connection, the viewer falls back to the local server copy.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                newFrmHelp.HelpFilesLocation = "Local server"
                            Else
                                newFrmHelp.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    newFrmHelp.HelpFile = "12100_PrintTransactions.html"
                                Case "Polish"
                                    newFrmHelp.HelpFile = "12100_PrintTransactionsPOL.html"
                            End Select
                        Case "Local server"
                            newFrmHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    newFrmHelp.HelpFile = "12100_PrintTransactions.html"
                                Case "Polish"
                                    newFrmHelp.HelpFile = "12100_PrintTransactionsPOL.html"
                            End Select
                    End Select

                    ' The help window is shown modeless, so this dialog stays usable.
                    newFrmHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
        End Select
    End Sub
#End Region

    '#########################################################################################################
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' Close form
        ' Created: 13.05.09
        '#########################################################################################################

        Me.Close()

    End Sub

    '#########################################################################################################
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' Print
        '#########################################################################################################
        Dim myCursor As Cursor = Cursor.Current 'save cursor
        ' -1 marks "not found"; the range is built only when both ends are located.
        Dim partNumberFromPosition As Integer = -1
        Dim partNumberToPosition As Integer = -1

        ' Nothing is cleared or built unless validation passes, so the public results of the last
        ' good OK remain in place.
        If funValidateControls() = True Then
            ' Both lists are cleared first, so results from an earlier OK never carry over.
            UsersArrayList.Clear()
            PartsNumbersArrayList.Clear()

            If Me.rbtgroupFilter.SelectedIndex <> 0 Then
                ' The forward search takes the first position that matches the From text.
                For i As Integer = 0 To (PartsAllNumbersArrayList.Count - 1)
                    If PartsAllNumbersArrayList(i).ToString = Me.cmbNumberFrom.Text Then
                        partNumberFromPosition = i
                        Exit For
                    End If
                Next

                ' The backward search takes the last position that matches the To text, so a
                ' number listed twice gives the widest range.
                For i As Integer = PartsAllNumbersArrayList.Count - 1 To 0 Step -1
                    If PartsAllNumbersArrayList(i).ToString = Me.cmbNumberTo.Text Then
                        partNumberToPosition = i
                        Exit For
                    End If
                Next

                ' Both positions must be found; if either is missing, PartsNumbersArrayList stays
                ' empty.
                If partNumberFromPosition <> -1 And partNumberToPosition <> -1 Then
                    'add part numbers to arraylist
                    If partNumberFromPosition >= partNumberToPosition Then
                        ' Covers From at or after To, walking down; for example, From at 5 and To
                        ' at 2 adds positions 5, 4, 3 and 2 in that order.
                        For i As Integer = partNumberFromPosition To partNumberToPosition Step -1
                            PartsNumbersArrayList.Add(PartsAllNumbersArrayList(i).ToString)
                        Next
                    Else
                        ' Covers From before To; for example, From at 1 and To at 3 adds positions
                        ' 1, 2 and 3.
                        For i As Integer = partNumberFromPosition To partNumberToPosition
                            PartsNumbersArrayList.Add(PartsAllNumbersArrayList(i).ToString)
                        Next
                    End If
                End If

            End If


            ' Only checked users are collected; with "all users" the list stays empty and is
            ' passed empty.
            If Me.rbtgroupUsers.SelectedIndex = 1 Then
                For i As Integer = 0 To (cmbchkUsers.Properties.Items.Count - 1)
                    If Me.cmbchkUsers.Properties.Items(i).CheckState = CheckState.Checked Then
                        UsersArrayList.Add(Me.cmbchkUsers.Properties.Items(i).ToString)
                    End If
                Next
            End If

            ' _Users points to the same list object as UsersArrayList, not a copy.
            Dim _Users As ArrayList = UsersArrayList

            If Me.rbtgroupFilter.SelectedIndex = 0 Then
                PartsForComponent = True
                ' Component mode passes True, the subcomponents flag and the component number; the
                ' parts list is empty here because the range step was skipped. Both dates are
                ' passed with the time part removed.
                TransactionReportList = New clsMALogTransactionsReport(True, Me.chkWithSubcomponents.Checked, Me.txtlblComponentNumber.Text, PartsNumbersArrayList, _Users, Me.dtpDateFrom.DateTime.Date, Me.dtpDateTo.DateTime.Date, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            Else
                PartsForComponent = False
                ' Range mode passes False for both flags and an empty component number, so the
                ' report is driven by the expanded parts list.
                TransactionReportList = New clsMALogTransactionsReport(False, False, "", PartsNumbersArrayList, _Users, Me.dtpDateFrom.DateTime.Date, Me.dtpDateTo.DateTime.Date, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            End If

            ' Matching is on the exact display text of the printout type.
            Select Case Me.cmbPrintoutType.Text
                Case "Summary printout (with transaction summary for part)"
                    Me.DetailedPrintout = False
                Case "Detailed printout (with transactions statement for part)"
                    Me.DetailedPrintout = True
            End Select

            ' The wait cursor covers only the construction of the header/footer dialog and is
            ' restored before that dialog is shown.
            Cursor.Current = Cursors.WaitCursor
            Dim frmHeaderFooter As dlgPrintHeaderFooter
            frmHeaderFooter = New dlgPrintHeaderFooter("LogTransactionsReport", Me.strRtfHeader, Me.strRtfFooter, Vessel.VesselStatus.DBLanguage)
            Cursor.Current = myCursor
            ' The header/footer dialog is shown modeless with this form as owner, so this form
            ' stays open while it is in use.
            frmHeaderFooter.Show(Me)

        End If

    End Sub

    ''' <summary>
    ''' Switching filter mode clears the inputs of the mode being left and their error texts, so an
    ''' old error cannot block OK, and enables only the panel that matches the mode.
    ''' </summary>
    Private Sub rbtgroupFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupFilter.SelectedIndexChanged
        Select Case Me.rbtgroupFilter.SelectedIndex
            Case 0
                Me.cmbNumberFrom.Text = ""
                Me.cmbNumberTo.Text = ""
                provErrEntry.SetError(Me.cmbNumberFrom, "")
                provErrEntry.SetError(Me.cmbNumberTo, "")
                Me.panPartsListForNumbers.Enabled = False
                Me.panPartsListForComponents.Enabled = True
            Case 1
                Me.txtlblComponentNumber.Text = ""
                provErrEntry.SetError(Me.txtlblComponentNumber, "")
                Me.panPartsListForNumbers.Enabled = True
                Me.panPartsListForComponents.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' "All users" (index 0) unchecks every user and disables the list, so no hidden selection
    ''' remains; index 1 enables the list again.
    ''' </summary>
    Private Sub rbtgroupUsers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupUsers.SelectedIndexChanged
        Select Case Me.rbtgroupUsers.SelectedIndex
            Case 0
                For i As Integer = 0 To (cmbchkUsers.Properties.Items.Count - 1)
                    Me.cmbchkUsers.Properties.Items(i).CheckState = CheckState.Unchecked
                Next
                Me.cmbchkUsers.Enabled = False
            Case 1
                Me.cmbchkUsers.Enabled = True
        End Select
    End Sub
End Class
