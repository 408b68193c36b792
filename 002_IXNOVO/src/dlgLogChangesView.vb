' Shows the LogChanges rows whose ElementNumber starts with DRNumber in the dbgLogChanges grid and
' lets the user narrow them by date range, user position, user name and description text.
' procRefreshData loads every matching row, fills the position and user combo lists, and records
' the oldest and newest log times in datInitialDateTime and datFinalDateTime. procFilterBy builds
' a query from optional clauses and refills the same grid. The date pickers are bounded by those
' recorded times, and the combo and description filters reuse them as the date range. The data
' loads on Shown, after Load has scaled fonts for the screen DPI; the Help button opens a help
' page in the configured viewer.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class dlgLogChangesView

#Region "Declarations"
    ''' <summary>
    ''' Must be set before the form is shown: both loaders exit without touching the grid when it is
    ''' empty.
    ''' </summary>
    Public ConnectionString As String
    ''' <summary>
    ''' Used as a prefix pattern: both queries append a percent sign, so every ElementNumber that
    ''' begins with this value matches.
    ''' </summary>
    Public DRNumber As String
    ''' <summary>
    ''' Holds the oldest LogDateTime found by the last refresh; before any refresh, or when no row
    ''' has a date, it keeps its previous value, starting at the construction time.
    ''' </summary>
    Private datInitialDateTime As Date = Date.Now
    ''' <summary>
    ''' Holds the newest LogDateTime found by the last refresh; procRefreshData sorts newest first,
    ''' so it is taken from the first dated row.
    ''' </summary>
    Private datFinalDateTime As Date = Date.Now

#End Region

