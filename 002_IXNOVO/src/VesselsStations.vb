' Loads vessels and Voyager station records from a SQL Server database into bindable lists, and
' reads and writes single station rows. clsVesselList and clsVoyagerStations fill themselves in
' their constructors. Each queries all keys in sorted order and adds one object per non-null key.
' Each clsVoyagerStation then queries its own row again by station number, so building the station
' list costs one extra query per row. A clsVoyagerStation keeps the connection string it was built
' with, and UpdateNew, UpdateEdit and the version lookups each open and close their own connection
' with it. Errors are shown in a DevExpress message box, except in the station list constructor,
' which drops them.
Imports System.ComponentModel

''' <summary>
''' A BindingList of clsVessel, so bound controls are notified of each Add made while loading; it is
''' filled once, from the Vessels table, in the constructor.
''' </summary>
Public Class clsVesselList
    Inherits BindingList(Of clsVessel)
    Implements IDisposable

    ''' <summary>
    ''' Only records that disposal ran; nothing is released here, and a second call changes nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub New(ByVal VesselsConnectionString As String)

        ' Without a connection string the list stays empty. Any load error is shown and leaves
        ' the list partly filled.
        If VesselsConnectionString <> "" Then
            Dim conn As New SqlClient.SqlConnection(VesselsConnectionString)
            ' Only the ItemStamp column is read, but rows arrive sorted by vessel name, so the
            ' list order follows the names even though no name is kept here.
            Dim tableQuery As String = "SELECT ItemStamp FROM Vessels ORDER BY VesselName ASC"
            Dim cmd As New SqlClient.SqlCommand(tableQuery, conn)
            Try
                conn.Open()
                Dim recR As SqlClient.SqlDataReader = cmd.ExecuteReader
                While recR.Read
                    ' Rows with a NULL ItemStamp are skipped, so the list can hold fewer items
                    ' than the table has rows.
                    If recR("ItemStamp") IsNot DBNull.Value Then
                        ' Each vessel starts with its own new, empty path collection.
                        Add(New clsVessel(recR("ItemStamp").ToString, New clsVesselPathCollection))
                    End If
                End While
                recR.Close()
                conn.Close()
            Catch ex As System.Exception
                ' The connection is closed before the message box is shown, so it is not held open
                ' while the modal dialog waits.
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else

        End If


    End Sub

#Region "IDisposable Support"

    Private disposedValue As Boolean ' To detect redundant calls

#End Region
End Class

