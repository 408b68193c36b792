' Reads and writes purchase-order consumable groups, and builds bindable lists of consumables,
' from a SQL Server database named by a connection string that each object carries.
' clsPOConsumableGroup maps one POConsumablesGroups row. A constructor or Load fills its fields by
' item stamp or by group number, and UpdateNew, UpdateEdit and UpdateDelete write it back. Each of
' those re-reads the table first to choose insert, update or delete, then returns a row count or a
' negative code. clsPOConsumableList is a BindingList whose constructors each run one
' POConsumables query and add a clsPOConsumable per row, while IsConsumable and IsPredefined
' answer single-row questions. Every method opens its own connection and closes it again, and
' database errors are either shown in an XtraMessageBox or folded into the method's result instead
' of being thrown.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Windows.Forms

''' <summary>
''' Holds one consumable group in memory. ItemStamp is the key for the second constructor,
''' UpdateEdit and UpdateDelete, while GroupNumber is the key for Load, UpdateNew and IsGroupInUse,
''' so changing GroupNumber after loading changes which rows those three look at.
''' </summary>
Public Class clsPOConsumableGroup : Implements IDisposable

#Region " Variables "

    ''' <summary>
    ''' GUID text identifying the row; the constructors and Load put a new GUID here whenever no
    ''' stored row supplies one.
    ''' </summary>
    Private _ItemStamp As String
    Private _GroupNumber As String
    Private _GroupTitle As String
    Private _Remarks As String
    ''' <summary>
    ''' Every query in the class runs against this; when it is empty the database steps are skipped,
    ''' the write methods return -4 and IsGroupInUse returns True.
    ''' </summary>
    Private _VesselsConnectionString As String

#End Region

#Region " Properties "

    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property GroupNumber() As String
        Get
            Return _GroupNumber
        End Get
        Set(ByVal value As String)
            _GroupNumber = value
        End Set
    End Property

    Public Property GroupTitle() As String
        Get
            Return _GroupTitle
        End Get
        Set(ByVal value As String)
            _GroupTitle = value
        End Set
    End Property

    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(ByVal value As String)
            _Remarks = value
        End Set
    End Property

    Public Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Starts a group that is not yet stored, with a fresh GUID stamp and empty strings, so
    ''' UpdateNew can insert it once GroupNumber is set.
    ''' </summary>
    Public Sub New(ByVal VesselsConnectionString As String)

        _ItemStamp = System.Guid.NewGuid().ToString()
        _VesselsConnectionString = VesselsConnectionString

        _GroupNumber = ""
        _GroupTitle = ""
        _Remarks = ""

    End Sub

    ''' <summary>
    ''' Loads the group whose POG_ItemStamp matches the given stamp; an empty stamp gives the same
    ''' blank state as the first constructor.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselsConnectionString As String, Optional ByVal IsFromExport As Boolean = False)

        If Not ItemStamp = "" Then

            _ItemStamp = ItemStamp
            _VesselsConnectionString = VesselsConnectionString

            ' With a stamp but no connection string, only the stamp and connection string are set,
            ' and GroupNumber, GroupTitle and Remarks stay Nothing rather than empty.
            If Not _VesselsConnectionString = "" Then

                Dim xVesselsConnectionString As String = _VesselsConnectionString
                Dim vConnVessels As New SqlConnection(xVesselsConnectionString)

                Dim strVessels As String = "SELECT * FROM POConsumablesGroups WHERE POG_ItemStamp=@POG_ItemStamp"
                Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)
                cmdVessels.Parameters.AddWithValue("@POG_ItemStamp", _ItemStamp)

                Try

                    vConnVessels.Open()

                    Dim vReaderVessels As SqlDataReader

                    vReaderVessels = cmdVessels.ExecuteReader()
                    ' No match keeps the caller's stamp with blank fields, so a later UpdateNew
                    ' inserts under that stamp rather than under a new GUID.
                    If Not vReaderVessels.Read() Then

                        _VesselsConnectionString = VesselsConnectionString

                        _GroupNumber = ""
                        _GroupTitle = ""
                        _Remarks = ""

                    Else
                        ' DBNull columns become empty strings, so the properties never hand out
                        ' DBNull.
                        If vReaderVessels("POG_GroupNumber") Is DBNull.Value Then
                            _GroupNumber = ""
                        Else
                            _GroupNumber = vReaderVessels("POG_GroupNumber").ToString
                        End If

                        If vReaderVessels("POG_GroupTitle") Is DBNull.Value Then
                            _GroupTitle = ""
                        Else
                            _GroupTitle = vReaderVessels("POG_GroupTitle").ToString
                        End If

                        If vReaderVessels("POG_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = vReaderVessels("POG_Remarks").ToString
                        End If
                    End If

                    vReaderVessels.Close()
                    vConnVessels.Close()

                Catch ex As Exception
                    ' A failed read leaves whatever fields were already set and only shows the
                    ' message; construction still completes.
                    vConnVessels.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If

        Else

            ' An empty stamp is replaced by a new GUID, giving the same blank state as the first
            ' constructor.
            _ItemStamp = System.Guid.NewGuid().ToString()
            _VesselsConnectionString = VesselsConnectionString

            _GroupNumber = ""
            _GroupTitle = ""
            _Remarks = ""

        End If

    End Sub

    ''' <summary>
    ''' Looks up a group by its number rather than its stamp and takes ItemStamp from the stored
    ''' row, so UpdateEdit and UpdateDelete then target that row. If the number occurs more than
    ''' once, only the first row returned is read.
    ''' </summary>
    Public Sub Load(ByVal GroupNumber As String)

        If Not GroupNumber = "" Then

            _GroupNumber = GroupNumber

            ' Without a connection string only GroupNumber changes; stamp, title and remarks keep
            ' their previous values.
            If Not _VesselsConnectionString = "" Then

                Dim xVesselsConnectionString As String = _VesselsConnectionString
                Dim vConnVessels As New SqlConnection(xVesselsConnectionString)

                Dim strVessels As String = "SELECT * FROM POConsumablesGroups WHERE POG_GroupNumber=@POG_GroupNumber"
                Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)
                cmdVessels.Parameters.AddWithValue("@POG_GroupNumber", _GroupNumber)

                Try

                    vConnVessels.Open()

                    Dim vReaderVessels As SqlDataReader

                    vReaderVessels = cmdVessels.ExecuteReader()
                    If vReaderVessels.Read() Then

                        ' The stored stamp replaces the current one, so an object built blank and
                        ' then loaded edits the existing row instead of inserting a new one.
                        If vReaderVessels("POG_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = vReaderVessels("POG_ItemStamp").ToString
                        End If

                        If vReaderVessels("POG_GroupTitle") Is DBNull.Value Then
                            _GroupTitle = ""
                        Else
                            _GroupTitle = vReaderVessels("POG_GroupTitle").ToString
                        End If

                        If vReaderVessels("POG_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = vReaderVessels("POG_Remarks").ToString
                        End If

                    Else
                        ' For an unknown number the object gets a new GUID with blank title and
                        ' remarks, and GroupNumber stays set, so UpdateNew can insert it. Example:
                        ' Load("12") with no stored group 12 leaves GroupNumber "12", a new stamp
                        ' and an empty title.
                        _ItemStamp = System.Guid.NewGuid().ToString()
                        _GroupTitle = ""
                        _Remarks = ""
                    End If

                    vReaderVessels.Close()
                    vConnVessels.Close()

                Catch ex As Exception

                    vConnVessels.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            End If

        Else

            ' An empty number resets the object to the blank new-group state.
            _ItemStamp = System.Guid.NewGuid().ToString()
            _GroupNumber = ""
            _GroupTitle = ""
            _Remarks = ""

        End If

    End Sub

    ''' <summary>
    ''' Reports whether any POConsumables row has a PON_ConsumableNumber beginning with the text
    ''' modCom.NumCompleter returns for the group number and 3. Only existence matters, so the first
    ''' row read decides and the ORDER BY does not change the answer.
    ''' </summary>
    Public Function IsGroupInUse() As Boolean

        If Not _VesselsConnectionString = "" Then

            ' Reads the property, which returns the same _VesselsConnectionString tested above.
            Dim vConnVessels As New SqlConnection(VesselsConnectionString)

            Dim strVessels As String = "SELECT PON_ItemStamp FROM POConsumables WHERE PON_ConsumableNumber LIKE @PON_ConsumableNumber ORDER BY PON_ConsumableNumber ASC, PON_ConsumableTitle ASC"
            Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)
            ' The trailing % turns LIKE into a prefix match on consumable numbers.
            cmdVessels.Parameters.AddWithValue("@PON_ConsumableNumber", modCom.NumCompleter(_GroupNumber, 3) + "%")

            Try

                vConnVessels.Open()

                Dim vReaderVessels As SqlDataReader
                vReaderVessels = cmdVessels.ExecuteReader()
                If vReaderVessels.Read() Then

                    vReaderVessels.Close()
                    vConnVessels.Close()

                    Return True

                Else

                    vReaderVessels.Close()
                    vConnVessels.Close()

                    Return False

                End If

            Catch ex As Exception
                ' A failed query reports True, as an empty connection string does, so an answer
                ' that cannot be checked reads the same as in use.
                vConnVessels.Close()
                Return True
            End Try

        Else

            Return True

        End If

    End Function

    ''' <summary>
    ''' Inserts the group only if no row already has its GroupNumber, which keeps numbers unique
    ''' through this path. It returns the rows inserted (1 on success), -1 if the number is taken,
    ''' or -4 with no connection string.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        If Not _VesselsConnectionString = "" Then

            Dim xVesselsConnectionString As String = _VesselsConnectionString
            Dim vConnVessels As New SqlConnection(xVesselsConnectionString)

            Dim strVessels As String = "SELECT * FROM POConsumablesGroups WHERE POG_GroupNumber=@POG_GroupNumber"
            Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)

            cmdVessels.Parameters.AddWithValue("@POG_GroupNumber", _GroupNumber)

            Try

                vConnVessels.Open()
                Dim vReaderVessels As SqlDataReader
                vReaderVessels = cmdVessels.ExecuteReader()
                If Not vReaderVessels.Read() Then

                    ' The reader is closed before the INSERT runs on the same connection, because
                    ' a SqlConnection allows only one open reader unless multiple active result
                    ' sets are enabled.
                    vReaderVessels.Close()

                    ' The INSERT names no columns, so the four values must follow the table's
                    ' column order: stamp, number, title, remarks.
                    strVessels = "INSERT INTO POConsumablesGroups VALUES (@POG_ItemStamp, @POG_GroupNumber, @POG_GroupTitle, @POG_Remarks)"
                    Dim cmdInsert As New SqlCommand(strVessels, vConnVessels)

                    cmdInsert.Parameters.AddWithValue("@POG_ItemStamp", _ItemStamp)
                    cmdInsert.Parameters.AddWithValue("@POG_GroupNumber", _GroupNumber)
                    cmdInsert.Parameters.AddWithValue("@POG_GroupTitle", _GroupTitle)
                    cmdInsert.Parameters.AddWithValue("@POG_Remarks", _Remarks)

                    Dim xResult As Integer = cmdInsert.ExecuteNonQuery()

                    vConnVessels.Close()

                    Return xResult

                Else

                    vConnVessels.Close()

                    ' -1 tells the caller the group number already exists; nothing is written.
                    Return -1

                End If

            Catch ex As Exception
                ' After the message the function falls out of the Try and returns 0, the Integer
                ' default, so a failed insert reads as zero rows written.
                vConnVessels.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Else

            ' -4 means no connection string was set.
            Return -4

        End If

    End Function

    ''' <summary>
    ''' Rewrites the number, title and remarks of the row with this ItemStamp. It returns rows
    ''' affected, -2 if no such row exists, -4 with no connection string, or 0 after an error shown
    ''' in the message box. Unlike UpdateNew, it does not check whether the new GroupNumber is
    ''' already used by another row.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        If Not _VesselsConnectionString = "" Then

            Dim xVesselsConnectionString As String = _VesselsConnectionString
            Dim vConnVessels As New SqlConnection(xVesselsConnectionString)

            Dim strVessels As String = "SELECT * FROM POConsumablesGroups WHERE POG_ItemStamp=@POG_ItemStamp"
            Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)

            cmdVessels.Parameters.AddWithValue("@POG_ItemStamp", _ItemStamp)

            Try

                vConnVessels.Open()
                Dim vReaderVessels As SqlDataReader
                vReaderVessels = cmdVessels.ExecuteReader()
                If vReaderVessels.Read() Then

                    ' Closed before the UPDATE for the same one-reader-per-connection reason as in
                    ' UpdateNew.
                    vReaderVessels.Close()

                    ' POG_ItemStamp is set to its own value, so the key never changes and the
                    ' WHERE still matches.
                    strVessels = "UPDATE POConsumablesGroups SET POG_ItemStamp=@POG_ItemStamp, POG_GroupNumber=@POG_GroupNumber, POG_GroupTitle=@POG_GroupTitle, POG_Remarks=@POG_Remarks WHERE POG_ItemStamp=@POG_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(strVessels, vConnVessels)

                    cmdUpdate.Parameters.AddWithValue("@POG_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@POG_GroupNumber", _GroupNumber)
                    cmdUpdate.Parameters.AddWithValue("@POG_GroupTitle", _GroupTitle)
                    cmdUpdate.Parameters.AddWithValue("@POG_Remarks", _Remarks)

                    Dim xResult As Integer = cmdUpdate.ExecuteNonQuery()

                    vConnVessels.Close()

                    Return xResult

                Else

                    vConnVessels.Close()

                    Return -2

                End If

            Catch ex As Exception
                vConnVessels.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Else

            Return -4

        End If

    End Function

    ''' <summary>
    ''' Deletes the row with this ItemStamp. It returns rows deleted, -3 if no such row exists, -4
    ''' with no connection string, or 0 after an error. It does not call IsGroupInUse itself, so
    ''' callers that must keep groups that still have consumables need to check first.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        If Not _VesselsConnectionString = "" Then

            Dim xVesselsConnectionString As String = _VesselsConnectionString
            Dim vConnVessels As New SqlConnection(xVesselsConnectionString)

            Dim strVessels As String = "SELECT * FROM POConsumablesGroups WHERE POG_ItemStamp=@POG_ItemStamp"
            Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)
            cmdVessels.Parameters.AddWithValue("@POG_ItemStamp", _ItemStamp)

            Try

                vConnVessels.Open()
                Dim vReaderVessels As SqlDataReader
                vReaderVessels = cmdVessels.ExecuteReader()
                If vReaderVessels.Read() Then

                    vReaderVessels.Close()

                    ' DELETE without FROM is valid T-SQL.
                    strVessels = "DELETE POConsumablesGroups WHERE POG_ItemStamp=@POG_ItemStamp"
                    Dim cmdDelete As New SqlCommand(strVessels, vConnVessels)
                    cmdDelete.Parameters.AddWithValue("@POG_ItemStamp", _ItemStamp)

                    Dim xResult As Integer = cmdDelete.ExecuteNonQuery()

                    vConnVessels.Close()

                    Return xResult

                Else

                    vConnVessels.Close()

                    Return -3

                End If

            Catch ex As Exception
                vConnVessels.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Else

            Return -4

        End If

    End Function

#End Region

#Region " IDisposable "

    ''' <summary>
    ''' Set by the first Dispose call; the class keeps no connection open between calls, since every
    ''' method opens and closes its own.
    ''' </summary>
    Private disposedValue As Boolean = False '' To detect redundant calls


    ''' <summary>
    ''' Only records that disposal happened; both branches are empty.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                '' Dispose of other managed resources.
            End If
        End If
        Me.disposedValue = True
        '' Code for releasing unmanaged resources.
    End Sub

    '' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        '' Must not change this code. Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class

''' <summary>
''' A BindingList, so a grid bound to it sees each added item. Each constructor fills it from one
''' query, and the parameterless one leaves it empty. Three overloads take two strings and a Boolean
''' in different positions and one takes three strings, so argument types and order alone choose the
''' query.
''' </summary>
Public Class clsPOConsumableList : Inherits BindingList(Of clsPOConsumable) : Implements IDisposable

#Region " Variables "

    ''' <summary>
    ''' Scratch reference reused by every constructor loop; after loading it points at the last row
    ''' added, or is Nothing if no row was read.
    ''' </summary>
    Dim myConsumable As clsPOConsumable

#End Region

#Region " Methods "

    Public Sub New()

        MyBase.New

    End Sub

    ''' <summary>
    ''' Loads only rows flagged PON_IsOriginalConsumable='True', ordered by number then title. When
    ''' UploadUnitDataOnly is True, the GetConsumableGroupNumberTitle call is skipped for each row.
    ''' </summary>
    Public Sub New(ByVal UploadUnitDataOnly As Boolean, ByVal VesselsConnectionString As String, ByVal SystemLanguage As String)

        MyBase.New

        If Not VesselsConnectionString = "" Then

            Dim vConnVessels As New SqlConnection(VesselsConnectionString)
            Dim strVessels As String = "SELECT * FROM POConsumables WHERE PON_IsOriginalConsumable='True' ORDER BY PON_ConsumableNumber ASC, PON_ConsumableTitle ASC"
            Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)

            Try

                vConnVessels.Open()

                Dim vReaderVessels As SqlDataReader
                vReaderVessels = cmdVessels.ExecuteReader()
                While vReaderVessels.Read()

                    ' Each row becomes a new clsPOConsumable, marked IsNew = False because it
                    ' already exists in the table.
                    myConsumable = New clsPOConsumable(VesselsConnectionString)

                    With myConsumable
                        ' ToString turns DBNull text columns into empty strings, but
                        ' IsOrderReasonRequired, IsOriginalConsumable and UnitPrice take the raw
                        ' value. If one of those holds DBNull the conversion throws, the catch
                        ' below shows the message, and the list keeps the rows added before it.
                        .ItemStamp = vReaderVessels("PON_ItemStamp").ToString()
                        .IsOrderReasonRequired = vReaderVessels("PON_IsOrderReasonRequired")
                        .IsOriginalConsumable = vReaderVessels("PON_IsOriginalConsumable")
                        .IsNew = False
                        .ConsumableNumber = vReaderVessels("PON_ConsumableNumber").ToString()
                        .ConsumableTitle = vReaderVessels("PON_ConsumableTitle").ToString()
                        .Remarks = vReaderVessels("PON_Remarks").ToString()

                        .UnitItemStamp = vReaderVessels("PON_UnitItemStamp").ToString()
                        .UnitPrice = vReaderVessels("PON_UnitPrice")
                        .UnitPriceCurrency = vReaderVessels("PON_UnitPriceCurrency").ToString()

                        If Not UploadUnitDataOnly Then
                            .GetUnitTitleDescription(SystemLanguage)
                            .GetConsumableGroupNumberTitle()
                        Else
                            .GetUnitTitleDescription(SystemLanguage)
                        End If
                    End With

                    Me.Add(myConsumable)

                End While

                vReaderVessels.Close()
                vConnVessels.Close()

            Catch ex As Exception
                ' The connection is closed here because the Close on the Try path is skipped once
                ' an exception is raised.
                vConnVessels.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsPOConsumableList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Loads every consumable, original or not, ordered by number then title, with both lookups run
    ''' for each row.
    ''' </summary>
    Public Sub New(ByVal VesselsConnectionString As String, ByVal AllNumbers As Boolean, ByVal SystemLanguage As String)

        MyBase.New

        If Not VesselsConnectionString = "" Then

            Dim vConnVessels As New SqlConnection(VesselsConnectionString)
            Dim strVessels As String = "SELECT * FROM POConsumables ORDER BY PON_ConsumableNumber ASC, PON_ConsumableTitle ASC"
            Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)

            Try

                vConnVessels.Open()

                Dim vReaderVessels As SqlDataReader
                vReaderVessels = cmdVessels.ExecuteReader()
                While vReaderVessels.Read()

                    myConsumable = New clsPOConsumable(VesselsConnectionString)

                    With myConsumable
                        .ItemStamp = vReaderVessels("PON_ItemStamp").ToString()
                        .IsOrderReasonRequired = vReaderVessels("PON_IsOrderReasonRequired")
                        .IsOriginalConsumable = vReaderVessels("PON_IsOriginalConsumable")
                        .IsNew = False
                        .ConsumableNumber = vReaderVessels("PON_ConsumableNumber").ToString()
                        .ConsumableTitle = vReaderVessels("PON_ConsumableTitle").ToString()
                        .Remarks = vReaderVessels("PON_Remarks").ToString()

                        .UnitItemStamp = vReaderVessels("PON_UnitItemStamp").ToString()
                        .UnitPrice = vReaderVessels("PON_UnitPrice")
                        .UnitPriceCurrency = vReaderVessels("PON_UnitPriceCurrency").ToString()
                        .GetUnitTitleDescription(SystemLanguage)
                        .GetConsumableGroupNumberTitle()
                    End With

                    Me.Add(myConsumable)

                End While

                vReaderVessels.Close()
                vConnVessels.Close()

            Catch ex As Exception
                vConnVessels.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsPOConsumableList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Loads the consumables whose number starts with modCom.NumCompleter(ConsumableGroup, 3), the
    ''' same pattern IsGroupInUse uses. The list therefore holds exactly the rows whose existence
    ''' makes IsGroupInUse return True for that group.
    ''' </summary>
    Public Sub New(ByVal ConsumableGroup As String, ByVal VesselsConnectionString As String, ByVal SystemLanguage As String)

        MyBase.New

        If Not VesselsConnectionString = "" Then

            Dim vConnVessels As New SqlConnection(VesselsConnectionString)
            Dim strVessels As String = "SELECT * FROM POConsumables WHERE PON_ConsumableNumber LIKE @PON_ConsumableNumber ORDER BY PON_ConsumableNumber ASC, PON_ConsumableTitle ASC"
            Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)
            cmdVessels.Parameters.AddWithValue("@PON_ConsumableNumber", modCom.NumCompleter(ConsumableGroup, 3) + "%")

            Try

                vConnVessels.Open()

                Dim vReaderVessels As SqlDataReader
                vReaderVessels = cmdVessels.ExecuteReader()
                While vReaderVessels.Read()

                    myConsumable = New clsPOConsumable(VesselsConnectionString)

                    With myConsumable
                        .ItemStamp = vReaderVessels("PON_ItemStamp").ToString()
                        .IsOrderReasonRequired = vReaderVessels("PON_IsOrderReasonRequired")
                        .IsOriginalConsumable = vReaderVessels("PON_IsOriginalConsumable")
                        .IsNew = False
                        .ConsumableNumber = vReaderVessels("PON_ConsumableNumber").ToString()
                        .ConsumableTitle = vReaderVessels("PON_ConsumableTitle").ToString()
                        .Remarks = vReaderVessels("PON_Remarks").ToString()

                        .UnitItemStamp = vReaderVessels("PON_UnitItemStamp").ToString()
                        .UnitPrice = vReaderVessels("PON_UnitPrice")
                        .UnitPriceCurrency = vReaderVessels("PON_UnitPriceCurrency").ToString()
                        .GetUnitTitleDescription(SystemLanguage)
                        .GetConsumableGroupNumberTitle()
                    End With

                    Me.Add(myConsumable)

                End While

                vReaderVessels.Close()
                vConnVessels.Close()

            Catch ex As Exception
                vConnVessels.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsPOConsumableList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Loads only rows with PON_IsOriginalConsumable='False', ordered by title alone, and runs only
    ''' GetUnitTitleDescription for each row.
    ''' </summary>
    Public Sub New(ByVal SystemLanguage As String, ByVal VesselsConnectionString As String, ByVal NotOriginalOnly As Boolean)

        MyBase.New

        If Not VesselsConnectionString = "" Then

            Dim vConnVessels As New SqlConnection(VesselsConnectionString)
            Dim strVessels As String = "SELECT * FROM POConsumables WHERE PON_IsOriginalConsumable='False' ORDER BY PON_ConsumableTitle ASC"
            Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)

            Try

                vConnVessels.Open()

                Dim vReaderVessels As SqlDataReader
                vReaderVessels = cmdVessels.ExecuteReader()
                While vReaderVessels.Read()

                    myConsumable = New clsPOConsumable(VesselsConnectionString)

                    With myConsumable
                        .ItemStamp = vReaderVessels("PON_ItemStamp").ToString()
                        .IsOrderReasonRequired = vReaderVessels("PON_IsOrderReasonRequired")
                        .IsOriginalConsumable = vReaderVessels("PON_IsOriginalConsumable")
                        .IsNew = False
                        .ConsumableNumber = vReaderVessels("PON_ConsumableNumber").ToString()
                        .ConsumableTitle = vReaderVessels("PON_ConsumableTitle").ToString()
                        .Remarks = vReaderVessels("PON_Remarks").ToString()

                        .UnitItemStamp = vReaderVessels("PON_UnitItemStamp").ToString()
                        .UnitPrice = vReaderVessels("PON_UnitPrice")
                        .UnitPriceCurrency = vReaderVessels("PON_UnitPriceCurrency").ToString()
                        .GetUnitTitleDescription(SystemLanguage)
                    End With

                    Me.Add(myConsumable)

                End While

                vReaderVessels.Close()
                vConnVessels.Close()

            Catch ex As Exception
                vConnVessels.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsPOConsumableList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Tells whether any row already has exactly this ConsumableNumber. An empty connection string
    ''' hits the empty Case, so the function returns False, the Boolean default. It queries the
    ''' table through the connection string argument and does not read the list's own items.
    ''' </summary>
    Public Function IsConsumable(ByVal ConsumableNumber As String, ByVal VesselsConnectionString As String) As Boolean

        Select Case VesselsConnectionString

            Case Is = ""

            Case Else

                Dim vIsConsumable As Boolean = False

                Dim vConnVessels As New SqlConnection(VesselsConnectionString)
                Dim strVessels As String = "SELECT PON_ConsumableNumber FROM POConsumables WHERE PON_ConsumableNumber=@PON_ConsumableNumber"
                Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)
                cmdVessels.Parameters.AddWithValue("@PON_ConsumableNumber", ConsumableNumber)

                Try

                    vConnVessels.Open()

                    Dim vReaderVessels As SqlDataReader
                    vReaderVessels = cmdVessels.ExecuteReader()
                    ' Any returned row sets the flag; the loop only drains the reader.
                    While vReaderVessels.Read()
                        vIsConsumable = True
                    End While

                    vReaderVessels.Close()
                    vConnVessels.Close()

                Catch ex As Exception
                    ' On a query error the number is treated as taken, so the result reads as True.
                    vConnVessels.Close()
                    vIsConsumable = True

                End Try

                Return vIsConsumable

        End Select

    End Function

    ''' <summary>
    ''' Returns the stored PON_IsOriginalConsumable for the given item stamp. The result is False
    ''' when no row matches, the value is DBNull, the query fails or the connection string is empty.
    ''' </summary>
    Public Function IsPredefined(ByVal ConsumableItemStamp As String, ByVal VesselsConnectionString As String) As Boolean

        Select Case VesselsConnectionString

            Case Is = ""

            Case Else

                Dim vIsPredefined As Boolean = False

                Dim vConnVessels As New SqlConnection(VesselsConnectionString)
                Dim strVessels As String = "SELECT PON_IsOriginalConsumable FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
                Dim cmdVessels As New SqlCommand(strVessels, vConnVessels)
                cmdVessels.Parameters.AddWithValue("@PON_ItemStamp", ConsumableItemStamp)

                Try

                    vConnVessels.Open()

                    Dim vReaderVessels As SqlDataReader
                    vReaderVessels = cmdVessels.ExecuteReader()
                    ' If several rows share the stamp, the last one read decides.
                    While vReaderVessels.Read()
                        If Not vReaderVessels("PON_IsOriginalConsumable") Is DBNull.Value Then
                            vIsPredefined = vReaderVessels("PON_IsOriginalConsumable")
                        End If
                    End While

                    vReaderVessels.Close()
                    vConnVessels.Close()

                Catch ex As Exception
                    vConnVessels.Close()

                End Try

                Return vIsPredefined

        End Select

    End Function

#End Region

#Region " IDisposable "

    ''' <summary>
    ''' Same disposal flag as in clsPOConsumableGroup; disposing does not clear or dispose the
    ''' list's items.
    ''' </summary>
    Private disposedValue As Boolean = False '' To detect redundant calls

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                '' Dispose of other managed resources.
            End If
        End If
        Me.disposedValue = True
        '' Code for releasing unmanaged resources.
    End Sub

    '' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        '' Must not change this code. Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
