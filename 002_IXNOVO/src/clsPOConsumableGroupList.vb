' Loads every consumable group row from POConsumablesGroups into a bindable list and offers two
' lookups against the same table. The constructor reads the rows into a SortedList keyed by
' NumExtender(GroupNumber, 10). It then copies them into the list, so the list follows those keys
' rather than the SQL ORDER BY. Find and IsConsumableGroup open their own connections and never
' consult the loaded list. An empty connection string gives an empty list, an empty Find result or
' False.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class clsPOConsumableGroupList
    Inherits BindingList(Of clsPOConsumableGroup)
    Implements IDisposable

    Sub New(ByVal VesselsConnectionString As String)
        ' Holds the groups until reading ends. A second row giving the same key makes Add throw,
        ' which lands in the Catch and stops reading; the groups already collected are still added
        ' below.
        Dim nList As New SortedList(Of String, clsPOConsumableGroup)

        If VesselsConnectionString <> "" Then
            Dim oC As New SqlConnection(VesselsConnectionString)
            Dim sSQL As String = "SELECT * FROM POConsumablesGroups ORDER BY POG_GroupNumber ASC"
            Dim oCmd As New SqlCommand(sSQL, oC)

            Try
                oC.Open()
                Dim oRD As SqlDataReader = oCmd.ExecuteReader
                Do While oRD.Read
                    ' Every column is converted with ToString, so a NULL column becomes an empty
                    ' string.
                    Dim n As New clsPOConsumableGroup(VesselsConnectionString)
                    n.ItemStamp = oRD.Item("POG_ItemStamp").ToString
                    n.GroupNumber = oRD.Item("POG_GroupNumber").ToString
                    n.GroupTitle = oRD.Item("POG_GroupTitle").ToString
                    n.Remarks = oRD.Item("POG_Remarks").ToString

                    nList.Add(NumExtender(n.GroupNumber, 10), n)
                Loop
                oRD.Close()
                oC.Close()
            Catch ex As Exception
                oC.Close()
                ' Load errors are shown rather than thrown, so the constructor completes, possibly
                ' with a partial or empty list.
                XtraMessageBox.Show(ex.Message.ToString, "clsPOConsumableGroupList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' Runs after the Try, so it copies whatever was gathered even when reading failed.
            For c As Integer = 0 To nList.Count - 1
                Me.Add(nList.Item(nList.Keys(c)))
            Next
        End If
    End Sub

    ' Returns list of Consumable group numbers that contain the string StringToFind in their GroupNumber, GroupTitle, or Remarks field. If text left blank it returns all.
    Public Function Find(ByVal StringToFind As String, ByVal VesselsConnectionString As String) As ArrayList
        Dim sC As String = VesselsConnectionString
        Dim nList As New ArrayList
        Dim nSortList As New SortedList(Of String, String)

        If sC <> "" Then
            Dim oC As New SqlConnection(sC)
            Dim sSQL As String = "SELECT POG_GroupNumber FROM POConsumablesGroups WHERE POG_GroupNumber LIKE @StringToFind OR POG_GroupTitle LIKE @StringToFind OR POG_Remarks LIKE @StringToFind ORDER BY POG_GroupNumber ASC"
            Dim oCmd As New SqlCommand(sSQL, oC)
            ' The text is wrapped in % on both sides, so "PUMP" becomes "%PUMP%" and matches
            ' anywhere in a field; a % or _ inside StringToFind also acts as a LIKE wildcard.
            oCmd.Parameters.AddWithValue("@StringToFind", "%" & StringToFind & "%")

            Try
                oC.Open()
                Dim oRd As SqlDataReader = oCmd.ExecuteReader
                Do While oRd.Read
                    nList.Add(oRd("POG_GroupNumber").ToString)
                Loop
                oRd.Close()
                oC.Close()
            Catch ex As Exception
                oC.Close()
                ' Unlike the constructor, errors are rethrown after closing the connection, so
                ' callers must handle them.
                Throw
            End Try
        End If

        Return nList
    End Function

    ''' <summary>
    ''' Exact match on the group number. A database error is passed on to the caller, so that it is not
    ''' taken for not found.
    ''' </summary>
    Public Function IsConsumableGroup(ByVal ConsumableGroupNumber As String, ByVal VesselsConnectionString As String) As Boolean
        Dim sC As String = VesselsConnectionString
        Dim ret As Boolean = False

        If sC <> "" Then

            Dim oC As New SqlConnection(sC)
            Dim sSQL As String = "SELECT POG_GroupNumber FROM POConsumablesGroups WHERE POG_GroupNumber=@POG_GroupNumber"
            Dim oCmd As New SqlCommand(sSQL, oC)

            oCmd.Parameters.AddWithValue("@POG_GroupNumber", ConsumableGroupNumber)

            Try
                oC.Open()
                Dim oRd As SqlDataReader = oCmd.ExecuteReader
                ' Any returned row sets the result to True.
                Do While oRd.Read
                    ret = True
                Loop
                oRd.Close()
                oC.Close()

            Catch ex As Exception
                oC.Close()
                Throw
            End Try
        End If

        Return ret
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is held to release; only the flag is set, so repeated calls have no effect.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