''' <summary>
''' One row of the VoyagerStations table, keyed by StationNumber, with its ItemStamp, timestamp and
''' version fields plus the connection string used to load and save it.
''' </summary>
Public Class clsVoyagerStation
    Implements IDisposable

    Private _ItemStamp As String
    Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Private _TimeStamp As DateTime
    Property TimeStamp() As DateTime
        Get
            Return _TimeStamp
        End Get
        Set(ByVal value As DateTime)
            _TimeStamp = value
        End Set
    End Property

    Private _StationNumber As String
    Property StationNumber() As String
        Get
            Return _StationNumber
        End Get
        Set(ByVal value As String)
            _StationNumber = value
        End Set
    End Property

    Private _VersionMajor As Integer
    Property VersionMajor() As Integer
        Get
            Return _VersionMajor
        End Get
        Set(ByVal value As Integer)
            _VersionMajor = value
        End Set
    End Property

    Private _VersionMinor As Integer
    Property VersionMinor() As Integer
        Get
            Return _VersionMinor
        End Get
        Set(ByVal value As Integer)
            _VersionMinor = value
        End Set
    End Property

    ''' <summary>
    ''' When computed here it is VersionMajor * 100 + VersionMinor, so 3 and 7 give 307. A stored
    ''' value is used as it is, and setting VersionMajor or VersionMinor does not recompute it.
    ''' </summary>
    Private _VersionNumber As Integer
    Property VersionNumber() As Integer
        Get
            Return _VersionNumber
        End Get
        Set(ByVal value As Integer)
            _VersionNumber = value
        End Set
    End Property


    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' Kept so UpdateNew, UpdateEdit and the version queries can reconnect later; an empty value
    ''' makes them return -4 or 0 without touching the database.
    ''' </summary>
    Private _VesselsConnectionString As String
    Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal Value As String)
            _VesselsConnectionString = Value
        End Set
    End Property

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub


    ''' <summary>
    ''' Builds a fresh, unsaved station: a new GUID ItemStamp, the current time, an empty station
    ''' number and version 0.0, so VersionNumber is 0.
    ''' </summary>
    Public Sub New(ByVal VesselsConnectionString As String)

        _ItemStamp = System.Guid.NewGuid().ToString()
        _TimeStamp = DateTime.Now
        _StationNumber = ""
        _VersionMajor = 0
        _VersionMinor = 0
        _VersionNumber = _VersionMajor * 100 + _VersionMinor
        _VesselsConnectionString = VesselsConnectionString

    End Sub


    ''' <summary>
    ''' Loads the station whose StationNumber matches; only the first matching row is read.
    ''' </summary>
    Public Sub New(ByVal StationNumber As String, ByVal VesselsConnectionString As String)
        _StationNumber = StationNumber
        _VesselsConnectionString = VesselsConnectionString
        If _VesselsConnectionString <> "" Then

            Dim strVesselsConnection As String
            strVesselsConnection = VesselsConnectionString
            Dim conn As New SqlClient.SqlConnection(strVesselsConnection)

            Dim sSQL As String
            sSQL = "SELECT * FROM VoyagerStations WHERE StationNumber=@StationNumber"

            Dim cmd As New SqlClient.SqlCommand(sSQL, conn)
            ' The station number is sent as a parameter, so its text is never spliced into the
            ' SQL.
            cmd.Parameters.AddWithValue("@StationNumber", _StationNumber)

            Try
                conn.Open()
                Dim recR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If recR.Read Then
                    ' Each NULL column gets the default a new station would get. VersionNumber is
                    ' the exception: it is derived from the major and minor just read, so Major 2
                    ' and Minor 5 with a NULL VersionNumber give 205.
                    If recR("ItemStamp") Is DBNull.Value Then
                        _ItemStamp = System.Guid.NewGuid().ToString
                    Else
                        _ItemStamp = recR("ItemStamp").ToString
                    End If
                    If recR("TimeStamp") Is DBNull.Value Then
                        _TimeStamp = DateTime.Now
                    Else
                        _TimeStamp = recR("TimeStamp")
                    End If
                    If recR("VersionMajor") Is DBNull.Value Then
                        _VersionMajor = 0
                    Else
                        _VersionMajor = recR("VersionMajor")
                    End If
                    If recR("VersionMinor") Is DBNull.Value Then
                        _VersionMinor = 0
                    Else
                        _VersionMinor = recR("VersionMinor")
                    End If
                    If recR("VersionNumber") Is DBNull.Value Then
                        _VersionNumber = _VersionMajor * 100 + _VersionMinor
                    Else
                        _VersionNumber = recR("VersionNumber")
                    End If
                Else
                    ' With no matching row the object falls back to new-station defaults and the
                    ' requested station number is cleared to empty, so it looks the same as a
                    ' station built without a number.
                    _ItemStamp = System.Guid.NewGuid().ToString
                    _TimeStamp = DateTime.Now
                    _StationNumber = ""
                    _VersionMajor = 0
                    _VersionMinor = 0
                    _VersionNumber = _VersionMajor * 100 + _VersionMinor
                End If
                recR.Close()
                conn.Close()
            Catch ex As System.Exception
                ' After a failure the fields keep their type defaults (Nothing for ItemStamp,
                ' DateTime.MinValue, zero versions), apart from the station number and connection
                ' string already set.
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            ' With an empty connection string the defaults match the no-row case, and the given
            ' station number is cleared here too.
            _ItemStamp = System.Guid.NewGuid().ToString
            _TimeStamp = DateTime.Now
            _StationNumber = ""
            _VersionMajor = 0
            _VersionMinor = 0
            _VersionNumber = _VersionMajor * 100 + _VersionMinor
        End If


    End Sub

    ''' <summary>
    ''' Inserts this station only if no row with its StationNumber exists. Returns the rows
    ''' inserted, -1 when the station already exists and -4 without a connection string. After an
    ''' error it returns 0, because the Catch path reaches the end of the function without a Return.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        If _VesselsConnectionString <> "" Then

            Dim strVesselsConnection As String
            strVesselsConnection = _VesselsConnectionString
            Dim conn As New SqlClient.SqlConnection(strVesselsConnection)

            Dim sSQL As String
            sSQL = "SELECT * FROM VoyagerStations WHERE StationNumber=@StationNumber"

            Dim cmd As New SqlClient.SqlCommand(sSQL, conn)
            cmd.Parameters.AddWithValue("@StationNumber", _StationNumber)

            Try
                conn.Open()
                Dim recR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If recR.Read = False Then
                    'insert
                    recR.Close()

                    ' The reader is closed first because SqlClient by default allows only one open
                    ' reader per connection, and cmd2 reuses it. The VALUES list depends on the
                    ' table's columns being in the order ItemStamp, TimeStamp, StationNumber,
                    ' VersionMajor, VersionMinor, VersionNumber.
                    sSQL = "INSERT INTO VoyagerStations VALUES (@ItemStamp, @TimeStamp, @StationNumber, @VersionMajor, @VersionMinor, @VersionNumber)"

                    Dim cmd2 As New SqlClient.SqlCommand(sSQL, conn)
                    cmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmd2.Parameters.AddWithValue("@TimeStamp", _TimeStamp)
                    cmd2.Parameters.AddWithValue("@StationNumber", _StationNumber)
                    cmd2.Parameters.AddWithValue("@VersionMajor", _VersionMajor)
                    cmd2.Parameters.AddWithValue("@VersionMinor", _VersionMinor)
                    cmd2.Parameters.AddWithValue("@VersionNumber", _VersionNumber)

                    Dim nRowsAffected As Integer = cmd2.ExecuteNonQuery()
                    conn.Close()
                    Return nRowsAffected

                Else
                    'update
                    recR.Close()
                    conn.Close()
                    ' For an existing station nothing is written; UpdateEdit is the call that
                    ' changes an existing row.
                    Return -1
                End If
            Catch ex As System.Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If

    End Function

    ''' <summary>
    ''' The reverse of UpdateNew: it overwrites the rows with this StationNumber only if at least
    ''' one exists. Returns the rows updated, -2 when none exists, -4 without a connection string,
    ''' and 0 after an error.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        If _VesselsConnectionString <> "" Then

            Dim strVesselsConnection As String
            strVesselsConnection = _VesselsConnectionString
            Dim conn As New SqlClient.SqlConnection(strVesselsConnection)

            Dim sSQL As String
            sSQL = "SELECT * FROM VoyagerStations WHERE StationNumber=@StationNumber"

            Dim cmd As New SqlClient.SqlCommand(sSQL, conn)
            cmd.Parameters.AddWithValue("@StationNumber", _StationNumber)

            Try
                conn.Open()
                Dim recR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If recR.Read Then
                    'update
                    recR.Close()
                    ' StationNumber is both set and matched, so its value never changes. Every row
                    ' that shares the number gets the same values, so the count returned can be
                    ' more than 1.
                    sSQL = "UPDATE VoyagerStations SET ItemStamp=@ItemStamp, TimeStamp=@TimeStamp, StationNumber=@StationNumber, VersionMajor=@VersionMajor, VersionMinor=@VersionMinor, VersionNumber=@VersionNumber WHERE StationNumber=@StationNumber"

                    Dim cmd2 As New SqlClient.SqlCommand(sSQL, conn)
                    cmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmd2.Parameters.AddWithValue("@TimeStamp", _TimeStamp)
                    cmd2.Parameters.AddWithValue("@StationNumber", _StationNumber)
                    cmd2.Parameters.AddWithValue("@VersionMajor", _VersionMajor)
                    cmd2.Parameters.AddWithValue("@VersionMinor", _VersionMinor)
                    cmd2.Parameters.AddWithValue("@VersionNumber", _VersionNumber)

                    Dim nRowsAffected As Integer = cmd2.ExecuteNonQuery()
                    conn.Close()
                    Return nRowsAffected
                Else
                    'insert
                    recR.Close()
                    conn.Close()
                    Return -2
                End If
            Catch ex As System.Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Highest VersionNumber across all stations. Returns 0 for an empty table (MAX yields NULL),
    ''' without a connection string, or after an error.
    ''' </summary>
    Public Function GetMaxVersionInstalled() As Integer
        Dim res As Integer = 0

        If _VesselsConnectionString <> "" Then

            Dim strVesselsConnection As String

            ' Reads through the property, which returns the same field tested above.
            strVesselsConnection = VesselsConnectionString
            Dim conn As New SqlClient.SqlConnection(strVesselsConnection)

            Dim tableQuery As String = "SELECT MAX (VersionNumber) AS MaxVersionNumber FROM VoyagerStations"
            Dim cmd As New SqlClient.SqlCommand(tableQuery, conn)

            Try
                conn.Open()

                Dim recR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If recR.Read Then
                    If recR("MaxVersionNumber") Is DBNull.Value Then
                        res = 0
                    Else
                        res = recR("MaxVersionNumber")
                    End If
                End If
                recR.Close()
                conn.Close()


            Catch ex As System.Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        Return res

    End Function


    ''' <summary>
    ''' Returns the VersionMajor of the row with the highest VersionNumber, not the largest
    ''' VersionMajor: rows (Major 2, Number 205) and (Major 3, Number 150) give 2. A tie on
    ''' VersionNumber leaves the choice of row to the database. Returns 0 when there are no rows,
    ''' the value is NULL, there is no connection string, or an error occurs.
    ''' </summary>
    Public Function GetMaxMajorVersionInstalled() As Integer
        Dim res As Integer = 0

        If _VesselsConnectionString <> "" Then

            Dim strVesselsConnection As String

            strVesselsConnection = VesselsConnectionString
            Dim conn As New SqlClient.SqlConnection(strVesselsConnection)

            Dim tableQuery As String = "SELECT VersionMajor FROM VoyagerStations ORDER BY VersionNumber DESC"
            Dim cmd As New SqlClient.SqlCommand(tableQuery, conn)

            Try
                conn.Open()

                Dim recR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If recR.Read Then
                    If recR("VersionMajor") Is DBNull.Value Then
                        res = 0
                    Else
                        res = recR("VersionMajor")
                    End If
                End If
                recR.Close()
                conn.Close()


            Catch ex As System.Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        Return res

    End Function

    ''' <summary>
    ''' Chooses the row the same way as GetMaxMajorVersionInstalled and returns its VersionMinor.
    ''' Each call runs its own query, so the pair describe one row only if the table does not change
    ''' between the calls.
    ''' </summary>
    Public Function GetMaxMinorVersionInstalled() As Integer
        Dim res As Integer = 0

        If _VesselsConnectionString <> "" Then

            Dim strVesselsConnection As String

            strVesselsConnection = VesselsConnectionString
            Dim conn As New SqlClient.SqlConnection(strVesselsConnection)

            Dim tableQuery As String = "SELECT VersionMinor FROM VoyagerStations ORDER BY VersionNumber DESC"
            Dim cmd As New SqlClient.SqlCommand(tableQuery, conn)

            Try
                conn.Open()

                Dim recR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If recR.Read Then
                    If recR("VersionMinor") Is DBNull.Value Then
                        res = 0
                    Else
                        res = recR("VersionMinor")
                    End If
                End If
                recR.Close()
                conn.Close()


            Catch ex As System.Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        Return res

    End Function

