' Maps rows of the MAComponentTypes table to component-type objects and writes them back through
' SqlClient. clsMAComponentType holds one row's fields plus the connection string it uses. It is
' filled either by its constructor or by LoadByItemStamp, and saved by UpdateNew, UpdateEdit or
' UpdateDelete. Each of those opens a connection, checks for the row with a SELECT, then runs its
' write on the same connection, and reports the outcome as an integer: the affected row count on
' success, or a negative code for the case that stopped it. clsMAComponentTypeList reads every row
' once at construction into a bindable list of such objects, each carrying the same connection
' string so it can be saved on its own. Database errors in constructors, loads and updates are
' shown to the user in a DevExpress message box rather than thrown.
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class clsMAComponentType
    Implements IDisposable

#Region "Fields"

    ''' <summary>
    ''' Row key stored in MAY_ItemStamp. It is a new GUID string when the object is created without
    ''' an existing stamp, and it is the value every load, edit and delete matches on.
    ''' </summary>
    Private _ItemStamp As String
    Private _ComponentTypeTitle As String
    Private _ComponentTypeDescription As String
    Private _IsReportRequired As Boolean
    ''' <summary>
    ''' Connection string used by the database methods of this instance; when it is empty, loads are
    ''' skipped and the Update methods return -4.
    ''' </summary>
    Private _VesselsConnectionString As String

#End Region

#Region "Properties"

    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property ComponentTypeTitle As String
        Get
            Return _ComponentTypeTitle
        End Get
        Set(value As String)
            _ComponentTypeTitle = value
        End Set
    End Property

    Public Property ComponentTypeDescription As String
        Get
            Return _ComponentTypeDescription
        End Get
        Set(value As String)
            _ComponentTypeDescription = value
        End Set
    End Property

    Public Property IsReportRequired As Boolean
        Get
            Return _IsReportRequired
        End Get
        Set(value As Boolean)
            _IsReportRequired = value
        End Set
    End Property

    Public Property VesselsConnectionString As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(value As String)
            _VesselsConnectionString = value
        End Set
    End Property

#End Region

