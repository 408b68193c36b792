''' <summary>
''' Holds one row of the MALocations table in memory and moves it to and from a SQL Server database.
''' A constructor, LoadByItemStamp or LoadByName fills the fields from the row found by item stamp
''' or by title. Callers then change the properties and save them with UpdateNew, UpdateEdit or
''' UpdateDelete. Each of these first checks whether the row exists, then writes it, then records
''' the change through clsExportLogger. All database work uses the connection string stored on the
''' instance, except IsLocation, which takes its own. Database errors are shown in a DevExpress
''' message box, or are dropped silently in GetPartsInvolved, rather than thrown, so callers get
''' default or partly loaded state instead of an exception.
''' </summary>
Public Class clsMALocation : Implements IDisposable
    ''' <summary>
    ''' Key of the row in MALocations. New objects get a fresh GUID string. UpdateEdit, UpdateDelete
    ''' and GetPartsInvolved all find their rows through this value.
    ''' </summary>
    Private _ItemStamp As String
    Private _IsDeleted As Boolean
    Private _LocationTitle As String
    Private _GeneralDepartment As String
    Private _LocationIncharged As String
    Private _LocationDescription As String
    ''' <summary>
    ''' Used by every database method except IsLocation. An empty value makes the load methods skip
    ''' the query and makes the Update methods return -4.
    ''' </summary>
    Private _ConnectionString As String

    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value

        End Set
    End Property
    Public Property LocationTitle() As String
        Get
            Return _LocationTitle
        End Get
        Set(ByVal value As String)
            _LocationTitle = value
        End Set
    End Property
    Public Property GeneralDepartment() As String
        Get
            Return _GeneralDepartment
        End Get
        Set(ByVal value As String)
            _GeneralDepartment = value
        End Set
    End Property
    Public Property LocationIncharged() As String
        Get
            Return _LocationIncharged
        End Get
        Set(ByVal value As String)
            _LocationIncharged = value
        End Set
    End Property
    Public Property LocationDescription() As String
        Get
            Return _LocationDescription
        End Get
        Set(ByVal value As String)
            _LocationDescription = value
        End Set
    End Property
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value

        End Set
    End Property

    ''' <summary>
    ''' Builds a new, unsaved location with a fresh GUID stamp and empty text fields. Nothing is
    ''' read from the database; UpdateNew must be called to store it.
    ''' </summary>
    Public Sub New(VesselConnectionString As String)
        Me._ItemStamp = Guid.NewGuid().ToString()
        _ConnectionString = VesselConnectionString
        Me._IsDeleted = False
        Me._LocationTitle = ""
        Me._GeneralDepartment = ""
        Me._LocationIncharged = ""
        Me._LocationDescription = ""
    End Sub
    ''' <summary>
    ''' Loads the row whose MAL_ItemStamp equals ItemStamp. An empty ItemStamp falls through to the
    ''' else branch and behaves like the one-argument constructor.
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)
        If Not ItemStamp = "" Then
            Me._ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With an empty connection string, only the stamp and connection string are set. The
            ' other fields keep their language defaults: Nothing for the strings and False for
            ' IsDeleted.
            If Not VesselConnectionString = "" Then
                Dim conn As New SqlClient.SqlConnection(_ConnectionString)
                Dim sql As String
                sql = "SELECT * FROM MALocations WHERE MAL_ItemStamp=@MAL_ItemStamp"
                Dim cmd As New SqlClient.SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@MAL_ItemStamp", Me._ItemStamp)
                Try
                    conn.Open()
                    Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    If rd.Read Then
                        ' Each column is tested for DBNull before it is assigned, because
                        ' assigning DBNull.Value to a String or Boolean field would throw. A NULL
                        ' title becomes "" and a NULL deleted flag becomes False.
                        If rd("MAL_IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            ' The column value is converted to Boolean implicitly, so the column
                            ' must hold something VB can convert, such as a bit.
                            Me._IsDeleted = rd("MAL_IsDeleted")
                        End If
                        If rd("MAL_LocationTitle") Is DBNull.Value Then
                            Me._LocationTitle = ""
                        Else
                            Me._LocationTitle = rd("MAL_LocationTitle").ToString()
                        End If
                        If rd("MAL_GeneralDepartment") Is DBNull.Value Then
                            Me._GeneralDepartment = ""
                        Else
                            Me._GeneralDepartment = rd("MAL_GeneralDepartment").ToString()
                        End If
                        If rd("MAL_LocationIncharged") Is DBNull.Value Then
                            Me._LocationIncharged = ""
                        Else
                            Me._LocationIncharged = rd("MAL_LocationIncharged").ToString()
                        End If
                        If rd("MAL_LocationDescription") Is DBNull.Value Then
                            Me._LocationDescription = ""
                        Else
                            Me._LocationDescription = rd("MAL_LocationDescription").ToString()
                        End If


                    Else
                        ' When no row matches, the caller's stamp is kept and the text fields are
                        ' blanked. A later UpdateNew would then insert a row under that same
                        ' stamp.
                        _ConnectionString = VesselConnectionString
                        Me._IsDeleted = False
                        Me._LocationTitle = ""
                        Me._GeneralDepartment = ""
                        Me._LocationIncharged = ""
                        Me._LocationDescription = ""
                    End If
                    ' The reader and connection are closed only on the success path. If Read or a
                    ' conversion throws, the Catch closes only the connection and the reader
                    ' object is just dropped.
                    rd.Close()
                    conn.Close()
                Catch ex As Exception
                    conn.Close()
                    ' The error is shown to the user, and the object is left holding whatever
                    ' fields were assigned before the failure.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            Me._ItemStamp = Guid.NewGuid().ToString()
            _ConnectionString = VesselConnectionString
            Me._IsDeleted = False
            Me._LocationTitle = ""
            Me._GeneralDepartment = ""
            Me._LocationIncharged = ""
            Me._LocationDescription = ""
        End If


    End Sub

    ''' <summary>
    ''' Works the same way as the lookup constructor, but uses the ConnectionString already on the
    ''' instance and never changes it. A missing row keeps the given stamp and clears the other
    ''' fields.
    ''' </summary>
    Public Sub LoadByItemStamp(ItemStamp As String)
        If Not ItemStamp = "" Then
            Me._ItemStamp = ItemStamp
            ' An empty ConnectionString means only the stamp is replaced. The other fields keep
            ' their previous values, which may come from an earlier load.
            If Not ConnectionString = "" Then
                Dim conn As New SqlClient.SqlConnection(ConnectionString)
                Dim sql As String
                sql = "SELECT * FROM MALocations WHERE MAL_ItemStamp=@MAL_ItemStamp"
                Dim cmd As New SqlClient.SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@MAL_ItemStamp", Me._ItemStamp)
                Try
                    conn.Open()
                    Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    If rd.Read Then
                        If rd("MAL_IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = rd("MAL_IsDeleted")
                        End If
                        If rd("MAL_LocationTitle") Is DBNull.Value Then
                            Me._LocationTitle = ""
                        Else
                            Me._LocationTitle = rd("MAL_LocationTitle").ToString()
                        End If
                        If rd("MAL_GeneralDepartment") Is DBNull.Value Then
                            Me._GeneralDepartment = ""
                        Else
                            Me._GeneralDepartment = rd("MAL_GeneralDepartment").ToString()
                        End If
                        If rd("MAL_LocationIncharged") Is DBNull.Value Then
                            Me._LocationIncharged = ""
                        Else
                            Me._LocationIncharged = rd("MAL_LocationIncharged").ToString()
                        End If
                        If rd("MAL_LocationDescription") Is DBNull.Value Then
                            Me._LocationDescription = ""
                        Else
                            Me._LocationDescription = rd("MAL_LocationDescription").ToString()
                        End If


                    Else

                        Me._IsDeleted = False
                        Me._LocationTitle = ""
                        Me._GeneralDepartment = ""
                        Me._LocationIncharged = ""
                        Me._LocationDescription = ""
                    End If
                    rd.Close()
                    conn.Close()
                Catch ex As Exception
                    conn.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty argument turns the object into a fresh unsaved location: a new GUID is
            ' assigned and the fields are reset without touching the database.
            Me._ItemStamp = Guid.NewGuid().ToString()

            Me._IsDeleted = False
            Me._LocationTitle = ""
            Me._GeneralDepartment = ""
            Me._LocationIncharged = ""
            Me._LocationDescription = ""
        End If


    End Sub

    ''' <summary>
    ''' Looks up a location by its title instead of its stamp. Only the first row the reader returns
    ''' is used. With no ORDER BY, which duplicate-titled row wins depends on the database.
    ''' </summary>
    Public Sub LoadByName(LocationName As String)
        If Not LocationName = "" Then
            ' The title is assigned before the query. If ConnectionString is empty, the object
            ' keeps this title and its old stamp and other fields.
            Me._LocationTitle = LocationName
            If Not ConnectionString = "" Then
                Dim conn As New SqlClient.SqlConnection(ConnectionString)
                Dim sql As String
                sql = "SELECT * FROM MALocations WHERE MAL_LocationTitle=@MAL_LocationTitle"
                Dim cmd As New SqlClient.SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@MAL_LocationTitle", Me._LocationTitle)
                Try
                    conn.Open()
                    Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    If rd.Read Then
                        ' The stamp is read from the row here, unlike the stamp-based loads, so
                        ' after a match the object points at that row for UpdateEdit and
                        ' UpdateDelete.
                        If rd("MAL_ItemStamp") Is DBNull.Value Then
                            Me._ItemStamp = ""
                        Else
                            Me._ItemStamp = rd("MAL_ItemStamp").ToString()
                        End If
                        If rd("MAL_IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = rd("MAL_IsDeleted")
                        End If
                        If rd("MAL_GeneralDepartment") Is DBNull.Value Then
                            Me._GeneralDepartment = ""
                        Else
                            Me._GeneralDepartment = rd("MAL_GeneralDepartment").ToString()
                        End If
                        If rd("MAL_LocationIncharged") Is DBNull.Value Then
                            Me._LocationIncharged = ""
                        Else
                            Me._LocationIncharged = rd("MAL_LocationIncharged").ToString()
                        End If
                        If rd("MAL_LocationDescription") Is DBNull.Value Then
                            Me._LocationDescription = ""
                        Else
                            Me._LocationDescription = rd("MAL_LocationDescription").ToString()
                        End If


                    Else
                        ' On a miss, even the requested title and the stamp are cleared to "", so
                        ' the object does not keep a name that was never found.
                        Me._ItemStamp = ""
                        Me._IsDeleted = False
                        Me._LocationTitle = ""
                        Me._GeneralDepartment = ""
                        Me._LocationIncharged = ""
                        Me._LocationDescription = ""
                    End If
                    rd.Close()
                    conn.Close()
                Catch ex As Exception
                    conn.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty name clears every field, including the stamp, to "". No new GUID is made
            ' here, which differs from LoadByItemStamp.
            Me._ItemStamp = ""
            Me._IsDeleted = False
            Me._LocationTitle = ""
            Me._GeneralDepartment = ""
            Me._LocationIncharged = ""
            Me._LocationDescription = ""
        End If

    End Sub

    ''' <summary>
    ''' Uses only the connection string passed in, not the instance one; the local ConnectionString
    ''' hides the property. Only rows not soft-deleted count. Any error is shown in a message box
    ''' and gives False.
    ''' </summary>
    Public Function IsLocation(LocationName As String, DatabaseConnectionString As String) As Boolean

        ' This local hides the class property of the same name for the rest of the method, so
        ' references below never touch the instance connection string.
        Dim ConnectionString As String = DatabaseConnectionString
        Dim Result As Boolean = False
        If Not ConnectionString = "" Then
            Dim conn As New SqlClient.SqlConnection(ConnectionString)
            Dim sql As String
            sql = "SELECT * FROM MALocations WHERE MAL_LocationTitle=@MAL_LocationTitle AND MAL_IsDeleted='False'"
            Dim cmd As New SqlClient.SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@MAL_LocationTitle", LocationName)
            Try
                conn.Open()
                Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader()
                ' The loop reads every matching row, but one row is enough to set Result to True.
                ' For example, two live rows titled "Engine Room" give True, and zero rows leave
                ' it False.
                Do While rd.Read
                    Result = True
                Loop
                rd.Close()
                conn.Close()
            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return Result
    End Function


    ''' <summary>
    ''' Returns "number - title" strings for the live part components whose MAC_LocationItemStamp
    ''' equals this object's stamp. They are ordered by MAC_ComponentTreeNumber. For example, a
    ''' component numbered 12 and titled Pump gives "12 - Pump".
    ''' </summary>
    Public Function GetPartsInvolved() As ArrayList
        Dim Results As New ArrayList
        Dim Str As String = ""
        ' With an empty connection string, the method returns an empty list without querying.
        If Not _ConnectionString = "" Then
            Dim conn As New SqlClient.SqlConnection(_ConnectionString)
            Dim sql As String
            sql = "SELECT MAC_ComponentNumber, MAC_ComponentTitleEng FROM MAComponents " &
                "WHERE MAC_IsDeleted='False' AND MAC_IsPart='True' AND MAC_LocationItemStamp=@MAC_LocationItemStamp " &
                "ORDER BY MAC_ComponentTreeNumber"

            Dim cmd As New SqlClient.SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@MAC_LocationItemStamp", _ItemStamp)
            Try
                conn.Open()
                Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader()
                Do While rd.Read
                    ' ToString on a NULL column yields an empty string rather than throwing, so a
                    ' part without a number still produces " - title".
                    Str = rd("MAC_ComponentNumber").ToString & " - " & rd("MAC_ComponentTitleEng").ToString
                    Results.Add(Str)
                Loop
                rd.Close()
                conn.Close()
            Catch ex As Exception
                ' Errors are dropped without a message, and the list is returned with whatever
                ' rows were added before the failure, possibly none.
                conn.Close()
            End Try
        End If
        Return Results
    End Function

    ''' <summary>
    ''' Inserts this object as a new row unless a row with the same title already exists, deleted or
    ''' not. Returns the affected-row count, -1 for an existing title, -4 for an empty connection
    ''' string, and 0 after a caught exception, because the Catch path reaches End Function without
    ''' a Return.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If Not ConnectionString = "" Then
            Dim conn As New SqlClient.SqlConnection(ConnectionString)
            Dim sql As String
            sql = "SELECT * FROM MALocations WHERE MAL_LocationTitle=@MAL_LocationTitle"
            Dim cmd As New SqlClient.SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@MAL_LocationTitle", Me._LocationTitle)
            Try
                conn.Open()
                Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader()
                ' The duplicate check is by title only; the stamp is not checked here, so
                ' uniqueness of the stamp rests on the GUID or on how the caller got it.
                If Not rd.Read Then
                    ' The reader must be closed before cmdB runs on the same connection, because a
                    ' SqlConnection cannot run a second command while a reader is open unless
                    ' multiple active result sets are enabled.
                    rd.Close()
                    ' The INSERT lists no column names, so the six values must stay in the table's
                    ' column order: stamp, deleted flag, title, department, in-charge,
                    ' description.
                    sql = "INSERT INTO MALocations VALUES (@MAL_ItemStamp, @MAL_IsDeleted, @MAL_LocationTitle, @MAL_GeneralDepartment, @MAL_LocationIncharged, @MAL_LocationDescription)"
                    Dim cmdB As New SqlClient.SqlCommand(sql, conn)
                    cmdB.Parameters.AddWithValue("@MAL_ItemStamp", Me._ItemStamp)
                    cmdB.Parameters.AddWithValue("@MAL_IsDeleted", Me._IsDeleted)
                    cmdB.Parameters.AddWithValue("@MAL_LocationTitle", Me._LocationTitle)
                    cmdB.Parameters.AddWithValue("@MAL_GeneralDepartment", Me._GeneralDepartment)
                    cmdB.Parameters.AddWithValue("@MAL_LocationIncharged", Me._LocationIncharged)
                    cmdB.Parameters.AddWithValue("@MAL_LocationDescription", Me._LocationDescription)
                    Dim iResult As Integer = cmdB.ExecuteNonQuery
                    conn.Close()

                    ' The export log entry is written only after the insert has run and the
                    ' connection is closed. It is given the stamp, the operation code "N" and the
                    ' instance connection string, and IsFromExport and SyncFileName are passed
                    ' through.
                    Dim myExportLogger As New clsExportLogger("_clsExMALocation", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    myExportLogger.UpdateNewEntry(IsFromExport)

                    Return iResult
                Else
                    conn.Close()
                    Return -1

                End If

            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Rewrites the text fields of the row whose stamp matches this object. Returns the
    ''' affected-row count, -2 if no such row exists, -4 for an empty connection string, and 0 after
    ''' a caught exception.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If Not ConnectionString = "" Then
            Dim conn As New SqlClient.SqlConnection(ConnectionString)
            Dim sql As String
            sql = "SELECT * FROM MALocations WHERE MAL_ItemStamp=@MAL_ItemStamp"
            Dim cmd As New SqlClient.SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@MAL_ItemStamp", Me._ItemStamp)
            Try
                conn.Open()
                Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader()
                If rd.Read Then
                    rd.Close()
                    ' MAL_ItemStamp is set to the same value it is matched on, so the key never
                    ' changes. MAL_IsDeleted is not in the SET list, so an edit neither restores
                    ' nor deletes a row.
                    sql = "UPDATE MALocations SET MAL_ItemStamp=@MAL_ItemStamp, MAL_LocationTitle=@MAL_LocationTitle, " &
                        "MAL_GeneralDepartment=@MAL_GeneralDepartment, " &
                        "MAL_LocationIncharged=@MAL_LocationIncharged, " &
                        "MAL_LocationDescription=@MAL_LocationDescription " &
                        "WHERE MAL_ItemStamp=@MAL_ItemStamp"
                    Dim cmdB As New SqlClient.SqlCommand(sql, conn)
                    cmdB.Parameters.AddWithValue("@MAL_ItemStamp", Me._ItemStamp)
                    ' No title-uniqueness check is made here, unlike UpdateNew, so an edit can
                    ' give two rows the same title. LoadByName and IsLocation then see more than
                    ' one match.
                    cmdB.Parameters.AddWithValue("@MAL_LocationTitle", Me._LocationTitle)
                    cmdB.Parameters.AddWithValue("@MAL_GeneralDepartment", Me._GeneralDepartment)
                    cmdB.Parameters.AddWithValue("@MAL_LocationIncharged", Me._LocationIncharged)
                    cmdB.Parameters.AddWithValue("@MAL_LocationDescription", Me._LocationDescription)
                    Dim iResult As Integer = cmdB.ExecuteNonQuery
                    conn.Close()


                    ' Logged with operation code "E" under the same stamp, after the update and
                    ' after the connection is closed.
                    Dim myExportLogger As New clsExportLogger("_clsExMALocation", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    myExportLogger.UpdateNewEntry(IsFromExport)

                    Return iResult
                Else
                    conn.Close()
                    Return -2
                End If
            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If

    End Function
    ''' <summary>
    ''' Marks the row as deleted instead of removing it, so it stays in the table and the
    ''' stamp-based loads can still read it. IsLocation no longer counts it. Returns the
    ''' affected-row count, -3 if the stamp is not found, -4 for an empty connection string, and 0
    ''' after a caught exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If Not ConnectionString = "" Then
            Dim conn As New SqlClient.SqlConnection(ConnectionString)
            Dim sql As String
            sql = "SELECT * FROM MALocations WHERE MAL_ItemStamp=@MAL_ItemStamp"
            Dim cmd As New SqlClient.SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@MAL_ItemStamp", Me._ItemStamp)
            Try
                conn.Open()
                Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader()
                If rd.Read Then
                    rd.Close()

                    sql = "UPDATE MALocations SET MAL_IsDeleted=@MAL_IsDeleted WHERE MAL_ItemStamp=@MAL_ItemStamp"
                    Dim cmdB As New SqlClient.SqlCommand(sql, conn)
                    ' The flag is set after the update runs, so the object and the row agree.

                    cmdB.Parameters.AddWithValue("@MAL_ItemStamp", Me._ItemStamp)
                    ' A Boolean True parameter is sent, while the other queries compare the flag
                    ' with the string 'False'. Both forms work for a bit column in SQL Server.
                    cmdB.Parameters.AddWithValue("@MAL_IsDeleted", True)
                    Dim iResult As Integer = cmdB.ExecuteNonQuery
                    Me._IsDeleted = True
                    conn.Close()


                    ' Logged with operation code "D" under the same stamp, once the row is flagged
                    ' and the connection is closed.
                    Dim myExportLogger As New clsExportLogger("_clsExMALocation", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    myExportLogger.UpdateNewEntry(IsFromExport)

                    Return iResult
                Else
                    conn.Close()
                    Return -3
                End If
            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If

    End Function

    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Neither branch releases anything, because the class holds no open connections between
        ' calls. The flag only records that Dispose has already run.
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
        ' Tells the runtime that the finalizer does not need to run for this object once Dispose
        ' has been called.
        GC.SuppressFinalize(Me)
    End Sub

End Class
