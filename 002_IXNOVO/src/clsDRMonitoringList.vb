Imports System.ComponentModel

''' <summary>
''' Class for a daily report's monitoring list
''' </summary>
Public Class clsDRMonitoringList
    Inherits BindingList(Of clsDRMonitoring)
    Implements IDisposable

    ''' <summary>
    ''' Flag to detect redundant calls
    ''' </summary>
    Private disposedValue As Boolean

    ''' <summary>
    ''' Dispose(bool disposing) executes in two distinct scenarios.
    ''' If disposing equals true, the method has been called directly
    ''' or indirectly by a user's code. Managed and unmanaged resources
    ''' can be disposed.
    ''' If disposing equals false, the method has been called by the 
    ''' runtime from inside the finalizer and you should not reference 
    ''' other objects. Only unmanaged resources can be disposed.
    ''' </summary>
    ''' <param name="disposing"></param>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' This code added by Visual Basic to correctly implement the disposable pattern.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub


    ''' <summary>
    ''' Cosntructor
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Constructor that loads a report's monitoring list
    ''' </summary>
    ''' <param name="DRNumber">The stamp number of the report to load monitoring for</param>
    ''' <param name="VesselConnectionString">The connection string to the vessel's data</param>
    ''' <param name="LoadDeleted">Flag to indicate whether or not to load monitoring that has been deleted.</param>
    Public Sub New(DRNumber As String, VesselConnectionString As String, Optional LoadDeleted As Boolean = False)
        Dim DontLoadDeleted As Boolean = True

        'Declare local variables
        If VesselConnectionString <> "" Then
            'Get the SqlCnnection object
            Dim ConnectionVessel As SqlClient.SqlConnection
            ConnectionVessel = New SqlClient.SqlConnection(VesselConnectionString)

            'Get the SqlCommand object
            Dim cmdSelect As SqlClient.SqlCommand
            Dim SelectSQL As String = ""

            'Check flag to see if we are loading the deleted monitoring
            Select Case LoadDeleted
                ' The default (False) keeps only rows whose DRM_IsDeleted is 'False'.
                Case Is = False
                    SelectSQL = "SELECT * FROM DRMonitoring WHERE DRM_DRNumber=@DRM_DRNumber AND DRM_IsDeleted='False'"
                ' DontLoadDeleted is True, so this branch runs when LoadDeleted is True and
                ' returns every row for the report, deleted ones included.
                Case Is = DontLoadDeleted
                    SelectSQL = "SELECT * FROM DRMonitoring WHERE DRM_DRNumber=@DRM_DRNumber"
            End Select

            cmdSelect = New SqlClient.SqlCommand(SelectSQL, ConnectionVessel)
            cmdSelect.Parameters.AddWithValue("@DRM_DRNumber", DRNumber)

            'Read the data from the database
            Dim drDetails As SqlClient.SqlDataReader = Nothing

            Try
                ConnectionVessel.Open()

                drDetails = cmdSelect.ExecuteReader

                'Check if a record was actually returned
                If drDetails.Read Then

                    ' Each row's item stamp is passed to clsDRMonitoring, which loads that item
                    ' itself with the same connection string. A query with no rows leaves the list
                    ' empty.
                    Me.Add(New clsDRMonitoring(drDetails("DRM_ItemStamp").ToString, VesselConnectionString, False))

                    While drDetails.Read
                        Me.Add(New clsDRMonitoring(drDetails("DRM_ItemStamp").ToString, VesselConnectionString, False))
                    End While

                End If

                drDetails.Close()
                ConnectionVessel.Close()
            Catch ex As Exception
                ' On failure the error is shown, and any items added before it stay in the list.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Class Monitoring list New", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If drDetails IsNot Nothing Then drDetails.Close()
                ConnectionVessel.Close()
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Function to add a monitoring item to the calling monitoring list object while
    ''' checking to see if it is already in the monitoring list.
    ''' </summary>
    ''' <param name="MonitoringItem">The monitoring item being added, if new</param>
    ''' <remarks>Checks for duplicates for new items, not parameter changes / edits, deletes, etc.</remarks>
    Public Sub AddIfNewMonitoringItem(MonitoringItem As clsDRMonitoring)
        If Me.Count <> 0 Then
            Dim DupeFound As Boolean = False

            For i As Integer = 0 To Me.Count - 1
                ' An item counts as a duplicate when both MonitoringNumber and DRElementNumber
                ' match. And is not short-circuiting, so both sides are always evaluated.
                If Me.ElementAt(i).MonitoringNumber = MonitoringItem.MonitoringNumber And
                   Me.ElementAt(i).DRElementNumber = MonitoringItem.DRElementNumber Then
                    DupeFound = True
                    Exit For
                End If
            Next

            If Not DupeFound Then
                Me.Add(MonitoringItem)
            End If

        Else
            Me.Add(MonitoringItem)
        End If

    End Sub

    ''' <summary>
    ''' Method to remove the monitoring item from the monitoring list
    ''' </summary>
    ''' <param name="MonitoringNumber"></param>
    ''' <param name="DailyReportElementNumber"></param>
    Public Sub RemoveMonitoringItem(MonitoringNumber As Integer, DailyReportElementNumber As Integer)
        For i As Integer = 0 To Me.Count - 1
            If Me(i).MonitoringNumber = MonitoringNumber And Me(i).DRElementNumber = DailyReportElementNumber Then
                ' Only the first match is removed. Leaving here is required, because RemoveAt
                ' shifts the later items down while the loop bound stays fixed, so going on would
                ' index past the end.
                Me.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Function to update the monitoring list (to be called only one per report when saving the report)
    ''' </summary>
    ''' <returns>Returns 1 if successful, 0 if failed</returns>
    Public Function Update() As Integer
        Dim intTotalMonitors As Integer = 0
        Dim intSuccessfulUpdates As Integer = 0

        'Loop through the items 
        For i As Integer = 0 To Me.Count - 1

            ' Only types "M" and "I" are saved or counted. Other items are skipped and do not
            ' affect the result.
            If Me(i).MonitoringType = "M" Or Me(i).MonitoringType = "I" Then

                'Increment the number of monitoring items
                intTotalMonitors += 1

                ' Deleted items are saved as deletes. Otherwise an insert is tried first, and an
                ' edit is saved only when the insert does not return 1.
                If Me(i).IsDeleted Then
                    intSuccessfulUpdates += Me(i).UpdateDelete(False, "")
                ElseIf Me(i).UpdateNew(False, "") = 1 Then
                    intSuccessfulUpdates += 1
                Else
                    intSuccessfulUpdates += Me(i).UpdateEdit(False, "")
                End If


            End If
        Next

        ' Success needs every save call to return 1. For example, 3 qualifying items with 2
        ' successes returns 0. With no qualifying items, 0 = 0 and the result is 1.
        If intTotalMonitors = intSuccessfulUpdates Then
            Update = 1
        Else
            Update = 0
        End If

    End Function

End Class
