' Reads and updates the single MAC_RunHours column of the MAComponents row whose MAC_ItemStamp
' matches this object's stamp. The stamp-taking constructor loads the current value, keeping 0
' when the column is NULL, no row matches, the connection string is empty or the query fails. The
' other constructor only generates a fresh GUID stamp. After the caller sets RunHours, UpdateEdit
' writes it back if the row exists and returns the affected row count or a negative code.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class _clsExRunHour : Implements IDisposable

    ' Properties
    Private _ItemStamp As String
    Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Private _RunHours As Integer
    Property RunHours() As Integer
        Get
            Return _RunHours
        End Get
        Set(ByVal value As Integer)
            _RunHours = value
        End Set
    End Property

    Private _ConnectionString As String
    Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' A fresh GUID matches no MAComponents row, so UpdateEdit on this object returns -2 unless
    ''' ItemStamp is replaced first.
    ''' </summary>
    Public Sub New(VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _RunHours = 0

        '-- Set objects property (dependancies)
        _ConnectionString = VesselConnectionString
    End Sub

    Public Sub New(ItemStamp As String, VesselConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            ' Preset to 0 so the value is defined even when the lookup is skipped, finds no row or
            ' throws.
            _RunHours = 0

            '-- Set objects property (dependancies)
            _ConnectionString = VesselConnectionString

            '-- 
            '-- Get data from database
            '-- 
            If _ConnectionString <> "" Then
                Dim connection_001 As New SqlClient.SqlConnection(_ConnectionString)

                ' Parameterized and reading only the one column this class holds; a NULL value is
                ' mapped to 0 below.
                Dim query As String = "SELECT MAC_RunHours FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
                Dim command As New SqlCommand(query, connection_001)
                command.Parameters.AddWithValue("@MAC_ItemStamp", Me._ItemStamp)

                Try
                    connection_001.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader()
                    If reader.Read() Then

                        If reader("MAC_RunHours") Is DBNull.Value Then
                            _RunHours = 0
                        Else
                            _RunHours = reader("MAC_RunHours")
                        End If

                    Else

                        _RunHours = 0

                    End If
                    reader.Close()
                    connection_001.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExRunHour_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Finally closes the connection on both paths; calling Close on an already
                    ' closed SqlConnection raises no error, so the second Close after success does
                    ' nothing.
                    connection_001.Close()
                End Try

            End If
        Else

            _ItemStamp = System.Guid.NewGuid.ToString
            _RunHours = 0
            '-- Set objects property (dependancies)
            _ConnectionString = VesselConnectionString

        End If

    End Sub

    ''' <summary>
    ''' Writes RunHours to the existing row for this stamp. Returns the row count (normally 1), -2
    ''' when no row has the stamp, -4 without a connection string, and 0 after an exception, because
    ''' return_value is then never assigned.
    ''' </summary>
    Public Function UpdateEdit() As Integer

        Dim return_value As Integer

        If _ConnectionString <> "" Then

            Dim connection_001 As New SqlClient.SqlConnection(_ConnectionString)


            Dim query As String = "SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
            Dim command As New SqlCommand(query, connection_001)
            command.Parameters.AddWithValue("@MAC_ItemStamp", Me._ItemStamp)

            Try
                connection_001.Open()
                Dim reader As SqlDataReader = command.ExecuteReader()
                If reader.Read() Then
                    ' Closed before the UPDATE runs, because a SqlConnection allows only one open
                    ' reader at a time.
                    reader.Close()

                    query = "UPDATE MAComponents SET MAC_RunHours=@MAC_RunHours WHERE MAC_ItemStamp=@MAC_ItemStamp"
                    Dim command_7_2 As New SqlCommand(query, connection_001)
                    command_7_2.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    command_7_2.Parameters.AddWithValue("@MAC_RunHours", _RunHours)
                    Dim rows As Integer = command_7_2.ExecuteNonQuery()
                    connection_001.Close()

                    return_value = rows
                    ' A Return inside the Try still runs the Finally, which closes the connection
                    ' again.
                    Return return_value
                Else
                    reader.Close()
                    connection_001.Close()

                    return_value = -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExRunHour_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                connection_001.Close()
            End Try

        Else

            return_value = -4

        End If
        Return return_value

    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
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
#End Region

End Class
