' Builds bindable lists of device objects from the database. One constructor loads every
' non-deleted row of MADevices. The others read distinct device titles from non-deleted MAJobs
' rows in a second database, either for all jobs or for the given job numbers, and load each title
' with clsMADevice.LoadByName. LoadByName opens a separate connection for each title while the job
' reader is still open. On an error a message box is shown and the list keeps the devices added
' before the failure.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsMADeviceList
    Inherits BindingList(Of clsMADevice)
    Implements IDisposable

#Region "Constructors"
    ''' <summary>
    ''' Initialises the collection with all of the devices.
    ''' </summary>
    Public Sub New(relVesselsConnectionString As String)
        ' An empty connection string leaves the list empty.
        If relVesselsConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(relVesselsConnectionString)
            Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_IsDeleted='False' ORDER BY MAV_DeviceTitle ASC"
            Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

            Try
                SQLConnection.Open()
                Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                While SQLDataReader.Read
                    ' The new-device constructor assigns a GUID, which the stored stamp on the
                    ' next line replaces.
                    Dim MADevice As New clsMADevice(relVesselsConnectionString)
                    MADevice.ItemStamp = SQLDataReader("MAV_ItemStamp").ToString
                    ' The WHERE clause excludes rows with a NULL flag, so CBool never receives
                    ' DBNull here; NULL title or description become empty strings through
                    ' DBNull.ToString.
                    MADevice.IsDeleted = CBool(SQLDataReader("MAV_IsDeleted"))
                    MADevice.DeviceTitle = SQLDataReader("MAV_DeviceTitle").ToString
                    MADevice.DeviceDescription = SQLDataReader("MAV_DeviceDescription").ToString

                    Me.Add(MADevice)
                End While

                SQLDataReader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                SQLConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMADeviceList_New_1", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Initialises the collection with all of the devices, used on a job
    ''' </summary>
    Public Sub New(nDatabaseConnectionString As String, nVesselsConnectionString As String, nUsedOnly As Boolean)
        ' Both strings are required even when nUsedOnly is False, where only the vessels string is
        ' used.
        If nVesselsConnectionString <> "" And nDatabaseConnectionString <> "" Then
            If nUsedOnly = False Then
                Dim SQLConnection As New SqlConnection(nVesselsConnectionString)
                Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_IsDeleted='False' ORDER BY MAV_DeviceTitle ASC"
                Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

                Try
                    SQLConnection.Open()
                    Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                    While SQLDataReader.Read
                        Dim MADevice As New clsMADevice(nVesselsConnectionString)
                        MADevice.ItemStamp = SQLDataReader("MAV_ItemStamp").ToString
                        MADevice.IsDeleted = CBool(SQLDataReader("MAV_IsDeleted"))
                        MADevice.DeviceTitle = SQLDataReader("MAV_DeviceTitle").ToString
                        MADevice.DeviceDescription = SQLDataReader("MAV_DeviceDescription").ToString

                        Me.Add(MADevice)

                    End While

                    SQLDataReader.Close()
                    SQLConnection.Close()
                Catch ex As Exception
                    SQLConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "clsMADeviceList_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                Dim SQLConnection As New SqlConnection(nDatabaseConnectionString)
                ' DISTINCT makes each title appear once, however many jobs use it.
                Dim SQL As String = "SELECT DISTINCT MAJ_DeviceTitle FROM MAJobs WHERE MAJ_IsDeleted='False' ORDER BY MAJ_DeviceTitle"
                Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

                Try
                    SQLConnection.Open()
                    Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                    While SQLDataReader.Read
                        If SQLDataReader("MAJ_DeviceTitle") IsNot DBNull.Value Then
                            If SQLDataReader("MAJ_DeviceTitle").ToString <> "" Then
                                Dim MADevice As New clsMADevice(nVesselsConnectionString)
                                ' Titles missing from MADevices still produce an entry, with an
                                ' empty stamp and description; deleted devices are included
                                ' because LoadByName does not filter on the flag.
                                MADevice.LoadByName(SQLDataReader("MAJ_DeviceTitle").ToString)
                                Me.Add(MADevice)
                            End If
                        End If
                    End While

                    SQLDataReader.Close()
                    SQLConnection.Close()
                Catch ex As Exception
                    SQLConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "clsMADeviceList_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Initialises the collection with all of the used devices, within the given job's.
    ''' </summary>
    ''' <param name="nDatabaseConnectionString">SQL Connection String</param>
    ''' <param name="nVesselsConnectionString">SQL Connection String</param>
    ''' <param name="nJobNumbers">Array of Job Numbers (String)</param>
    Public Sub New(nDatabaseConnectionString As String, nVesselsConnectionString As String, nJobNumbers As ArrayList)
        Dim SQLCoreStatement As String = "SELECT DISTINCT MAJ_DeviceTitle FROM MAJobs WHERE MAJ_IsDeleted='False'"
        Dim SQLWhereStatement As String = ""

        If nDatabaseConnectionString <> "" And nVesselsConnectionString <> "" Then
            ' An empty job list adds no filter, so every title on non-deleted jobs is loaded. A
            ' Nothing list throws here, outside the Try.
            If nJobNumbers.Count <> 0 Then
                Dim First = True
                SQLWhereStatement = " AND ("

                ' For three jobs the filter becomes " AND (MAJ_JobNumber=@MAJ_JobNumber0 OR
                ' MAJ_JobNumber=@MAJ_JobNumber1 OR MAJ_JobNumber=@MAJ_JobNumber2)".
                For intCounter = 0 To nJobNumbers.Count - 1
                    If First Then
                        SQLWhereStatement = SQLWhereStatement + "MAJ_JobNumber=@MAJ_JobNumber" + intCounter.ToString
                        First = False
                    Else
                        SQLWhereStatement = SQLWhereStatement + " OR MAJ_JobNumber=@MAJ_JobNumber" + intCounter.ToString
                    End If
                Next

                SQLWhereStatement = SQLWhereStatement + ")"
            End If


            Dim SQLConnection As New SqlConnection(nDatabaseConnectionString)
            Dim SQL As String = SQLCoreStatement + SQLWhereStatement + " ORDER BY MAJ_DeviceTitle ASC"
            Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

            For intCounter = 0 To nJobNumbers.Count - 1
                ' Parameter names follow the same index as the clause built above, and each job
                ' number is passed as a string.
                SQLCommand.Parameters.AddWithValue("@MAJ_JobNumber" + intCounter.ToString, nJobNumbers(intCounter).ToString)
            Next

            Try
                SQLConnection.Open()
                Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                While SQLDataReader.Read
                    If SQLDataReader("MAJ_DeviceTitle") IsNot DBNull.Value Then
                        If SQLDataReader("MAJ_DeviceTitle").ToString <> "" Then
                            Dim MADevice As New clsMADevice(nVesselsConnectionString)
                            MADevice.LoadByName(SQLDataReader("MAJ_DeviceTitle").ToString)
                            Me.Add(MADevice)
                        End If
                    End If
                End While

                SQLDataReader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                SQLConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMADeviceList_New_3", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Function, which checks the device exists or not. 
    ''' </summary>
    ''' <param name="DeviceName">Name of the Device, that needs to be checked.</param>
    ''' <param name="VesselsConnectionString">Connection string of the database.</param>
    ''' <returns></returns>
    Public Function IsDevice(DeviceName As String, VesselsConnectionString As String) As Boolean
        ' Same check as clsMADevice.IsDevice; it queries the database and ignores the devices
        ' already in this list.
        Dim SQLConnectionString As String = VesselsConnectionString
        Dim ret As Boolean = False

        If SQLConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(SQLConnectionString)
            Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_DeviceTitle=@MAV_DeviceTitle AND MAV_IsDeleted='False'"
            Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

            SQLCommand.Parameters.AddWithValue("@MAV_DeviceTitle", DeviceName)

            Try
                SQLConnection.Open()
                Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                While SQLDataReader.Read
                    ret = True
                End While

                SQLDataReader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                SQLConnection.Close()
            End Try
        End If

        Return ret
    End Function
#End Region

#Region "Destructors"
    ''' <summary>
    ''' Destructors
    ''' </summary>
    Private disposedValue As Boolean = False
    ''' <summary>
    ''' The list holds no connection between calls, so this only records that Dispose ran.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            ' get rid of unmanaged resources
        End If
        disposedValue = True
    End Sub
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
