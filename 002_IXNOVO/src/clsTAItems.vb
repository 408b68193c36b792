''' <summary>
''' Holds the ordered set of task items for one task, keyed by an integer slot in a sorted list.
''' Items come from one of two sources. The second constructor uses TaskLayoutFromString to turn a
''' tagged layout string into creator, receiver, confirmation and notification slots, and numbers
''' them one after another. The third constructor reads the task's non-deleted rows from the TAItems
''' table in Count order. Both connection strings are kept and passed to every clsTAItem built, and
''' DisposeMe disposes each contained item and then drops the list.
''' </summary>
Public Class clsTAItems
    Implements IDisposable

    ''' <summary>
    ''' Keys are slot numbers: contiguous from 0 when built from a layout string, or the stored
    ''' Count column when loaded from the database. Adding a key that already exists makes
    ''' SortedList.Add throw.
    ''' </summary>
    Public TAItemsCollection As New SortedList(Of Integer, clsTAItem)
    Private _ConnectionString As String
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    Private _VesselsConnectionString As String
    Public Property VesselsConnectionString As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Only the layout-string constructor sets this from the parsed layout; the other two
    ''' constructors leave it False, the first explicitly and the database one by default.
    ''' </summary>
    Private _IsPrivate As Boolean
    Property IsPrivate As Boolean
        Get
            Return _IsPrivate
        End Get
        Set(value As Boolean)
            _IsPrivate = value
        End Set
    End Property

    ''' <summary>
    ''' Starts with an empty collection; nothing is read or built until the caller fills
    ''' TAItemsCollection.
    ''' </summary>
    Public Sub New(ByVal DatabaseConnectionString As String, ByVal VesselsDatabaseConnectionString As String)
        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsDatabaseConnectionString
        _IsPrivate = False
    End Sub

    ''' <summary>
    ''' Builds blank items from a layout string with one running counter shared by all four loops,
    ''' so keys follow the role order FRM, TOO, CON, NOT. For example, 1 creator, 2 receivers,
    ''' confirmation on and 1 notification give keys 0 FRM, 1 and 2 TOO, 3 CON and 4 NOT.
    ''' </summary>
    Public Sub New(ByVal TaskNumber As String, ByVal TaskString As String, ByVal OpenerPosition As String, ByVal OpenerSignature As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        Dim LayoutStruct As structTaskLayoutFromString, CounterIn As Integer = 0, ItemCount As Integer = 0

        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsConnectionString

        LayoutStruct = TaskLayoutFromString(TaskString)
        _IsPrivate = LayoutStruct.PrivateTask

        'Αρχικοποίηση
        TAItemsCollection.Clear()

        'Δημιουργίας στοιχείων
        For CounterIn = 0 To LayoutStruct.CreatorsNumber - 1
            TAItemsCollection.Add(ItemCount, New clsTAItem(TaskNumber, ItemCount, "FRM", OpenerPosition, OpenerSignature, DatabaseConnectionString, VesselsConnectionString))
            ItemCount = ItemCount + 1
        Next

        'Λήπτη εργασίας
        For CounterIn = 0 To LayoutStruct.ReceiversNumber - 1
            TAItemsCollection.Add(ItemCount, New clsTAItem(TaskNumber, ItemCount, "TOO", OpenerPosition, OpenerSignature, DatabaseConnectionString, VesselsConnectionString))
            ItemCount = ItemCount + 1
        Next

        'Επιβεβαίωση
        If LayoutStruct.Confirmation = True Then
            TAItemsCollection.Add(ItemCount, New clsTAItem(TaskNumber, ItemCount, "CON", OpenerPosition, OpenerSignature, DatabaseConnectionString, VesselsConnectionString))
            ItemCount = ItemCount + 1
        End If

        'Ειδοποίηση
        For CounterIn = 0 To LayoutStruct.NotificationsNumber - 1
            TAItemsCollection.Add(ItemCount, New clsTAItem(TaskNumber, ItemCount, "NOT", OpenerPosition, OpenerSignature, DatabaseConnectionString, VesselsConnectionString))
            ItemCount = ItemCount + 1
        Next

    End Sub

    ''' <summary>
    ''' Loads the existing items of a task; with an empty connection string the collection simply
    ''' stays empty. Each item is built from its ItemStamp and keyed by the row's Count. Two live
    ''' rows with the same Count make Add throw, the error is shown, and the collection keeps the
    ''' items added before it.
    ''' </summary>
    Public Sub New(ByVal TaskNumber As String, ByVal OpenerPosition As String, ByVal OpenerSignature As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsConnectionString

        If _ConnectionString <> "" Then
            Dim SqlConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(_ConnectionString)
            Dim SqlComm As SqlClient.SqlCommand
            Dim SqlText As String = "SELECT * FROM TAItems WHERE TaskNumber=@TaskNumber AND IsDeleted='False' ORDER BY Count ASC"
            SqlComm = New SqlClient.SqlCommand(SqlText, SqlConn)
            SqlComm.Parameters.AddWithValue("@TaskNumber", TaskNumber)
            Try
                SqlConn.Open()
                Dim DataReader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
                ' The first Read plus the loop together visit every matching row in Count order;
                ' when no row matches, nothing is added.
                If DataReader.Read = True Then
                    TAItemsCollection.Add(DataReader.Item("Count"), New clsTAItem(DataReader.Item("ItemStamp").ToString(), OpenerPosition, OpenerSignature, _ConnectionString, _VesselsConnectionString))
                    Do While DataReader.Read = True
                        TAItemsCollection.Add(DataReader.Item("Count"), New clsTAItem(DataReader.Item("ItemStamp").ToString(), OpenerPosition, OpenerSignature, _ConnectionString, _VesselsConnectionString))
                    Loop
                End If
                DataReader.Close()
                SqlConn.Close()
            Catch ex As Exception
                SqlConn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Scans the string for the marker character Chr(135). Each marker is followed by a
    ''' three-letter tag, one skipped character, and then a run of digits that gives that tag's
    ''' value. FRM, TOO and CON read at most four digits, while NOT and PRI read up to the end of
    ''' the string. Unknown tags are ignored, and a tag that appears twice keeps its last value.
    ''' </summary>
    Public Function TaskLayoutFromString(ByVal TaskLayoutString As String) As structTaskLayoutFromString
        Dim Matrix As Integer = 0, LayoutStruct As New structTaskLayoutFromString, i As Integer = 0
        Dim NumberString As String = "", TempCreatorsNumber As Integer = 0, TempReceiversNumber As Integer = 0, TempNotificationsNumber As Integer = 0, TempConfirmation As Boolean = False, TempPrivateTask As Boolean = False

        ' An empty string yields zero counts and no confirmation.
        If TaskLayoutString = "" Then
            LayoutStruct.CreatorsNumber = 0
            LayoutStruct.ReceiversNumber = 0
            LayoutStruct.NotificationsNumber = 0
            LayoutStruct.Confirmation = False
        Else
            For Matrix = 0 To TaskLayoutString.Length - 1
                If TaskLayoutString.Substring(Matrix, 1) = Chr(135) Then
                    Select Case TaskLayoutString.Substring(Matrix + 1, 3)
                        Case "FRM"
                            'Διαμορφωτές αντικειμένων εργασίας
                            NumberString = ""
                            ' Moves to the character after the tag, so digits are read from Matrix
                            ' + i starting one position further on; for example, with the marker
                            ' at 0 and the tag at 1 to 3, digits start at 5.
                            Matrix = Matrix + 4
                            For i = 1 To 4
                                If IsNumeric(TaskLayoutString.Substring(Matrix + i, 1)) Then
                                    NumberString = NumberString + TaskLayoutString.Substring(Matrix + i, 1)
                                    ' The count is updated after every digit, so a run of four
                                    ' digits that never meets a non-digit still keeps its value.
                                    TempCreatorsNumber = NumberString
                                Else
                                    TempCreatorsNumber = NumberString
                                    ' Leaves Matrix on the last digit so the outer loop's Next
                                    ' lands on the first non-digit. With digits at 5 and 6 and a
                                    ' non-digit at 7 (i = 3), Matrix becomes 4 + 2 = 6 and
                                    ' scanning resumes at 7.
                                    Matrix = Matrix + (i - 1)
                                    Exit For
                                End If
                            Next
                        Case "TOO"
                            'Λήπτες εργασίας
                            NumberString = ""
                            Matrix = Matrix + 4
                            For i = 1 To 4
                                If IsNumeric(TaskLayoutString.Substring(Matrix + i, 1)) Then
                                    NumberString = NumberString + TaskLayoutString.Substring(Matrix + i, 1)
                                    TempReceiversNumber = NumberString
                                Else
                                    TempReceiversNumber = NumberString
                                    Matrix = Matrix + (i - 1)
                                    Exit For
                                End If
                            Next
                        Case "CON"
                            'Επιβεβαίωση
                            NumberString = ""
                            Matrix = Matrix + 4
                            For i = 1 To 4
                                If IsNumeric(TaskLayoutString.Substring(Matrix + i, 1)) Then
                                    NumberString = NumberString + TaskLayoutString.Substring(Matrix + i, 1)
                                    ' The digit string is converted to Boolean by VB rules, so "0"
                                    ' gives False and any other number gives True.
                                    TempConfirmation = NumberString
                                Else
                                    TempConfirmation = NumberString
                                    Matrix = Matrix + (i - 1)
                                    Exit For
                                End If
                            Next
                        Case "NOT"
                            'Ενημερώσεις
                            NumberString = ""
                            Matrix = Matrix + 4
                            ' Unlike FRM, TOO and CON, the digit run here is bounded only by the
                            ' remaining length of the string.
                            For i = 1 To TaskLayoutString.Length - 1 - Matrix
                                If IsNumeric(TaskLayoutString.Substring(Matrix + i, 1)) Then
                                    NumberString = NumberString + TaskLayoutString.Substring(Matrix + i, 1)
                                    TempNotificationsNumber = NumberString
                                Else
                                    TempNotificationsNumber = NumberString
                                    Matrix = Matrix + (i - 1)
                                    Exit For
                                End If
                            Next
                        Case "PRI"
                            'Προτεραιότητα
                            NumberString = ""
                            Matrix = Matrix + 4
                            For i = 1 To TaskLayoutString.Length - 1 - Matrix
                                If IsNumeric(TaskLayoutString.Substring(Matrix + i, 1)) Then
                                    NumberString = NumberString + TaskLayoutString.Substring(Matrix + i, 1)
                                    ' Uses the same numeric-to-Boolean conversion as CON: a
                                    ' nonzero value marks the task as private.
                                    TempPrivateTask = NumberString
                                Else
                                    TempPrivateTask = NumberString
                                    Matrix = Matrix + (i - 1)
                                    Exit For
                                End If
                            Next
                    End Select
                End If
            Next
            ' Values go into the structure only after the whole string has been scanned, so the
            ' tags may appear in any order.
            LayoutStruct.CreatorsNumber = TempCreatorsNumber
            LayoutStruct.ReceiversNumber = TempReceiversNumber
            LayoutStruct.NotificationsNumber = TempNotificationsNumber
            LayoutStruct.Confirmation = TempConfirmation
            LayoutStruct.PrivateTask = TempPrivateTask
        End If

        Return LayoutStruct

    End Function

#Region " IDisposable Support "
    Private disposedValue As Boolean

    ' IDisposable
    Public Sub DisposeMe()
        Dim i As Integer

        For i = TAItemsCollection.Count - 1 To 0 Step -1
            TAItemsCollection.ElementAt(i).Value.Dispose()
        Next

        TAItemsCollection = Nothing

        Dispose()
    End Sub
    ''' <summary>
    ''' Only records that disposal happened; the contained items are released only through
    ''' DisposeMe, not through Dispose.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