#Region "Procedures"
    'procedure executes filtering
    Private Sub procFilterBy(InitialDate As Date, FinalDate As Date, UserPosition As String, UserSignature As String, ElementDescription As String)
        ' Each optional clause starts empty and is appended only when its filter is active, so the
        ' final SQL holds just the conditions in use.
        Dim StrSqlChanges As String
        Dim StrSqlDateTime As String = ""
        Dim StrSqlUserPosition As String = ""
        Dim StrSqlUserSignature As String = ""
        Dim StrSqlElementDescription As String = ""

        ' The DRNumber prefix condition always applies; the other clauses are ANDed after it.
        StrSqlChanges = "SELECT * FROM LogChanges WHERE ElementNumber LIKE @DRNumber"

        If ConnectionString = "" Then Exit Sub
        Dim mySqlConnectionChanges As New SqlConnection(ConnectionString)

        ' The literal "All positions" means no position filter; it must match the first item
        ' procRefreshData puts in cmbPositions.
        Select Case UserPosition
            Case "All positions"
                StrSqlUserPosition = ""
            Case Else
                StrSqlUserPosition = " AND LogUserPosition=@UserPosition"
        End Select

        ' The literal "All users" means no user filter, matching the first item in cmbUsers.
        Select Case UserSignature
            Case "All users"
                StrSqlUserSignature = ""
            Case Else
                StrSqlUserSignature = " AND LogUserName=@UserSignature"
        End Select

        ' An empty description adds no clause; any other text becomes a substring match through
        ' the percent signs added at the parameter.
        Select Case ElementDescription
            Case ""
                StrSqlElementDescription = ""
            Case Else
                StrSqlElementDescription = " AND ElementDescription LIKE @ElementDescription"
        End Select

        ' The sign of the difference between the two binary encodings decides which date is the
        ' lower bound, so a reversed range still returns rows, only in ascending order.
        Select Case FinalDate.ToBinary - InitialDate.ToBinary
            Case Is >= 0
                ' Normal order: the start is cut to midnight and the end moves to the next
                ' midnight, so the whole end day is included. For example, day 5 at 14:30 to day 7
                ' at 09:00 becomes day 5 at 00:00 to day 8 at 00:00, and BETWEEN also admits a row
                ' stamped exactly day 8 at 00:00.
                InitialDate = InitialDate.Add(-InitialDate.TimeOfDay)
                FinalDate = FinalDate.AddDays(1)
                FinalDate = FinalDate.Add(-FinalDate.TimeOfDay)
                ' ORDER BY is put in the date clause, which is appended last, so it ends the
                ' statement after every WHERE condition.
                StrSqlDateTime = " AND LogDateTime BETWEEN @InitialDate AND @FinalDate ORDER BY LogDateTime DESC"
            Case Is < 0
                ' Reversed order: InitialDate is the later day, so it moves to its next midnight
                ' and FinalDate is cut to its own midnight. For example, day 7 at 09:00 with day 5
                ' at 14:30 gives BETWEEN day 5 at 00:00 AND day 8 at 00:00.
                InitialDate = InitialDate.AddDays(1)
                InitialDate = InitialDate.Add(-InitialDate.TimeOfDay)
                FinalDate = FinalDate.Add(-FinalDate.TimeOfDay)
                StrSqlDateTime = " AND LogDateTime BETWEEN @FinalDate AND @InitialDate ORDER BY LogDateTime ASC"
        End Select

        StrSqlChanges = StrSqlChanges & StrSqlUserPosition & StrSqlUserSignature & StrSqlElementDescription & StrSqlDateTime

        Dim mySqlCommandChanges As New SqlCommand(StrSqlChanges, mySqlConnectionChanges)
        ' All six parameters are added every time, including those whose clause was left out of
        ' the SQL text.
        mySqlCommandChanges.Parameters.AddWithValue("@DRNumber", DRNumber & "%")
        mySqlCommandChanges.Parameters.AddWithValue("@UserSignature", UserSignature)
        mySqlCommandChanges.Parameters.AddWithValue("@UserPosition", UserPosition)
        mySqlCommandChanges.Parameters.AddWithValue("@ElementDescription", "%" & ElementDescription & "%")
        mySqlCommandChanges.Parameters.AddWithValue("@InitialDate", InitialDate)
        mySqlCommandChanges.Parameters.AddWithValue("@FinalDate", FinalDate)

        Try
            mySqlConnectionChanges.Open()

            Dim mySqlDataReaderChanges As SqlDataReader = mySqlCommandChanges.ExecuteReader()

            ' The grid is cleared only after the query has run, so a failed connection or query
            ' leaves the previous rows on screen.
            dbgLogChanges.Rows.Clear()

            While mySqlDataReaderChanges.Read()
                With dbgLogChanges
                    Dim indextoadd As Integer = dbgLogChanges.Rows.Add(New DataGridViewRow())

                    ' Each DBNull column becomes an empty string in its cell; other values are
                    ' shown through ToString.
                    If mySqlDataReaderChanges("ElementNumber") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("ElementNumber").Value = ""
                    Else
                        .Rows(indextoadd).Cells("ElementNumber").Value = mySqlDataReaderChanges("ElementNumber").ToString
                    End If
                    If mySqlDataReaderChanges("ElementDescription") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("ElementDescription").Value = ""
                    Else
                        .Rows(indextoadd).Cells("ElementDescription").Value = mySqlDataReaderChanges("ElementDescription").ToString
                    End If
                    If mySqlDataReaderChanges("LogDateTime") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("LogDateTime").Value = ""
                    Else
                        .Rows(indextoadd).Cells("LogDateTime").Value = mySqlDataReaderChanges("LogDateTime").ToString
                    End If
                    If mySqlDataReaderChanges("LogUserName") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("LogUserName").Value = ""
                    Else
                        .Rows(indextoadd).Cells("LogUserName").Value = mySqlDataReaderChanges("LogUserName").ToString
                    End If
                    If mySqlDataReaderChanges("FromValue") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("FromValue").Value = ""
                    Else
                        .Rows(indextoadd).Cells("FromValue").Value = mySqlDataReaderChanges("FromValue").ToString
                    End If
                    If mySqlDataReaderChanges("ToValue") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("ToValue").Value = ""
                    Else
                        .Rows(indextoadd).Cells("ToValue").Value = mySqlDataReaderChanges("ToValue").ToString
                    End If
                    ' A null LogPicture or the text "0" shows image 0 and "1" shows image 1; any
                    ' other value leaves the picture cell unset.
                    If mySqlDataReaderChanges("LogPicture") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("LogPicture").Value = imlLogPictures.Images(0)
                    Else
                        Select Case mySqlDataReaderChanges("LogPicture").ToString
                            Case "0"
                                .Rows(indextoadd).Cells("LogPicture").Value = imlLogPictures.Images(0)
                            Case "1"
                                .Rows(indextoadd).Cells("LogPicture").Value = imlLogPictures.Images(1)
                        End Select
                    End If
                End With
            End While
            mySqlDataReaderChanges.Close()
            mySqlConnectionChanges.Close()

        Catch ex As Exception
            mySqlConnectionChanges.Close()
            ' Errors are only shown to the user; rows added before the failure stay in the grid.
            XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    'procedure refreshes data
    Private Sub procRefreshData()
        ' Counts dated rows seen so far; it only tells the first dated row apart from the rest.
        Dim intRows As Integer = 0

        ' Clears the description filter so the text box matches the unfiltered list that is about
        ' to load.
        txtDescription.Text = ""

        ' Same prefix query as procFilterBy without the optional clauses, newest rows first; the
        ' min/max date tracking below relies on this order.
        Dim StrSqlChanges As String = "SELECT * FROM LogChanges WHERE ElementNumber LIKE @DRNumber ORDER BY LogDateTime DESC"

        If ConnectionString = "" Then Exit Sub
        Dim mySqlConnectionChanges As New SqlConnection(ConnectionString)
        Dim mySqlCommandChanges As New SqlCommand(StrSqlChanges, mySqlConnectionChanges)
        mySqlCommandChanges.Parameters.AddWithValue("@DRNumber", DRNumber & "%")
        Try
            mySqlConnectionChanges.Open()

            Dim mySqlDataReaderChanges As SqlDataReader = mySqlCommandChanges.ExecuteReader()

            dbgLogChanges.Rows.Clear()

            ' Sets the pickers to a range of a hundred years either side of now until the real
            ' oldest and newest times are known after the read loop.
            dtpFromDate.Properties.MinValue = Date.Now.AddYears(-100)
            dtpFromDate.Properties.MaxValue = Date.Now.AddYears(100)
            dtpToDate.Properties.MinValue = Date.Now.AddYears(-100)
            dtpToDate.Properties.MaxValue = Date.Now.AddYears(100)

            ' Rebuilds both combo lists from the data, keeping the "All" item first so
            ' procFilterBy's sentinel strings stay selectable.
            cmbPositions.Properties.Items.Clear()
            cmbPositions.Properties.Items.Add("All positions")
            cmbUsers.Properties.Items.Clear()
            cmbUsers.Properties.Items.Add("All users")

            While mySqlDataReaderChanges.Read()
                With dbgLogChanges
                    Dim indextoadd As Integer = dbgLogChanges.Rows.Add(New DataGridViewRow())

                    If mySqlDataReaderChanges("ElementNumber") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("ElementNumber").Value = ""
                    Else
                        .Rows(indextoadd).Cells("ElementNumber").Value = mySqlDataReaderChanges("ElementNumber").ToString
                    End If
                    If mySqlDataReaderChanges("ElementDescription") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("ElementDescription").Value = ""
                    Else
                        .Rows(indextoadd).Cells("ElementDescription").Value = mySqlDataReaderChanges("ElementDescription").ToString
                    End If
                    If mySqlDataReaderChanges("LogDateTime") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("LogDateTime").Value = ""
                    Else
                        .Rows(indextoadd).Cells("LogDateTime").Value = mySqlDataReaderChanges("LogDateTime").ToString
                        ' Rows arrive newest first, so the first dated row sets both bounds and
                        ' each later row overwrites only the start. After the loop the start holds
                        ' the oldest time and the end the newest.
                        If intRows = 0 Then
                            datFinalDateTime = mySqlDataReaderChanges("LogDateTime")
                            datInitialDateTime = mySqlDataReaderChanges("LogDateTime")
                            intRows = intRows + 1
                        Else
                            datInitialDateTime = mySqlDataReaderChanges("LogDateTime")
                        End If
                    End If
                    ' Positions are not shown in the grid; they only feed the combo list, with
                    ' Contains preventing duplicates.
                    If mySqlDataReaderChanges("LogUserPosition") Is DBNull.Value = False Then
                        If cmbPositions.Properties.Items.Contains(mySqlDataReaderChanges("LogUserPosition").ToString) = False Then
                            cmbPositions.Properties.Items.Add(mySqlDataReaderChanges("LogUserPosition").ToString)
                        End If
                    End If
                    If mySqlDataReaderChanges("LogUserName") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("LogUserName").Value = ""
                    Else
                        .Rows(indextoadd).Cells("LogUserName").Value = mySqlDataReaderChanges("LogUserName").ToString
                        ' User names both fill the grid cell and feed the combo list, skipping
                        ' names already present.
                        If cmbUsers.Properties.Items.Contains(mySqlDataReaderChanges("LogUserName").ToString) = False Then
                            cmbUsers.Properties.Items.Add(mySqlDataReaderChanges("LogUserName").ToString)
                        End If
                    End If
                    If mySqlDataReaderChanges("FromValue") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("FromValue").Value = ""
                    Else
                        .Rows(indextoadd).Cells("FromValue").Value = mySqlDataReaderChanges("FromValue").ToString
                    End If
                    If mySqlDataReaderChanges("ToValue") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("ToValue").Value = ""
                    Else
                        .Rows(indextoadd).Cells("ToValue").Value = mySqlDataReaderChanges("ToValue").ToString
                    End If
                    If mySqlDataReaderChanges("LogPicture") Is DBNull.Value Then
                        .Rows(indextoadd).Cells("LogPicture").Value = imlLogPictures.Images(0)
                    Else
                        Select Case mySqlDataReaderChanges("LogPicture").ToString
                            Case "0"
                                .Rows(indextoadd).Cells("LogPicture").Value = imlLogPictures.Images(0)
                            Case "1"
                                .Rows(indextoadd).Cells("LogPicture").Value = imlLogPictures.Images(1)
                        End Select
                    End If
                End With
            End While

            mySqlDataReaderChanges.Close()
            mySqlConnectionChanges.Close()

            ' Limits the pickers to the span found in the log and preselects the full span, so the
            ' date search starts from all rows.
            dtpFromDate.Properties.MinValue = datInitialDateTime
            dtpFromDate.Properties.MaxValue = datFinalDateTime
            dtpToDate.Properties.MinValue = datInitialDateTime
            dtpToDate.Properties.MaxValue = datFinalDateTime

            dtpFromDate.DateTime = datInitialDateTime
            dtpToDate.DateTime = datFinalDateTime

            ' Resets both combos to their no-filter items after the lists are rebuilt.
            cmbPositions.Text = "All positions"
            cmbUsers.Text = "All users"

        Catch ex As Exception
            mySqlConnectionChanges.Close()
            XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "User forms procedures"
    Private Sub dlgLogChangesView_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Calls Refresh on frmZALVINIA each time this dialog loses activation.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgLogChangesView_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Called on close as the counterpart of the GetFormSize call made at the end of Load.
        SaveFormSize(Me, Nothing)
    End Sub

    Private Sub dlgLogChangesView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' create graphics
        Dim screenGraphics As Graphics = Me.CreateGraphics()
        ' check dpi
        If screenGraphics.DpiX <> 96.0! Then
            ' set font
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / screenGraphics.DpiX)
            ' Fonts are scaled by 100 over the DPI: at 120 DPI a 10-point font becomes about 8.33
            ' points. The header keeps bold because a style is passed here.
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / screenGraphics.DpiX, FontStyle.Bold)
            ' The help button moves by pixel offsets scaled from 96 DPI: at 120 DPI it moves 30
            ' pixels right and 5 down.
            Me.cbtHelp.Left = Me.cbtHelp.Left + CInt(screenGraphics.DpiX * 24 / 96)
            Me.cbtHelp.Top = Me.cbtHelp.Top + CInt(screenGraphics.DpiX * 4 / 96)
            Me.cbtClearAllEntries.Font = New Font(Me.cbtClearAllEntries.Font.FontFamily, Me.cbtClearAllEntries.Font.Size * 100 / screenGraphics.DpiX)
            Me.cbtSearchAllCriteria.Font = New Font(Me.cbtSearchAllCriteria.Font.FontFamily, Me.cbtSearchAllCriteria.Font.Size * 100 / screenGraphics.DpiX)
            Me.cbtSearchByDate.Font = New Font(Me.cbtSearchByDate.Font.FontFamily, Me.cbtSearchByDate.Font.Size * 100 / screenGraphics.DpiX)
            Me.cbtShowAll.Font = New Font(Me.cbtShowAll.Font.FontFamily, Me.cbtShowAll.Font.Size * 100 / screenGraphics.DpiX)
            Me.dtpFromDate.Font = New Font(Me.dtpFromDate.Font.FontFamily, Me.dtpFromDate.Font.Size * 100 / screenGraphics.DpiX)
            Me.dtpToDate.Font = New Font(Me.dtpToDate.Font.FontFamily, Me.dtpToDate.Font.Size * 100 / screenGraphics.DpiX)
            Me.txtDescription.Font = New Font(Me.txtDescription.Font.FontFamily, Me.txtDescription.Font.Size * 100 / screenGraphics.DpiX)
            Me.cmbPositions.Font = New Font(Me.cmbPositions.Font.FontFamily, Me.cmbPositions.Font.Size * 100 / screenGraphics.DpiX)
            Me.cmbUsers.Font = New Font(Me.cmbUsers.Font.FontFamily, Me.cmbUsers.Font.Size * 100 / screenGraphics.DpiX)
        End If
        ' The graphics object was only needed to read DpiX, so it is released before the form size
        ' is handled.
        screenGraphics.Dispose()
        GetFormSize(Me, False)
    End Sub

    Private Sub dlgLogChangesView_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Loading on Shown, not Load, fills the grid and pickers after the DPI font changes have
        ' been applied.
        procRefreshData()
    End Sub

    'allows filter by date
    Private Sub cbtSearchByDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtSearchByDate.Click
        ' Filters by the picker dates only; procFilterBy widens them to whole days, so passing
        ' .Date loses nothing.
        procFilterBy(dtpFromDate.DateTime.Date, dtpToDate.DateTime.Date, "All positions", "All users", "")
    End Sub

    'allows filter by position
    Private Sub cmbPositions_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbPositions.ButtonClick
        ' Only the editor button at index 1 runs the filter; other buttons, such as the dropdown,
        ' do nothing here.
        If e.Button.Index = 1 Then
            ' Uses the full span found by the last refresh, not the picker dates, so only the
            ' position narrows the result.
            procFilterBy(datInitialDateTime, datFinalDateTime, cmbPositions.Text, "All users", "")
        End If
    End Sub

    'allows filter by user
    Private Sub cmbUsers_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbUsers.ButtonClick
        If e.Button.Index = 1 Then
            ' Same as the position filter: the full loaded span with only the user name applied.
            procFilterBy(datInitialDateTime, datFinalDateTime, "All positions", cmbUsers.Text, "")
        End If
    End Sub

    'allows filter by element description
    Private Sub txtDescription_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDescription.ButtonClick
        ' Runs for any button on the description editor, with the full loaded span and no position
        ' or user filter.
        procFilterBy(datInitialDateTime, datFinalDateTime, "All positions", "All users", txtDescription.Text)
    End Sub

    'allows filter by selected criteria
    Private Sub cbtSearchAllCriteria_Click(sender As Object, e As EventArgs) Handles cbtSearchAllCriteria.Click
        ' Combines every control: picker dates, selected position and user, and description text;
        ' the "All" combo items and an empty description each turn their filter off.
        procFilterBy(dtpFromDate.DateTime.Date, dtpToDate.DateTime.Date, cmbPositions.Text, cmbUsers.Text, txtDescription.Text)
    End Sub

    'clears all displayed log entries
    Private Sub cbtClearAllEntries_Click(sender As Object, e As EventArgs) Handles cbtClearAllEntries.Click
        ' Only empties the grid; the combo lists and picker bounds keep their values until the
        ' next refresh.
        dbgLogChanges.Rows.Clear()
    End Sub

    'reloads all log entries
    Private Sub cbtShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtShowAll.Click
        ' Reloads everything and resets all filter controls to their no-filter state.
        procRefreshData()
    End Sub

    'displays Help
    Private Sub cbtHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtHelp.Click
        Dim myFrmHelp As frmHelp

        ' The configured viewer decides the path: the built-in frmHelp window or the system's
        ' default handler through Process.Start.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                ' frmHelp is created only when ManageFrame returns True; otherwise the user is
                ' told no more windows can open.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                    myFrmHelp = New frmHelp
                    myFrmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myFrmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An on-line setting falls back to the local location when
                            ' TestInternetConnection returns False; the file name depends only on
                            ' the language.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                myFrmHelp.HelpFilesLocation = "Local server"
                            Else
                                myFrmHelp.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish set HelpFile; any other language leaves it
                            ' unset on the new form.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myFrmHelp.HelpFile = "1100_Search.html"
                                Case "Polish"
                                    myFrmHelp.HelpFile = "1100_SearchPOL.html"
                            End Select
                        Case "Local server"
                            myFrmHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myFrmHelp.HelpFile = "1100_Search.html"
                                Case "Polish"
                                    myFrmHelp.HelpFile = "1100_SearchPOL.html"
                            End Select
                    End Select
                    ' The help form is shown modeless, so this dialog stays usable.
                    myFrmHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            ' The browser path runs no connection test and opens the page directly, whether it is
            ' an on-line address or a local file.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/1100_Search.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/1100_SearchPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory is joined to the file name with no separator
                                ' added, so HelpDirectoryLocal must end with one.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "1100_Search.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "1100_SearchPOL.html")
                        End Select
                End Select
        End Select
    End Sub

#End Region

End Class
