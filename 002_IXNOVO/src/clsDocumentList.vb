''' <summary>
''' Keeps a bindable, name-ordered list of clsDocument objects read from a Documents table, so that
''' a UI control can bind to it directly. One constructor loads every row, with or without deleted
''' ones, from a connection string. The other builds a date window from overdue, today and planned
''' flags and can narrow it to selected users. Both read only ItemStamp values and build each
''' clsDocument from that stamp and the same connection string. Once loaded, the two Convert methods
''' map each document's Incharged value between Polish and English position names taken from a
''' clsPositionList.
''' </summary>
Public Class clsDocumentList
    Inherits System.ComponentModel.BindingList(Of clsDocument)
    Implements IDisposable

    'Implement class as disposable.
#Region "Disposable Support"
    ''' <summary>
    ''' Set by the first call to Dispose(Boolean); later calls find it already True.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only the disposal flag is recorded here, since each constructor opens and closes its own
        ' connection and the list keeps none.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Gives an empty list that callers fill themselves through Add.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' An empty connection string leaves the list empty without touching the database. With
    ''' LoadDeleted False only rows with IsDeleted False are read; with True every row is read.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String, Optional LoadDeleted As Boolean = False)
        If VesselConnectionString <> "" Then
            Dim ConnectionString As String = VesselConnectionString
            Dim VesselConnection As New SqlClient.SqlConnection(ConnectionString)
            Dim Condition As String = ""
            Dim VesselCommand As SqlClient.SqlCommand
            Select Case LoadDeleted
                Case False
                    Condition = " WHERE IsDeleted=@IsDeleted"
                Case True
                    Condition = ""
            End Select
            VesselCommand = New SqlClient.SqlCommand("SELECT ItemStamp FROM Documents" & Condition & " ORDER BY DocumentName ASC", VesselConnection)
            ' The parameter is bound in both cases, but the text only uses it when LoadDeleted is
            ' False, so it then carries False.
            VesselCommand.Parameters.AddWithValue("@IsDeleted", LoadDeleted)
            Dim Reader As SqlClient.SqlDataReader = Nothing
            Try
                VesselConnection.Open()
                Reader = VesselCommand.ExecuteReader
                ' Each row read adds one clsDocument built from its ItemStamp, the same connection
                ' string and False, in DocumentName order.
                If Reader.Read Then
                    Me.Add(New clsDocument(Reader.Item("ItemStamp").ToString, VesselConnectionString, False))
                    Do While Reader.Read
                        Me.Add(New clsDocument(Reader.Item("ItemStamp").ToString, VesselConnectionString, False))
                    Loop
                End If
                Reader.Close()
                VesselConnection.Close()
            Catch ex As Exception
                ' Any failure shows a DevExpress error box instead of throwing, so the caller
                ' still gets a list holding whatever rows were added before the error.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Class Documents list New", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Close may be called again after the normal path has already closed the reader
                ' and connection, so this runs safely on both the success and the error path.
                If Reader IsNot Nothing Then Reader.Close()
                VesselConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads non-deleted documents that have an expiry date and fall in a window chosen by the
    ''' three flags, optionally limited to the users in SelectedUsers. An empty
    ''' DatabaseConnectionString on Vessel leaves the list empty.
    ''' </summary>
    Public Sub New(ByVal OverdueDocuments As Boolean, ByVal TodayDocuments As Boolean, ByVal PlannedDocuments As Boolean, ByVal PlannedType As String, ByVal PlannedValue As Integer, ByVal PlannedDate As Date, ByVal SelectedUsers As ArrayList, ByVal Vessel As clsVessel)
        Dim CommandText As String = "SELECT ItemStamp FROM Documents WHERE IsDeleted='False' AND IsExpiryDate='True'"
        Dim Condition As String = ""
        Dim ConditionUsers As String = ""
        If Vessel.DatabaseConnectionString <> "" Then
            ' Each flag adds one decimal digit: overdue adds 1, today adds 10 and planned adds
            ' 100. For example, overdue plus planned gives 101, and all three give 111.
            Dim SelectionCriteria As Integer = 0
            Dim DateFrom As Date = Date.Today.AddYears(-100)
            Dim DateTo As Date = Date.Today

            If OverdueDocuments = True Then
                SelectionCriteria += 1
            End If
            If TodayDocuments = True Then
                SelectionCriteria += 10
            End If
            If PlannedDocuments = True Then
                SelectionCriteria += 100
            End If
            Select Case SelectionCriteria
                Case 0
                    ' With no flag set, the window runs from 100 years ago to 100 days ago.
                    DateFrom = Date.Today.AddYears(-100)
                    DateTo = Date.Today.AddDays(-100)
                    Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                Case 1
                    DateFrom = Date.Today.AddYears(-100)
                    ' Overdue only: the window ends yesterday, so documents expiring today are
                    ' left out.
                    DateTo = Date.Today.AddDays(-1)
                    Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                    'This is only expired docs.
                Case 10
                    DateTo = Date.Today
                    ' Today only: an exact match on today's date, so DateFrom is bound but not
                    ' used.
                    Condition = " AND ExpiryDate=@DateTo"
                Case 11
                    DateFrom = Date.Today.AddYears(-100)
                    DateTo = Date.Today
                    Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                Case 100
                    Select Case PlannedType
                        Case "Days"
                            ' Planned only: the window starts tomorrow. Weeks count as 7 days,
                            ' months as 30 and years as 365, so Months with PlannedValue 3 ends 90
                            ' days after today. An unmatched PlannedType leaves Condition empty,
                            ' and then only the base filter applies.
                            DateFrom = Date.Today.AddDays(1)
                            DateTo = Date.Today.AddDays(PlannedValue)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Weeks"
                            DateFrom = Date.Today.AddDays(1)
                            DateTo = Date.Today.AddDays(PlannedValue * 7)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Months"
                            DateFrom = Date.Today.AddDays(1)
                            DateTo = Date.Today.AddDays(PlannedValue * 30)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Years"
                            DateFrom = Date.Today.AddDays(1)
                            DateTo = Date.Today.AddDays(PlannedValue * 365)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Date"
                            DateFrom = Date.Today.AddDays(1)
                            DateTo = PlannedDate
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                    End Select
                    'This is only planned docs.
                Case 101
                    Select Case PlannedType
                        Case "Days"
                            ' Overdue and planned: one window from 100 years ago up to the
                            ' planning horizon, which also covers today.
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Weeks"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 7)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Months"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 30)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Years"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 365)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Date"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = PlannedDate
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                    End Select
                    ' This line removes today from the window above. It is appended even when
                    ' PlannedType matched nothing, and then it is the only date filter.
                    Condition &= " AND ExpiryDate<>@DateToday"
                    'This is overdue OR planned docs.
                Case 110
                    Select Case PlannedType
                        Case "Days"
                            ' Today and planned: the window starts today and runs to the horizon.
                            DateFrom = Date.Today
                            DateTo = Date.Today.AddDays(PlannedValue)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Weeks"
                            DateFrom = Date.Today
                            DateTo = Date.Today.AddDays(PlannedValue * 7)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Months"
                            DateFrom = Date.Today
                            DateTo = Date.Today.AddDays(PlannedValue * 30)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Years"
                            DateFrom = Date.Today
                            DateTo = Date.Today.AddDays(PlannedValue * 365)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Date"
                            DateFrom = Date.Today
                            DateTo = PlannedDate
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                    End Select
                Case 111
                    Select Case PlannedType
                        Case "Days"
                            ' All three flags: everything from 100 years ago up to the horizon,
                            ' with today included.
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Weeks"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 7)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Months"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 30)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Years"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 365)
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                        Case "Date"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = PlannedDate
                            Condition = " AND ExpiryDate BETWEEN @DateFrom AND @DateTo"
                    End Select

            End Select

            ' Adds one OR term per selected user inside parentheses, so it combines with the AND
            ' filters above. Two users give " AND (Incharged=@Incharged0 OR
            ' Incharged=@Incharged1)". An empty list adds no user filter.
            If SelectedUsers.Count <> 0 Then
                Dim FirstFlaga As Boolean = True
                ConditionUsers = " AND ("
                For I = 0 To SelectedUsers.Count - 1
                    If FirstFlaga = True Then
                        ConditionUsers &= "Incharged=@Incharged" & I.ToString
                        FirstFlaga = False
                    Else
                        ConditionUsers &= " OR Incharged=@Incharged" & I.ToString
                    End If
                Next
                ConditionUsers &= ")"
            End If

            Dim ConnectionString As String = Vessel.DatabaseConnectionString
            Dim VesselConnection As New SqlClient.SqlConnection(ConnectionString)
            Dim ItemStamp As String
            Dim VesselCommand As New SqlClient.SqlCommand(CommandText & Condition & ConditionUsers & " ORDER BY DocumentName ASC", VesselConnection)
            ' All three date parameters are bound whichever condition was built. Parameters the
            ' text does not reference are ignored.
            VesselCommand.Parameters.AddWithValue("@DateFrom", DateFrom)
            VesselCommand.Parameters.AddWithValue("@DateTo", DateTo)
            VesselCommand.Parameters.AddWithValue("@DateToday", Date.Today)
            ' The names must use the same indices as the loop that built ConditionUsers. Each
            ' value is the user entry's ToString.
            For I = 0 To SelectedUsers.Count - 1
                VesselCommand.Parameters.AddWithValue("@Incharged" & I.ToString, SelectedUsers(I).ToString)
            Next
            Dim VesselReader As SqlClient.SqlDataReader = Nothing
            Try
                VesselConnection.Open()
                VesselReader = VesselCommand.ExecuteReader
                If VesselReader.Read Then
                    ItemStamp = VesselReader.Item("ItemStamp").ToString
                    ' Every document gets the vessel's connection string, not the one used to load
                    ' the position list in the Convert methods.
                    Me.Add(New clsDocument(ItemStamp, ConnectionString, False))
                    Do While VesselReader.Read
                        ItemStamp = VesselReader.Item("ItemStamp").ToString
                        Me.Add(New clsDocument(ItemStamp, ConnectionString, False))
                    Loop
                End If
                VesselReader.Close()
                VesselConnection.Close()
            Catch ex As Exception
                ' As in the other constructor, errors are shown instead of thrown, and rows read
                ' before the failure stay in the list.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Class Documents list New", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If VesselReader IsNot Nothing Then VesselReader.Close()
                VesselConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' For each document, finds the first position whose PositionPolish equals Incharged, replaces
    ''' Incharged with that PositionEnglish and calls UpdateEditNoExport(False, ""). Exit For makes
    ''' sure a document is changed at most once per call. Documents with no match are left as they
    ''' are.
    ''' </summary>
    Public Sub ConvertInchargedToENG(ByVal VesselsConnectionString As String)
        Dim PositionsList As New clsPositionList(VesselsConnectionString)
        For I = 0 To Me.Count - 1
            For K = 0 To PositionsList.Count - 1
                If Me(I).Incharged = PositionsList(K).PositionPolish Then
                    Me(I).Incharged = PositionsList(K).PositionEnglish
                    Me(I).UpdateEditNoExport(False, "")
                    Exit For
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Mirror of ConvertInchargedToENG: matches on PositionEnglish and writes PositionPolish,
    ''' calling UpdateEditNoExport only on documents that changed.
    ''' </summary>
    Public Sub ConvertInchargedToPOL(ByVal VesselsConnectionString As String)
        Dim PositionsList As New clsPositionList(VesselsConnectionString)
        For I = 0 To Me.Count - 1
            For K = 0 To PositionsList.Count - 1
                If Me(I).Incharged = PositionsList(K).PositionEnglish Then
                    Me(I).Incharged = PositionsList(K).PositionPolish
                    Me(I).UpdateEditNoExport(False, "")
                    Exit For
                End If
            Next
        Next
    End Sub
    'EndOf
End Class
'EndOf