End Class

''' <summary>
''' A BindingList of every station in VoyagerStations, sorted by StationNumber and built in the
''' constructor.
''' </summary>
Public Class clsVoyagerStations
    Inherits BindingList(Of clsVoyagerStation)
    Implements IDisposable

    Public Sub New(ByVal VesselsConnectionString As String)

        If VesselsConnectionString <> "" Then
            Dim conn As New SqlClient.SqlConnection(VesselsConnectionString)
            Dim tableQuery As String = "SELECT StationNumber FROM VoyagerStations ORDER BY StationNumber ASC"
            Dim cmd As New SqlClient.SqlCommand(tableQuery, conn)
            Try
                conn.Open()
                Dim recR As SqlClient.SqlDataReader = cmd.ExecuteReader
                While recR.Read
                    ' Each Add builds a clsVoyagerStation, which opens its own connection and
                    ' queries the row again while this reader is still open, so N stations mean
                    ' N+1 queries.
                    If recR("StationNumber") IsNot DBNull.Value Then
                        Add(New clsVoyagerStation(recR("StationNumber").ToString, VesselsConnectionString))
                    End If
                End While
                recR.Close()
                conn.Close()
            Catch ex As System.Exception
                ' Errors here are caught without any message; the list keeps whatever stations
                ' were added before the failure.
                conn.Close()
            End Try
        Else

        End If


    End Sub

    Private disposedValue As Boolean

    ''' <summary>
    ''' Only marks the list as disposed; the stations it holds are not disposed.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