#Region "New Method"

    ''' <summary>
    ''' Creates a new, unsaved component type with a fresh GUID stamp and empty values, ready to be
    ''' filled and passed to UpdateNew; no database access happens here.
    ''' </summary>
    Sub New(VesselsConnectionString As String)
        _ItemStamp = Guid.NewGuid().ToString
        _VesselsConnectionString = VesselsConnectionString
        _ComponentTypeTitle = ""
        _ComponentTypeDescription = ""
        _IsReportRequired = False

    End Sub

    ''' <summary>
    ''' Loads the row whose MAY_ItemStamp equals ItemStamp. An empty stamp gives the same defaults
    ''' as the first constructor, with a new GUID. With a stamp but an empty connection string, only
    ''' the stamp and connection string are set, and title and description keep Nothing. When no row
    ''' matches, the given stamp is kept and the other values are reset, so a later UpdateEdit on
    ''' that object returns -2.
    ''' </summary>
    Sub New(ItemStamp As String, VesselsConnectionString As String, Optional IsFromExport As Boolean = False)

        '------------------------------------------------------- Set Fields Values
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _VesselsConnectionString = VesselsConnectionString

            If _VesselsConnectionString <> "" Then
                '------------------------------------------------------- SQL Connection
                Dim SqlConnectionstring = _VesselsConnectionString
                Dim SqlConnection As New SqlConnection(SqlConnectionstring)

                '------------------------------------------------------- SQL Command
                Dim SqlCommandString As String = "SELECT * FROM MAComponentTypes WHERE MAY_ItemStamp=@MAY_ItemStamp"
                Dim SqlCommand As New SqlCommand(SqlCommandString, SqlConnection)
                ' The stamp is sent as a parameter, so quotes in it cannot alter the query text.
                SqlCommand.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)

                '------------------------------------------------------- SQL Reader: Execute Command
                Try
                    SqlConnection.Open()
                    Dim SqlDataReader As SqlDataReader = SqlCommand.ExecuteReader()
                    ' Only the first matching row is read; the stamp is expected to identify a
                    ' single row.
                    If SqlDataReader.Read() Then
                        '--------------------------------------------------- Step 3.1: fill fields with row data
                        If SqlDataReader.Item("MAY_ComponentTypeTitle") Is DBNull.Value Then
                            _ComponentTypeTitle = ""
                        Else
                            _ComponentTypeTitle = SqlDataReader.Item("MAY_ComponentTypeTitle").ToString
                        End If
                        If SqlDataReader.Item("MAY_ComponentTypeDescription") Is DBNull.Value Then
                            _ComponentTypeDescription = ""
                        Else
                            _ComponentTypeDescription = SqlDataReader.Item("MAY_ComponentTypeDescription").ToString
                        End If
                        If SqlDataReader.Item("MAY_IsReportRequired") Is DBNull.Value Then
                            _IsReportRequired = False
                        Else
                            _IsReportRequired = CBool(SqlDataReader.Item("MAY_IsReportRequired"))
                        End If
                    Else
                        _VesselsConnectionString = VesselsConnectionString
                        _ComponentTypeTitle = ""
                        _ComponentTypeDescription = ""
                        _IsReportRequired = False
                    End If
                    SqlDataReader.Close()
                    SqlConnection.Close()
                Catch ex As Exception
                    ' Close is repeated here so the connection does not stay open after a failure;
                    ' calling Close on a connection that never opened has no effect.
                    SqlConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                               MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

        Else
            _ItemStamp = Guid.NewGuid().ToString
            _VesselsConnectionString = VesselsConnectionString
            _ComponentTypeTitle = ""
            _ComponentTypeDescription = ""
            _IsReportRequired = False

        End If

    End Sub

#End Region

#Region "Public Methods: Load"

    ''' <summary>
    ''' Reloads this instance from the row with the given stamp, using the connection string already
    ''' set on the object. Unlike the constructor, it does not replace the connection string when a
    ''' stamp is given. When the stamp is empty, it assigns a fresh GUID and clears the values
    ''' without touching the database.
    ''' </summary>
    Public Sub LoadByItemStamp(ItemStamp As String)
        '------------------------------------------------------- Set Fields Values
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            If _VesselsConnectionString <> "" Then
                '------------------------------------------------------- SQL Connection
                Dim SqlConnectionstring = _VesselsConnectionString
                Dim SqlConnection As New SqlConnection(SqlConnectionstring)

                '------------------------------------------------------- SQL Command
                Dim SqlCommandString As String = "SELECT * FROM MAComponentTypes WHERE MAY_ItemStamp=@MAY_ItemStamp"
                Dim SqlCommand As New SqlCommand(SqlCommandString, SqlConnection)
                SqlCommand.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)

                '------------------------------------------------------- SQL Reader: Execute Command
                Try
                    SqlConnection.Open()
                    Dim SqlDataReader As SqlDataReader = SqlCommand.ExecuteReader()
                    If SqlDataReader.Read() Then
                        '--------------------------------------------------- Step 3.1: fill fields with row data
                        If SqlDataReader.Item("MAY_ComponentTypeTitle") Is DBNull.Value Then
                            _ComponentTypeTitle = ""
                        Else
                            _ComponentTypeTitle = SqlDataReader.Item("MAY_ComponentTypeTitle").ToString
                        End If
                        If SqlDataReader.Item("MAY_ComponentTypeDescription") Is DBNull.Value Then
                            _ComponentTypeDescription = ""
                        Else
                            _ComponentTypeDescription = SqlDataReader.Item("MAY_ComponentTypeDescription").ToString
                        End If
                        If SqlDataReader.Item("MAY_IsReportRequired") Is DBNull.Value Then
                            _IsReportRequired = False
                        Else
                            _IsReportRequired = CBool(SqlDataReader.Item("MAY_IsReportRequired"))
                        End If
                    Else
                        _ComponentTypeTitle = ""
                        _ComponentTypeDescription = ""
                        _IsReportRequired = False
                    End If
                    SqlDataReader.Close()
                    SqlConnection.Close()
                Catch ex As Exception
                    SqlConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                               MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

        Else
            _ItemStamp = Guid.NewGuid().ToString
            _VesselsConnectionString = VesselsConnectionString
            _ComponentTypeTitle = ""
            _ComponentTypeDescription = ""
            _IsReportRequired = False

        End If

    End Sub

    ''' <summary>
    ''' Returns True when at least one row has MAY_ComponentTypeTitle equal to ComponentTypeName,
    ''' using the connection string passed in rather than the instance's own. An empty connection
    ''' string returns False without a query, and an exception is caught without any message and
    ''' also yields False. For example, if two rows are titled Pump, the loop runs twice and the
    ''' result is still True.
    ''' </summary>
    Public Function IsComponentType(ComponentTypeName As String, VesselsConnectionString As String) As Boolean
        '----------------------------------------------------------------------- Parameters: Check
        Dim vesselsConnectionStringLoc As String
        Dim isComponentTypeLoc As Boolean
        vesselsConnectionStringLoc = VesselsConnectionString
        isComponentTypeLoc = False
        If vesselsConnectionStringLoc = "" Then Return isComponentTypeLoc

        '------------------------------------------------------- SQL: Connection
        Dim SqlConnectionstring = vesselsConnectionStringLoc
        Dim SqlConnection As New SqlConnection(SqlConnectionstring)

        '------------------------------------------------------- SQL: Command
        Dim SqlCommandString As String = "SELECT * FROM MAComponentTypes WHERE MAY_ComponentTypeTitle=@MAY_ComponentTypeTitle"
        Dim SqlCommand As New SqlCommand(SqlCommandString, SqlConnection)
        SqlCommand.Parameters.AddWithValue("@MAY_ComponentTypeTitle", ComponentTypeName)

        '------------------------------------------------------- SQL: Reader: Execute Command
        Try
            SqlConnection.Open()
            Dim SqlDataReader As SqlDataReader = SqlCommand.ExecuteReader()
            While SqlDataReader.Read()
                isComponentTypeLoc = True
            End While
            SqlDataReader.Close()
            SqlConnection.Close()
        Catch ex As Exception
            SqlConnection.Close()
        End Try
        Return isComponentTypeLoc
    End Function

