' Keeps one unit record in memory and moves it to and from the MAUnits table through the vessels
' connection string. A caller gets an instance from one of three constructors, either blank with a
' fresh GUID stamp or filled by stamp, or refills an existing one with a LoadBy method. It then
' edits the properties and calls UpdateNew, UpdateEdit, UpdateDelete, UpdateUnDelete or
' UpdateRemove. The other connection string is used only to list the unit's part components and to
' hand new, edit, delete and undelete operations to clsExportLogger, unless the call is an FTP
' synchronization. Every database method opens its own connection and closes it before returning.
' The loaders and update methods show a caught exception in a DevExpress message box, while the
' lookup functions swallow it and return their default.
Imports System.Data.SqlClient
Public Class clsMAUnit
    Implements IDisposable

    ''' <summary>
    ''' Key of the unit, matched against MAU_ItemStamp by every stamp load, edit, delete and remove.
    ''' The constructors and LoadByItemStamp set it to a new GUID string when no stamp is given,
    ''' while LoadByName and LoadByNameEng can leave it as an empty string.
    ''' </summary>
    Private _ItemStamp As String

    ''' <summary>
    ''' Soft-delete flag. IsUnit, the stamp lookups and the UpdateNew duplicate check only see rows
    ''' whose column equals 'False', a string SQL Server converts to bit 0.
    ''' </summary>
    Private _IsDeleted As Boolean
    Private _UnitTitle As String
    Private _UnitTitleEng As String
    Private _UnitDescription As String
    ''' <summary>
    ''' Last-change time. A NULL column loads as the current time, and every update path except
    ''' UpdateRemove removes the whole milliseconds before writing it.
    ''' </summary>
    Private _DateModified As DateTime

    'Active Connection String to Vessel
    Private _ConnectionString As String

    'Active Connection String to Vessels
    Private _VesselsConnectionString As String

    Public Property [ItemStamp]() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property [IsDeleted]() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    Public Property [UnitTitle]() As String
        Get
            Return _UnitTitle
        End Get
        Set(ByVal value As String)
            _UnitTitle = value
        End Set
    End Property
    Public Property [UnitTitleEng]() As String
        Get
            Return _UnitTitleEng
        End Get
        Set(ByVal value As String)
            _UnitTitleEng = value
        End Set
    End Property
    Public Property [UnitDescription]() As String
        Get
            Return _UnitDescription
        End Get
        Set(ByVal value As String)
            _UnitDescription = value
        End Set
    End Property
    Public Property [DateModified]() As DateTime
        Get
            Return _DateModified
        End Get
        Set(ByVal value As DateTime)
            _DateModified = value
        End Set
    End Property
    ''' <summary>
    ''' Read by GetPartsInvolved and by the export logging in the update methods. When it is empty,
    ''' parts come back as an empty list and no export entry is written.
    ''' </summary>
    Public Property [ConnectionString]() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' Used by every instance loader and update method for MAUnits. When it is empty, the loaders
    ''' run no query and the update methods return -4.
    ''' </summary>
    Public Property [VesselsConnectionString]() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    'New Factory Unit - Empty
    Sub New(ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        '   MODULE STAMP INITIALIZATION
        _ItemStamp = Guid.NewGuid.ToString

        ' The first argument becomes the connection used for parts and export logging, and the
        ' second the one used for MAUnits, so the order of the two arguments matters.
        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsConnectionString

        _IsDeleted = False
        _UnitTitle = ""
        _UnitTitleEng = ""
        _UnitDescription = ""
        ' A blank unit carries the current time, which UpdateNew later writes with its
        ' milliseconds removed.
        _DateModified = DateTime.Now
    End Sub

    '   New Factory Unit Module Item
    '   Search by Module Item Stamp 
    '   Serves as:
    '       (a) Load by the specified item stamp for Module usage
    '       (b) Prepares new instance of the object for Init Row if empty string is input
    Sub New(ByVal ItemStamp As String, ByVal relVesselConnectionString As String, ByVal relVesselsConnectionString As String, Optional ByVal IsFromExport As Boolean = False)

        '   Load by item stamp
        If ItemStamp <> "" Then
            ' With a non-empty stamp, the stamp is kept even if no row matches, so a later
            ' UpdateNew inserts a row under that same stamp.
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = relVesselConnectionString
            Me._VesselsConnectionString = relVesselsConnectionString

            ' The query runs only with a vessels connection string. Without one, the data fields
            ' keep their type defaults (Nothing strings, False, DateTime.MinValue) instead of the
            ' blanks the other branches assign.
            If Me.VesselsConnectionString <> "" Then
                Dim sqlConnection As New SqlConnection(Me._VesselsConnectionString)
                ' Only the first row returned is read, so if two rows ever share a stamp,
                ' whichever the server returns first is loaded.
                Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", Me._ItemStamp)

                Try
                    ' Open throws on a bad connection string or an unreachable server. The catch
                    ' below then closes the connection and shows the message, and the object keeps
                    ' whatever fields were set so far.
                    sqlConnection.Open()

                    Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader()

                    If sqlReader.Read Then
                        ' Each column is tested for DBNull first. NULL maps to an empty string,
                        ' False or the current time, and the Boolean and DateTime assignments in
                        ' particular would throw on DBNull.
                        If sqlReader("MAU_IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            ' The Object from the reader is converted to Boolean implicitly, which
                            ' the language permits only with Option Strict Off.
                            Me._IsDeleted = sqlReader("MAU_IsDeleted")
                        End If

                        If sqlReader("MAU_UnitTitle") Is DBNull.Value Then
                            Me._UnitTitle = ""
                        Else
                            Me._UnitTitle = sqlReader("MAU_UnitTitle").ToString
                        End If

                        If sqlReader("MAU_UnitTitleEng") Is DBNull.Value Then
                            Me._UnitTitleEng = ""
                        Else
                            Me._UnitTitleEng = sqlReader("MAU_UnitTitleEng").ToString
                        End If

                        If sqlReader("MAU_UnitDescription") Is DBNull.Value Then
                            Me._UnitDescription = ""
                        Else
                            Me._UnitDescription = sqlReader("MAU_UnitDescription").ToString
                        End If

                        If sqlReader("MAU_DateModified") Is DBNull.Value Then
                            Me._DateModified = Now
                        Else
                            Me._DateModified = sqlReader("MAU_DateModified")
                        End If

                    Else

                        ' When no row matches, the stamp and both connection strings stay and the
                        ' data fields are blanked, leaving an object ready for UpdateNew under the
                        ' requested stamp.
                        _ConnectionString = relVesselConnectionString
                        _VesselsConnectionString = relVesselsConnectionString

                        _IsDeleted = False
                        _UnitTitle = ""
                        _UnitTitleEng = ""
                        _UnitDescription = ""
                        _DateModified = DateTime.Now

                    End If

                    ' Nothing here uses Using blocks, so the reader and connection are closed
                    ' explicitly on success, and the catch closes the connection.
                    sqlReader.Close()
                    sqlConnection.Close()

                Catch ex As Exception
                    sqlConnection.Close()
                    ' The exception is not rethrown, so the caller still receives a constructed
                    ' object and only the message box reports the failure.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

            '   Prepare new instance of object for Init Row by Code and Update code
        Else
            '   MODULE STAMP INITIALIZATION
            Me._ItemStamp = Guid.NewGuid.ToString
            Me._ConnectionString = relVesselConnectionString
            Me._VesselsConnectionString = relVesselsConnectionString

            Me._IsDeleted = False
            Me._UnitTitle = ""
            Me._UnitTitleEng = ""
            Me._UnitDescription = ""
            Me._DateModified = DateTime.Now
        End If
    End Sub

    '--------------
    '----READONLY UNIT OBJECT
    Sub New(ByVal ReadOnlyUnit As Boolean, ByVal ItemStamp As String, ByVal VesselsConnectionString As String)
        '   Load by item stamp
        If ItemStamp <> "" Then
            ' Read-only form, told apart from the other overloads by its Boolean first parameter.
            ' The vessel connection string is set to empty, so on this object GetPartsInvolved
            ' returns an empty list and the update methods never create an export log entry.
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = ""
            Me._VesselsConnectionString = VesselsConnectionString

            ' With an empty vessels string no query runs, and the data fields keep their type
            ' defaults, as in the load-by-stamp constructor.
            If Me.VesselsConnectionString <> "" Then
                Dim sqlConnection As New SqlConnection(Me._VesselsConnectionString)
                Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", Me._ItemStamp)

                Try
                    sqlConnection.Open()

                    Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader()

                    ' Same column-to-field mapping and NULL defaults as the load-by-stamp
                    ' constructor.
                    If sqlReader.Read Then
                        If sqlReader("MAU_IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = sqlReader("MAU_IsDeleted")
                        End If

                        If sqlReader("MAU_UnitTitle") Is DBNull.Value Then
                            Me._UnitTitle = ""
                        Else
                            Me._UnitTitle = sqlReader("MAU_UnitTitle").ToString
                        End If

                        If sqlReader("MAU_UnitTitleEng") Is DBNull.Value Then
                            Me._UnitTitleEng = ""
                        Else
                            Me._UnitTitleEng = sqlReader("MAU_UnitTitleEng").ToString
                        End If

                        If sqlReader("MAU_UnitDescription") Is DBNull.Value Then
                            Me._UnitDescription = ""
                        Else
                            Me._UnitDescription = sqlReader("MAU_UnitDescription").ToString
                        End If

                        If sqlReader("MAU_DateModified") Is DBNull.Value Then
                            Me._DateModified = Now
                        Else
                            Me._DateModified = sqlReader("MAU_DateModified")
                        End If

                    Else
                        ' When no row matches, the fields are blanked, the requested stamp is
                        ' kept, and the vessel connection stays empty.
                        _ConnectionString = ""
                        _VesselsConnectionString = VesselsConnectionString

                        _IsDeleted = False
                        _UnitTitle = ""
                        _UnitTitleEng = ""
                        _UnitDescription = ""
                        _DateModified = DateTime.Now

                    End If

                    sqlReader.Close()
                    sqlConnection.Close()

                Catch ex As Exception
                    sqlConnection.Close()
                    ' As in the other constructor, the failure is only displayed, and the object
                    ' is returned as far as it was filled.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

            '   Prepare new instance of object for Init Row by Code and Update code
        Else
            '   MODULE STAMP INITIALIZATION
            Me._ItemStamp = Guid.NewGuid.ToString
            ' An empty stamp gives a fresh GUID and still no vessel connection, so a unit built
            ' this way can be inserted but not export-logged.
            Me._ConnectionString = ""
            Me._VesselsConnectionString = VesselsConnectionString

            Me._IsDeleted = False
            Me._UnitTitle = ""
            Me._UnitTitleEng = ""
            Me._UnitDescription = ""
            Me._DateModified = DateTime.Now
        End If
    End Sub

    'Loading procedures - by Name, by ItemStamp
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        '   Load by item stamp
        If ItemStamp <> "" Then
            ' Reuses the connection strings already on the object, so it can refresh an instance
            ' from any constructor. The stamp is overwritten before the query, so it stays even
            ' when no row is found.
            Me._ItemStamp = ItemStamp

            ' Without a vessels connection only the stamp changes, and the other fields keep their
            ' previous values.
            If Me.VesselsConnectionString <> "" Then
                Dim sqlConnection As New SqlConnection(Me.VesselsConnectionString)
                Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", Me._ItemStamp)

                Try
                    sqlConnection.Open()

                    Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader()

                    ' Only the first matching row is read, and its NULL columns get the same
                    ' defaults as in the constructors.
                    If sqlReader.Read Then
                        If sqlReader("MAU_IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = sqlReader("MAU_IsDeleted")
                        End If

                        If sqlReader("MAU_UnitTitle") Is DBNull.Value Then
                            Me._UnitTitle = ""
                        Else
                            Me._UnitTitle = sqlReader("MAU_UnitTitle").ToString
                        End If

                        If sqlReader("MAU_UnitTitleEng") Is DBNull.Value Then
                            Me._UnitTitleEng = ""
                        Else
                            Me._UnitTitleEng = sqlReader("MAU_UnitTitleEng").ToString
                        End If

                        If sqlReader("MAU_UnitDescription") Is DBNull.Value Then
                            Me._UnitDescription = ""
                        Else
                            Me._UnitDescription = sqlReader("MAU_UnitDescription").ToString
                        End If

                        If sqlReader("MAU_DateModified") Is DBNull.Value Then
                            Me._DateModified = Now
                        Else
                            Me._DateModified = sqlReader("MAU_DateModified")
                        End If

                    Else
                        ' When no row matches, the data fields are blanked and the new stamp and
                        ' both connection strings are kept, so the object can then be inserted
                        ' under that stamp.
                        Me._IsDeleted = False
                        Me._UnitTitle = ""
                        Me._UnitTitleEng = ""
                        Me._UnitDescription = ""
                        Me._DateModified = DateTime.Now
                    End If

                    sqlReader.Close()
                    sqlConnection.Close()

                Catch ex As Exception
                    sqlConnection.Close()
                    ' The error is only displayed, and the fields may be partly updated from
                    ' before the failure.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

            '   Prepare new instance of object for Init Row by Code and Update code
        Else
            '   MODULE STAMP INITIALIZATION
            Me._ItemStamp = Guid.NewGuid.ToString
            ' An empty stamp turns the object into a new blank unit with a fresh GUID, keeping
            ' both connection strings.
            Me._IsDeleted = False
            Me._UnitTitle = ""
            Me._UnitTitleEng = ""
            Me._UnitDescription = ""
            Me._DateModified = DateTime.Now
        End If
    End Sub

    Public Sub LoadByName(ByVal UnitName As String)
        '   Load by name
        If UnitName <> "" Then
            ' The title is stored before the query, so without a vessels connection only the title
            ' changes and the old stamp and other fields remain.
            Me._UnitTitle = UnitName

            If Me.VesselsConnectionString <> "" Then
                Dim sqlConnection As New SqlConnection(Me.VesselsConnectionString)
                ' There is no IsDeleted filter, so a soft-deleted unit with this title can be
                ' loaded. With several matches, only the first row returned is used.
                Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_UnitTitle=@MAU_UnitTitle", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@MAU_UnitTitle", Me._UnitTitle)

                Try
                    sqlConnection.Open()

                    Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader()

                    If sqlReader.Read Then
                        ' Unlike the stamp loaders, this reads the stamp from the row, so after a
                        ' match the object targets that row for UpdateEdit, UpdateDelete and
                        ' UpdateRemove.
                        If sqlReader("MAU_ItemStamp") Is DBNull.Value Then
                            Me._ItemStamp = ""
                        Else
                            Me._ItemStamp = sqlReader("MAU_ItemStamp").ToString
                        End If

                        If sqlReader("MAU_IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = sqlReader("MAU_IsDeleted")
                        End If

                        If sqlReader("MAU_UnitTitleEng") Is DBNull.Value Then
                            Me._UnitTitleEng = ""
                        Else
                            Me._UnitTitleEng = sqlReader("MAU_UnitTitleEng").ToString
                        End If

                        If sqlReader("MAU_UnitDescription") Is DBNull.Value Then
                            Me._UnitDescription = ""
                        Else
                            Me._UnitDescription = sqlReader("MAU_UnitDescription").ToString
                        End If

                        If sqlReader("MAU_DateModified") Is DBNull.Value Then
                            Me._DateModified = Now
                        Else
                            Me._DateModified = sqlReader("MAU_DateModified")
                        End If

                    Else
                        ' No match clears everything, including the title just set and the stamp.
                        ' After a query has run, an empty ItemStamp means no match, a NULL stamp
                        ' column or an empty name.
                        Me._ItemStamp = ""
                        Me._IsDeleted = False
                        Me._UnitTitle = ""
                        Me._UnitTitleEng = ""
                        Me._UnitDescription = ""
                        Me._DateModified = DateTime.Now
                    End If

                    sqlReader.Close()
                    sqlConnection.Close()

                Catch ex As Exception
                    sqlConnection.Close()
                    ' After a caught error, the title is already replaced, and other fields may
                    ' hold values from the previous unit or from a partly read row.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

            '   Prepare new instance of object for Init Row by Code and Update code
        Else
            ' An empty name blanks the object with an empty stamp, not a new GUID as
            ' LoadByItemStamp gives.
            Me._ItemStamp = ""
            Me._IsDeleted = False
            Me._UnitTitle = ""
            Me._UnitTitleEng = ""
            Me._UnitDescription = ""
            Me._DateModified = DateTime.Now
        End If
    End Sub

    Public Sub LoadByNameEng(ByVal UnitNameEng As String)
        '   Load by name
        If UnitNameEng <> "" Then
            ' Same flow as LoadByName but keyed on the English title. Here MAU_UnitTitle is read
            ' from the row instead of MAU_UnitTitleEng.
            Me._UnitTitleEng = UnitNameEng

            If Me.VesselsConnectionString <> "" Then
                Dim sqlConnection As New SqlConnection(Me.VesselsConnectionString)
                ' This query is not filtered by IsDeleted either, and only its first row is used.
                Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_UnitTitleEng=@MAU_UnitTitleEng", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@MAU_UnitTitleEng", Me._UnitTitleEng)

                Try
                    sqlConnection.Open()

                    Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader()

                    If sqlReader.Read Then
                        If sqlReader("MAU_ItemStamp") Is DBNull.Value Then
                            Me._ItemStamp = ""
                        Else
                            Me._ItemStamp = sqlReader("MAU_ItemStamp").ToString
                        End If

                        If sqlReader("MAU_IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = sqlReader("MAU_IsDeleted")
                        End If

                        If sqlReader("MAU_UnitTitle") Is DBNull.Value Then
                            Me._UnitTitle = ""
                        Else
                            Me._UnitTitle = sqlReader("MAU_UnitTitle").ToString
                        End If

                        If sqlReader("MAU_UnitDescription") Is DBNull.Value Then
                            Me._UnitDescription = ""
                        Else
                            Me._UnitDescription = sqlReader("MAU_UnitDescription").ToString
                        End If

                        If sqlReader("MAU_DateModified") Is DBNull.Value Then
                            Me._DateModified = Now
                        Else
                            Me._DateModified = sqlReader("MAU_DateModified")
                        End If

                    Else
                        ' Not-found reset mirrors LoadByName: the stamp and English title set
                        ' above are cleared too.
                        Me._ItemStamp = ""
                        Me._IsDeleted = False
                        Me._UnitTitle = ""
                        Me._UnitTitleEng = ""
                        Me._UnitDescription = ""
                        Me._DateModified = DateTime.Now
                    End If

                    sqlReader.Close()
                    sqlConnection.Close()

                Catch ex As Exception
                    sqlConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

            '   Prepare new instance of object for Init Row by Code and Update code
        Else
            Me._ItemStamp = ""
            Me._IsDeleted = False
            Me._UnitTitle = ""
            Me._UnitTitleEng = ""
            Me._UnitDescription = ""
            Me._DateModified = DateTime.Now
        End If
    End Sub

    ''' <summary>
    ''' Checks for an active unit with this title. The VesselsConnectionString parameter hides the
    ''' property of the same name inside this function, so the instance's own connection strings are
    ''' not used.
    ''' </summary>
    Public Function IsUnit(ByVal UnitName As String, ByVal VesselsConnectionString As String) As Boolean

        Dim strActiveSelectiveVessels As String = VesselsConnectionString

        Dim blnFound As Boolean = False

        ' An empty connection string returns False without querying.
        If strActiveSelectiveVessels <> "" Then
            Dim sqlConnection As New SqlConnection(strActiveSelectiveVessels)
            ' SQL Server converts the string 'False' to bit 0 for the comparison, so soft-deleted
            ' units do not count.
            Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_UnitTitle=@MAU_UnitTitle AND MAU_IsDeleted='False'", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAU_UnitTitle", UnitName)

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader()

                ' The loop reads every row just to set the flag. Any single row makes the result
                ' True.
                While sqlReader.Read
                    blnFound = True
                End While

                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                ' Errors are swallowed and the result stays False, so a failed query looks the
                ' same as a missing unit.
                sqlConnection.Close()
            End Try
        End If

        Return blnFound

    End Function

    ''' <summary>
    ''' Same check as IsUnit, keyed on the English title and also taking its connection string as an
    ''' argument.
    ''' </summary>
    Public Function IsUnitENG(ByVal UnitNameEng As String, ByVal VesselsConnectionString As String) As Boolean

        Dim strActiveSelectiveVessels As String = VesselsConnectionString

        Dim blnFound As Boolean = False

        If strActiveSelectiveVessels <> "" Then
            Dim sqlConnection As New SqlConnection(strActiveSelectiveVessels)
            Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_UnitTitleEng=@MAU_UnitTitleEng AND MAU_IsDeleted='False'", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAU_UnitTitleEng", UnitNameEng)

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader()

                While sqlReader.Read
                    blnFound = True
                End While

                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                ' A caught error leaves the result False, indistinguishable from no match.
                sqlConnection.Close()
            End Try
        End If

        Return blnFound

    End Function

    ''' <summary>
    ''' Unlike IsUnit, this takes no connection argument and reads the instance property. With an
    ''' empty property it returns an empty string without querying.
    ''' </summary>
    Public Function GetItemStampByName(ByVal UnitName As String) As String

        Dim strActiveSelectiveVessels As String = VesselsConnectionString
        Dim ItemStamp As String = ""

        If strActiveSelectiveVessels <> "" Then
            Dim sqlConnection As New SqlConnection(strActiveSelectiveVessels)
            Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_UnitTitle=@MAU_UnitTitle AND MAU_IsDeleted='False'", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAU_UnitTitle", UnitName)

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader()

                ' Only the first active match is read. An empty result means no match, a NULL
                ' stamp, no connection or a caught error.
                If sqlReader.Read Then
                    If sqlReader("MAU_ItemStamp") Is DBNull.Value Then
                        ItemStamp = ""
                    Else
                        ItemStamp = sqlReader("MAU_ItemStamp").ToString
                    End If
                End If

                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                sqlConnection.Close()
            End Try

        End If

        Return ItemStamp

    End Function

    ''' <summary>
    ''' Takes its connection string as an argument, which hides the property, and selects only the
    ''' stamp column of the first active match.
    ''' </summary>
    Public Function GetItemStampByNameENG(ByVal UnitNameEng As String, ByVal VesselsConnectionString As String) As String
        Dim strActiveSelectiveVessels As String = VesselsConnectionString
        Dim ItemStamp As String = ""

        If strActiveSelectiveVessels <> "" Then
            Dim sqlConnection As New SqlConnection(strActiveSelectiveVessels)
            Dim sqlCommand As New SqlCommand("SELECT MAU_ItemStamp FROM MAUnits WHERE MAU_UnitTitleEng=@MAU_UnitTitleEng AND MAU_IsDeleted='False'", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAU_UnitTitleEng", UnitNameEng)

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader()

                If sqlReader.Read Then
                    If sqlReader("MAU_ItemStamp") Is DBNull.Value Then
                        ItemStamp = ""
                    Else
                        ItemStamp = sqlReader("MAU_ItemStamp").ToString
                    End If
                End If

                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                ' Errors are swallowed, and the empty-string default is returned.
                sqlConnection.Close()
            End Try

        End If

        Return ItemStamp

    End Function

    ''' <summary>
    ''' Lists this unit's parts from MAComponents through the vessel connection string rather than
    ''' the vessels one, matching MAC_UnitItemStamp to the current ItemStamp.
    ''' </summary>
    Public Function GetPartsInvolved() As ArrayList
        Dim arReturn As New ArrayList
        Dim PartString As String = ""

        ' An empty vessel connection, as on a read-only unit, returns an empty list.
        If _ConnectionString <> "" Then

            Dim sqlConnection As New SqlConnection(_ConnectionString)
            ' Only components that are not deleted and are flagged as parts are returned, in
            ' MAC_ComponentTreeNumber order.
            Dim sqlCommand As New SqlCommand("SELECT MAC_ComponentNumber, MAC_ComponentTitleEng FROM MAComponents WHERE MAC_IsDeleted='False' AND MAC_IsPart='True' AND MAC_UnitItemStamp=@MAC_UnitItemStamp ORDER BY MAC_ComponentTreeNumber", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAC_UnitItemStamp", _ItemStamp)

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader

                While sqlReader.Read
                    ' Each entry is the component number, a spaced dash, then the English title:
                    ' number 4.2 with title Impeller gives "4.2 - Impeller". A NULL column
                    ' contributes an empty string, since DBNull.ToString returns one.
                    PartString = sqlReader("MAC_ComponentNumber").ToString + " - " + sqlReader("MAC_ComponentTitleEng").ToString
                    arReturn.Add(PartString)
                End While

                sqlReader.Close()
                sqlConnection.Close()

            Catch ex As Exception
                ' On error, the list holds whatever rows were read before the failure.
                sqlConnection.Close()
            End Try
        End If

        Return arReturn
    End Function

    'Update methods - bNewEntry, Edit, Delete, Remove
    Public Function UpdateNew(ByVal IsFTPSynchronization As Boolean, Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' Return codes are the INSERT row count on success and -1 when the title is already
        ' active. They are -4 without a vessels
        ' connection string and 0 after a caught exception, because the function then ends without
        ' a Return.
        If _VesselsConnectionString <> "" Then
            ' The duplicate check matches the title among active rows only, so a title held by a
            ' soft-deleted unit does not block the insert.
            Dim sqlConnection As New SqlConnection(_VesselsConnectionString)
            Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_UnitTitle=@MAU_UnitTitle AND MAU_IsDeleted='False'", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader()

                If sqlReader.Read = False Then
                    ' The reader is closed before the INSERT because a SqlConnection allows only
                    ' one open reader at a time unless MARS is enabled.
                    sqlReader.Close()

                    ' VALUES is positional, so the table's columns must be in this order: stamp,
                    ' deleted flag, title, description, English title, date. The parameter names
                    ' only tie each value to its placeholder.
                    sqlCommand = New SqlCommand("INSERT INTO MAUnits VALUES (@MAU_ItemStamp, @MAU_IsDeleted, @MAU_UnitTitle, @MAU_UnitDescription, @MAU_UnitTitleEng, @MAU_DateModified)", sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    sqlCommand.Parameters.AddWithValue("@MAU_IsDeleted", _IsDeleted)
                    sqlCommand.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)
                    sqlCommand.Parameters.AddWithValue("@MAU_UnitTitleEng", _UnitTitleEng)
                    sqlCommand.Parameters.AddWithValue("@MAU_UnitDescription", _UnitDescription)
                    ' Whole milliseconds are removed and the field keeps the trimmed value, so
                    ' object and row carry the same time: 10:15:30.742 becomes 10:15:30.000.
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond) : sqlCommand.Parameters.AddWithValue("@MAU_DateModified", _DateModified)

                    Dim intResult As Integer = sqlCommand.ExecuteNonQuery
                    sqlConnection.Close()

                    ' The log entry is skipped for FTP synchronization and when no vessel
                    ' connection is set. 'N' marks a new entry, and IsFromExport and SyncFileName
                    ' pass to the logger unchanged.
                    If IsFTPSynchronization = False Then
                        If _ConnectionString <> "" Then
                            ' The logger runs after the connection is closed. If it throws, the
                            ' catch shows the error and the function returns 0 although the row is
                            ' already inserted.
                            Dim ExportLogger As New clsExportLogger("_clsExMAUnit", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                            ExportLogger.UpdateNewEntry(IsFromExport)
                        End If
                    End If

                    Return intResult

                Else
                    sqlReader.Close()
                    sqlConnection.Close()
                    ' An active unit already has this title, so no row is inserted and no log
                    ' entry is written.
                    Return -1
                End If
            Catch ex As Exception
                sqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites title, English title, description and date of the row with this stamp. The
    ''' deleted flag is not written, so an edit never deletes or restores a unit.
    ''' </summary>
    Public Function UpdateEdit(ByVal IsFTPSynchronization As Boolean, Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then
            Dim sqlConnection As New SqlConnection(_VesselsConnectionString)
            ' A missing row returns -2, a missing vessels connection -4 and a caught exception 0,
            ' since the function then ends without a Return.
            Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader

                If sqlReader.Read = True Then
                    sqlReader.Close()

                    ' There is no title-uniqueness check here, unlike UpdateNew, so an edit can
                    ' give a unit the title of another active unit.
                    sqlCommand = New SqlCommand("UPDATE MAUnits SET MAU_ItemStamp=@MAU_ItemStamp, MAU_UnitTitle=@MAU_UnitTitle, MAU_UnitTitleEng=@MAU_UnitTitleEng, MAU_UnitDescription=@MAU_UnitDescription, MAU_DateModified=@MAU_DateModified WHERE MAU_ItemStamp=@MAU_ItemStamp", sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    sqlCommand.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)
                    sqlCommand.Parameters.AddWithValue("@MAU_UnitTitleEng", _UnitTitleEng)
                    sqlCommand.Parameters.AddWithValue("@MAU_UnitDescription", _UnitDescription)
                    ' Same millisecond trimming as UpdateNew, applied to whatever DateModified the
                    ' caller left on the object.
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond) : sqlCommand.Parameters.AddWithValue("@MAU_DateModified", _DateModified)

                    Dim intResult As Integer = sqlCommand.ExecuteNonQuery
                    sqlConnection.Close()

                    If IsFTPSynchronization = False Then
                        If _ConnectionString <> "" Then
                            ' 'E' marks an edit in the export log, under the same skip conditions
                            ' as UpdateNew.
                            Dim ExportLogger As New clsExportLogger("_clsExMAUnit", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                            ExportLogger.UpdateNewEntry(IsFromExport)
                        End If
                    End If

                    Return intResult
                Else
                    sqlReader.Close()
                    sqlConnection.Close()
                    Return -2
                End If
            Catch ex As Exception
                sqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: the row stays and MAU_IsDeleted becomes true. A missing stamp returns -3, a
    ''' missing vessels connection -4 and a caught exception 0.
    ''' </summary>
    Public Function UpdateDelete(ByVal IsFTPSynchronization As Boolean, Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then
            Dim sqlConnection As New SqlConnection(_VesselsConnectionString)
            Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader

                If sqlReader.Read = True Then
                    sqlReader.Close()

                    sqlCommand = New SqlCommand("UPDATE MAUnits SET MAU_IsDeleted=@MAU_IsDeleted, MAU_DateModified=@MAU_DateModified WHERE MAU_ItemStamp=@MAU_ItemStamp", sqlConnection)
                    ' The object's flag and date change before the UPDATE runs, so they stay
                    ' changed if it throws. DateModified becomes the current time here, as on the
                    ' undelete path.
                    _IsDeleted = True
                    _DateModified = DateTime.Now

                    sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    sqlCommand.Parameters.AddWithValue("@MAU_IsDeleted", _IsDeleted)
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond) : sqlCommand.Parameters.AddWithValue("@MAU_DateModified", _DateModified)

                    Dim intResult As Integer = sqlCommand.ExecuteNonQuery
                    sqlConnection.Close()

                    If IsFTPSynchronization = False Then
                        If _ConnectionString <> "" Then
                            ' 'D' logs the delete. A logger failure is caught after the row is
                            ' already updated.
                            Dim ExportLogger As New clsExportLogger("_clsExMAUnit", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                            ExportLogger.UpdateNewEntry(IsFromExport)
                        End If
                    End If

                    Return intResult
                Else
                    sqlReader.Close()
                    sqlConnection.Close()
                    Return -3
                End If
            Catch ex As Exception
                sqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Hard delete of the row with this stamp. Unlike the other updates, it takes no FTP flag,
    ''' writes no export log entry and leaves the object's fields as they were.
    ''' </summary>
    Public Function UpdateRemove(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then
            Dim sqlConnection As New SqlConnection(_VesselsConnectionString)
            Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader

                If sqlReader.Read = True Then
                    sqlReader.Close()

                    ' Only the MAUnits row is deleted. MAComponents rows keyed by this stamp are
                    ' not touched by this statement.
                    sqlCommand = New SqlCommand("DELETE MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp", sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)

                    Dim intResult As Integer = sqlCommand.ExecuteNonQuery
                    sqlConnection.Close()

                    Return intResult
                Else
                    sqlReader.Close()
                    sqlConnection.Close()
                    ' -3 when no row has this stamp, the same code UpdateDelete returns.
                    Return -3
                End If
            Catch ex As Exception
                sqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Restores a soft-deleted unit. Existence is checked by title, but the update matches by
    ''' stamp.
    ''' </summary>
    Public Function UpdateUnDelete(ByVal IsFTPSynchronization As Boolean, Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then

            Dim sqlConnection As New SqlConnection(_VesselsConnectionString)
            ' The check has no IsDeleted filter and accepts any unit with this title. It can
            ' therefore pass on another unit's row while the UPDATE below changes 0 rows.
            Dim sqlCommand As New SqlCommand("SELECT * FROM MAUnits WHERE MAU_UnitTitle=@MAU_UnitTitle", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)

            Try
                sqlConnection.Open()

                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader

                ' -3 when no row carries this title, -4 without a vessels connection, 0 after a
                ' caught exception.
                If sqlReader.Read = True Then
                    sqlReader.Close()

                    ' This matches on stamp, so only this unit is marked active again. The number
                    ' of rows changed is returned.
                    sqlCommand = New SqlCommand("UPDATE MAUnits SET MAU_IsDeleted=@MAU_IsDeleted, MAU_DateModified=@MAU_DateModified WHERE MAU_ItemStamp=@MAU_ItemStamp", sqlConnection)
                    _IsDeleted = False

                    sqlCommand.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    sqlCommand.Parameters.AddWithValue("@MAU_IsDeleted", _IsDeleted)
                    ' DateModified becomes the current time, minus its milliseconds.
                    _DateModified = DateTime.Now
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond) : sqlCommand.Parameters.AddWithValue("@MAU_DateModified", _DateModified)

                    Dim intResult As Integer = sqlCommand.ExecuteNonQuery
                    sqlConnection.Close()

                    If IsFTPSynchronization = False Then
                        If _ConnectionString <> "" Then
                            ' 'U' logs the undelete, under the same skip conditions as the other
                            ' update methods.
                            Dim ExportLogger As New clsExportLogger("_clsExMAUnit", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                            ExportLogger.UpdateNewEntry(IsFromExport)
                        End If
                    End If

                    Return intResult
                Else
                    sqlReader.Close()
                    sqlConnection.Close()
                    Return -3
                End If
            Catch ex As Exception
                sqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    '   Standard IDisposable-type callable object DISPOSE implementation
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' Nothing is released because connections live only inside each method. The flag just records
    ''' that Dispose has run.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Part of the standard dispose pattern. The class declares no finalizer, so this only
        ' marks the object as finalized.
        GC.SuppressFinalize(Me)
    End Sub

End Class
