' Represents one row of the OPTData table, pairing an integrated Tm value and a Tm range with a
' description, a trim value and comments, keyed by a GUID string in ItemStamp. Objects are built
' in one of three ways: empty, from four given values, or by looking up the stored row whose range
' holds a given Tm in the database named by a connection string. UpdateNew writes the object as a
' new row, but only when no row with the same stamp is stored yet. Database errors are shown to
' the user in a message box rather than thrown.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class clsOPTITm
    Implements IDisposable

    ''' <summary>
    ''' Holds the last connection string passed to the lookup constructor or to UpdateNew; the other
    ''' constructors set it to an empty string.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' GUID text from every constructor path except a matched database row, where the stored
    ''' OPD_ItemStamp is used (an empty string when it is NULL); UpdateNew relies on it to decide
    ''' between inserting and skipping.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property TmIntegrated As Single
    Public Property TmRangeFrom As Single
    ''' <summary>
    ''' TmRangeFrom is inclusive and TmRangeTo exclusive in every range test, so a range of 7.0 to
    ''' 8.0 covers 7.0 but not 8.0.
    ''' </summary>
    Public Property TmRangeTo As Single
    Public Property TmRangeDescription As String
    Public Property Trim As Single
    Public Property Comments As String

    ''' <summary>
    ''' Gives a fresh stamp with all numbers zero and all strings empty, as a blank item ready to be
    ''' filled and saved.
    ''' </summary>
    Public Sub New()

        _ItemStamp = Guid.NewGuid.ToString

        _TmIntegrated = 0
        _TmRangeFrom = 0
        _TmRangeTo = 0
        _TmRangeDescription = ""

        _Trim = 0

        _Comments = ""
        _ConnectionString = ""
    End Sub
    ''' <summary>
    ''' Builds an item for a known range; trim starts at zero and comments empty, so these must be
    ''' set before UpdateNew if they matter.
    ''' </summary>
    Public Sub New(ByVal TmIntegrated As Single, ByVal TmRangeFrom As Single, ByVal TmRangeTo As Single, ByVal TmRangeDescription As String)

        _ItemStamp = Guid.NewGuid.ToString

        _TmIntegrated = TmIntegrated
        _TmRangeFrom = TmRangeFrom
        _TmRangeTo = TmRangeTo
        _TmRangeDescription = TmRangeDescription

        _Trim = 0

        _Comments = ""
        _ConnectionString = ""
    End Sub
    ''' <summary>
    ''' Looks up the stored row whose range contains Tm and copies all seven columns. A Tm of zero
    ''' or an empty connection string skips the database entirely and yields a fresh stamp with zero
    ''' trim and empty comments.
    ''' </summary>
    Public Sub New(ByVal Tm As Single, ByVal VesselConnectionString As String)

        If Not Tm = 0 Then
            If VesselConnectionString <> "" Then
                _ConnectionString = VesselConnectionString

                Dim connection As New SqlConnection(_ConnectionString)
                ' Half-open match: with a row spanning 7.0 to 8.0, Tm 7.5 matches and Tm 8.0 does
                ' not. There is no ORDER BY, so with overlapping ranges the server decides which
                ' row comes first, and only that first row read is used.
                Dim sql As String = "SELECT * FROM OPTData WHERE @Tm>=OPD_TmRangeFrom AND @Tm<OPD_TmRangeTo"
                Dim command As New SqlCommand(sql, connection)
                command.Parameters.AddWithValue("@Tm", Tm)
                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader()
                    If reader.Read Then
                        If reader.Item("OPD_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = reader.Item("OPD_ItemStamp").ToString
                        End If

                        If reader.Item("OPD_TmIntegrated") Is DBNull.Value Then
                            _TmIntegrated = 0
                        Else
                            ' The column value is converted implicitly to Single on assignment;
                            ' NULL columns become zero or an empty string instead.
                            _TmIntegrated = reader.Item("OPD_TmIntegrated")
                        End If

                        If reader.Item("OPD_TmRangeFrom") Is DBNull.Value Then
                            _TmRangeFrom = 0
                        Else
                            _TmRangeFrom = reader.Item("OPD_TmRangeFrom")
                        End If

                        If reader.Item("OPD_TmRangeTo") Is DBNull.Value Then
                            _TmRangeTo = 0
                        Else
                            _TmRangeTo = reader.Item("OPD_TmRangeTo")
                        End If

                        If reader.Item("OPD_TmRangeDescription") Is DBNull.Value Then
                            _TmRangeDescription = ""
                        Else
                            _TmRangeDescription = reader.Item("OPD_TmRangeDescription").ToString
                        End If

                        If reader.Item("OPD_Trim") Is DBNull.Value Then
                            _Trim = 0
                        Else
                            _Trim = reader.Item("OPD_Trim")
                        End If

                        If reader.Item("OPD_Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = reader.Item("OPD_Comments").ToString
                        End If
                    Else
                        ' No stored range holds Tm: the item gets a new stamp, zero trim and empty
                        ' comments, while ConnectionString keeps the given string.
                        _ItemStamp = Guid.NewGuid.ToString
                        _TmIntegrated = TmIntegrated
                        _TmRangeFrom = TmRangeFrom
                        _TmRangeTo = TmRangeTo
                        _TmRangeDescription = TmRangeDescription
                        _Trim = 0
                        _Comments = ""
                    End If

                    reader.Close()
                    connection.Close()

                Catch ex As Exception
                    ' A failed open or read is reported in a message box and not rethrown, so the
                    ' caller gets an object with whatever fields were set before the error.
                    Dim mymessage As String = ex.Message.ToString
                    XtraMessageBox.Show(mymessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    connection.Close()
                End Try
            Else
                _ItemStamp = Guid.NewGuid.ToString
                _TmIntegrated = TmIntegrated
                _TmRangeFrom = TmRangeFrom
                _TmRangeTo = TmRangeTo
                _TmRangeDescription = TmRangeDescription
                _Trim = 0
                _Comments = ""
                _ConnectionString = ""
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _TmIntegrated = TmIntegrated
            _TmRangeFrom = TmRangeFrom
            _TmRangeTo = TmRangeTo
            _TmRangeDescription = TmRangeDescription
            _Trim = 0
            _Comments = ""
            _ConnectionString = ""
        End If
    End Sub

    ''' <summary>
    ''' Inserts this item as a new OPTData row. It returns the affected row count (1 for a plain
    ''' insert), -1 when a row with the same ItemStamp already exists, and -4 for an empty
    ''' connection string. If an exception occurs, the message is shown and the function ends
    ''' without a Return, so it yields the Integer default 0.
    ''' </summary>
    Public Function UpdateNew(ByVal VesselConnectionString As String) As Integer
        If VesselConnectionString <> "" Then
            ' The string is remembered even when the insert later fails.
            _ConnectionString = VesselConnectionString

            Dim connection As New SqlConnection(_ConnectionString)
            Dim sql As String = "SELECT * FROM OPTData WHERE OPD_ItemStamp=@OPD_ItemStamp"
            Dim command As New SqlCommand(sql, connection)
            command.Parameters.AddWithValue("@OPD_ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader()
                If Not reader.Read Then
                    ' The reader must be closed before the insert runs on the same connection. A
                    ' SqlConnection cannot run another command while a reader on it is open unless
                    ' multiple active result sets are enabled.
                    reader.Close()

                    ' VALUES has no column list, so the table's columns must be in exactly this
                    ' order: stamp, integrated Tm, range from, range to, description, trim,
                    ' comments.
                    sql = "INSERT INTO OPTData VALUES " _
                        & "(@OPD_ItemStamp, @OPD_TmIntegrated, @OPD_TmRangeFrom, @OPD_TmRangeTo, @OPD_TmRangeDescription, @OPD_Trim, @OPD_Comments)"

                    Dim command_append As New SqlCommand(sql, connection)
                    command_append.Parameters.AddWithValue("@OPD_ItemStamp", _ItemStamp)
                    command_append.Parameters.AddWithValue("@OPD_TmIntegrated", _TmIntegrated)
                    command_append.Parameters.AddWithValue("@OPD_TmRangeFrom", _TmRangeFrom)
                    command_append.Parameters.AddWithValue("@OPD_TmRangeTo", _TmRangeTo)
                    command_append.Parameters.AddWithValue("@OPD_TmRangeDescription", _TmRangeDescription)
                    command_append.Parameters.AddWithValue("@OPD_Trim", _Trim)
                    command_append.Parameters.AddWithValue("@OPD_Comments", _Comments)

                    Dim return_value = command_append.ExecuteNonQuery()
                    connection.Close()

                    Return return_value
                Else
                    connection.Close()
                    ' An existing stamp means this item is already stored; nothing is written.
                    Return -1
                End If
            Catch ex As Exception
                Dim mymessage As String = ex.Message.ToString
                XtraMessageBox.Show(mymessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                connection.Close()
            End Try
        Else
            Return -4
        End If

    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Dispose only sets this flag; the fields are strings and Singles with nothing to release.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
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