#End Region

#Region "Public Methods: Update"

    ''' <summary>
    ''' Inserts this object as a new row unless some row already has the same title; the duplicate
    ''' check is by title, not by stamp. Returns the ExecuteNonQuery row count, normally 1, or -1
    ''' when the title exists, or -4 when the connection string is empty. For example, with the
    ''' title Pump already stored, the SELECT reads a row and the call returns -1 without inserting.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False,
                              Optional SyncFileName As String = "") As Integer
        '------------------------------------------------------- Check if VesselsConnectionString is not empty
        If _VesselsConnectionString <> "" Then
            '------------------------------------------------------- SQL Connection
            Dim SqlConnectionstring = _VesselsConnectionString
            Dim SqlConnection As New SqlConnection(SqlConnectionstring)

            '------------------------------------------------------- SQL Command
            Dim SqlCommandString As String = "SELECT * FROM MAComponentTypes WHERE MAY_ComponentTypeTitle=@MAY_ComponentTypeTitle"
            Dim SqlCommand As New SqlCommand(SqlCommandString, SqlConnection)
            SqlCommand.Parameters.AddWithValue("@MAY_ComponentTypeTitle", _ComponentTypeTitle)

            '------------------------------------------------------- SQL Reader: Execute Command
            Try
                SqlConnection.Open()
                Dim SqlDataReader As SqlDataReader = SqlCommand.ExecuteReader()
                If Not SqlDataReader.Read() Then
                    ' The reader must be closed before the INSERT runs on the same connection,
                    ' because an open reader blocks other commands on that connection unless
                    ' multiple active result sets are enabled.
                    SqlDataReader.Close()

                    '-----------------------------------------------  Insert SQL String
                    SqlCommandString = "INSERT INTO MAComponentTypes VALUES " &
                    "(@MAY_ItemStamp, @MAY_ComponentTypeTitle, @MAY_ComponentTypeDescription, @MAY_IsReportRequired)"
                    ' The INSERT has no column list, so the table's columns must be in the order
                    ' stamp, title, description, report flag for the four values to land in the
                    ' right columns.
                    Dim SqlCommand2 As New SqlCommand(SqlCommandString, SqlConnection)

                    '-----------------------------------------------  Set all parameters
                    SqlCommand2.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
                    SqlCommand2.Parameters.AddWithValue("@MAY_ComponentTypeTitle", _ComponentTypeTitle)
                    SqlCommand2.Parameters.AddWithValue("@MAY_ComponentTypeDescription", _ComponentTypeDescription)
                    SqlCommand2.Parameters.AddWithValue("@MAY_IsReportRequired", _IsReportRequired)

                    '-----------------------------------------------  Execute Command: Insert Component Type
                    Dim RC = SqlCommand2.ExecuteNonQuery()
                    SqlConnection.Close()
                    Return RC
                Else
                    SqlConnection.Close()
                    Return -1  '   Ήδη υπάρχει
                End If
            Catch ex As Exception
                SqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4   '   Connection string is empty
        End If

    End Function

    ''' <summary>
    ''' Writes title, description and report flag to the row with this object's stamp after
    ''' confirming that row exists. Returns the affected row count, -2 when no row has the stamp, or
    ''' -4 for an empty connection string. It does not repeat UpdateNew's title lookup before
    ''' writing.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False,
                               Optional SyncFileName As String = "") As Integer
        '------------------------------------------------------- Check if VesselsConnectionString is not empty
        If _VesselsConnectionString <> "" Then
            '------------------------------------------------------- SQL Connection
            Dim SqlConnectionstring = _VesselsConnectionString
            Dim SqlConnection As New SqlConnection(SqlConnectionstring)

            '------------------------------------------------------- SQL Command
            Dim SqlCommandString As String = "SELECT * FROM MAComponentTypes WHERE MAY_ItemStamp=@MAY_ItemStamp"
            Dim SqlCommand As New SqlCommand(SqlCommandString, SqlConnection)
            SqlCommand.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)

            '------------------------------------------------------- SQL Reader: Execute Command
            Try
                SqlConnection.Open()
                Dim SqlDataReader As SqlDataReader = SqlCommand.ExecuteReader()
                If SqlDataReader.Read() Then
                    ' Closed for the same reason as in UpdateNew: the UPDATE reuses this
                    ' connection.
                    SqlDataReader.Close()

                    '------------------------------------------------------- Update SQL String
                    SqlCommandString = "UPDATE MAComponentTypes SET " &
                    "MAY_ItemStamp=@MAY_ItemStamp, " &
                    "MAY_ComponentTypeTitle=@MAY_ComponentTypeTitle, " &
                    "MAY_ComponentTypeDescription=@MAY_ComponentTypeDescription, " &
                    "MAY_IsReportRequired=@MAY_IsReportRequired " &
                    "WHERE MAY_ItemStamp=@MAY_ItemStamp"
                    Dim SqlCommand2 As New SqlCommand(SqlCommandString, SqlConnection)

                    '------------------------------------------------------- Set all parameters
                    SqlCommand2.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
                    SqlCommand2.Parameters.AddWithValue("@MAY_ComponentTypeTitle", _ComponentTypeTitle)
                    SqlCommand2.Parameters.AddWithValue("@MAY_ComponentTypeDescription", _ComponentTypeDescription)
                    SqlCommand2.Parameters.AddWithValue("@MAY_IsReportRequired", _IsReportRequired)


                    '------------------------------------------------------- Execute Command: Update Component Type
                    Dim RC = SqlCommand2.ExecuteNonQuery()
                    SqlConnection.Close()
                    Return RC
                Else
                    SqlConnection.Close()
                    Return -2  '   Δεν υπάρχει
                End If
            Catch ex As Exception
                SqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4   '   Connection string is empty
        End If

    End Function

    ''' <summary>
    ''' Deletes the row with this object's stamp after confirming it exists. Returns the deleted row
    ''' count, -3 when no row has the stamp, or -4 for an empty connection string. The in-memory
    ''' object keeps its values, so a later UpdateNew would insert it again under the same stamp if
    ''' no other row holds its title.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False,
                                 Optional SyncFileName As String = "") As Integer
        '------------------------------------------------------- Check if VesselsConnectionString is not empty
        If _VesselsConnectionString <> "" Then
            '------------------------------------------------------- SQL Connection
            Dim SqlConnectionstring = _VesselsConnectionString
            Dim SqlConnection As New SqlConnection(SqlConnectionstring)

            '------------------------------------------------------- SQL Command
            Dim SqlCommandString As String = "SELECT * FROM MAComponentTypes WHERE MAY_ItemStamp=@MAY_ItemStamp"
            Dim SqlCommand As New SqlCommand(SqlCommandString, SqlConnection)
            SqlCommand.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)

            '------------------------------------------------------- SQL Reader: Execute Command
            Try
                SqlConnection.Open()
                Dim SqlDataReader As SqlDataReader = SqlCommand.ExecuteReader()
                If SqlDataReader.Read() Then
                    SqlDataReader.Close()

                    '------------------------------------------------------- Update SQL String Delete
                    SqlCommandString = "DELETE MAComponentTypes WHERE MAY_ItemStamp=@MAY_ItemStamp"
                    Dim SqlCommand2 As New SqlCommand(SqlCommandString, SqlConnection)

                    '------------------------------------------------------- Delete Component Type: Set ItemStamp
                    SqlCommand2.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)

                    '------------------------------------------------------- Execute Command: Delete Component Type
                    Dim RC = SqlCommand2.ExecuteNonQuery()
                    SqlConnection.Close()
                    Return RC
                Else
                    SqlConnection.Close()
                    Return -3  '   Δεν υπάρχει
                End If
            Catch ex As Exception
                SqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4   '   Connection string is empty
        End If

    End Function

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call. The class keeps no connection between calls, since every
    ''' method opens and closes its own, so there is nothing further to release.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            '   Explicitly and Implicitly called.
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

''' <summary>
''' Bindable collection of component types, filled once by its constructor. Edits to items reach the
''' database only through each item's own Update methods.
''' </summary>
Public Class clsMAComponentTypeList
    Inherits BindingList(Of clsMAComponentType)
    Implements IDisposable

#Region "New Method"

    ''' <summary>
    ''' Reads all rows ordered by title ascending and adds one object per row; an empty connection
    ''' string leaves the list empty. Each item is created with the list's connection string and
    ''' gets a new GUID, which is then overwritten with the stored stamp, so items can call
    ''' UpdateEdit or UpdateDelete directly.
    ''' </summary>
    Sub New(VesselsConnectionString As String)
        If VesselsConnectionString <> "" Then
            '------------------------------------------------------- SQL Connection
            Dim SqlConnection As New SqlConnection(VesselsConnectionString)

            '------------------------------------------------------- SQL Command
            Dim SqlCommandString As String = "SELECT * FROM MAComponentTypes ORDER BY MAY_ComponentTypeTitle ASC"
            Dim SqlCommand As New SqlCommand(SqlCommandString, SqlConnection)

            '------------------------------------------------------- SQL Reader: Execute Command
            Try
                SqlConnection.Open()
                Dim SqlDataReader As SqlDataReader = SqlCommand.ExecuteReader()
                Do While SqlDataReader.Read()
                    Dim ComponentType As New clsMAComponentType(VesselsConnectionString)
                    ComponentType.ItemStamp = SqlDataReader.Item("MAY_ItemStamp").ToString
                    ComponentType.ComponentTypeTitle = SqlDataReader.Item("MAY_ComponentTypeTitle").ToString
                    ' ToString turns a NULL title or description into an empty string.
                    ComponentType.ComponentTypeDescription = SqlDataReader.Item("MAY_ComponentTypeDescription").ToString
                    ComponentType.IsReportRequired = CBool(SqlDataReader.Item("MAY_IsReportRequired"))
                    Me.Add(ComponentType)
                Loop
                SqlDataReader.Close()
                SqlConnection.Close()
            Catch ex As Exception
                ' If reading fails part-way, the rows already added stay in the list and the
                ' remaining rows are not loaded.
                SqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAComponentTypeList",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Same disposal flag as in clsMAComponentType; the list holds no open connection once its
    ''' constructor has finished.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            '   Explicitly and Implicitly called.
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
