''' <summary>
''' Loads every row of the MySQL maunits table, soft-deleted ones included, into a bindable list and
''' answers lookups from memory. The constructor is the only place that reads the database. The four
''' lookup functions scan the loaded items in list order, which follows the query's title sort.
''' IsUnit and GetItemStampByName skip deleted units, while GetItemStampByItemStamp and IsItemStamp
''' match them too.
''' </summary>
Public Class clsMAUnitMySQLList : Inherits System.ComponentModel.BindingList(Of clsMAUnitMySQL) : Implements System.IDisposable

    ''' <summary>
    ''' Creates an empty list; nothing is read from the database.
    ''' </summary>
    Public Sub New()
        ' Empty
    End Sub

    Public Sub New(ByVal VoyagerExternalDataConnectionString As String)
        ' An empty connection string leaves the list empty without running a query.
        If VoyagerExternalDataConnectionString <> "" Then
            Dim gVsExDaCnMsql As New MySql.Data.MySqlClient.MySqlConnection(VoyagerExternalDataConnectionString)
            ' There is no MAU_IsDeleted filter. Soft-deleted units are loaded too, with their flag, so
            ' that the units' rebuild copies them; the name lookups below skip them.
            Dim gVsExDaSqlStringMsql As String = "SELECT * FROM maunits ORDER BY MAU_UnitTitle ASC"
            Dim gVsExDaSqlCommandMsql As New MySql.Data.MySqlClient.MySqlCommand(gVsExDaSqlStringMsql, gVsExDaCnMsql)
            Try
                gVsExDaCnMsql.Open()
                Dim gVsExDaSqlDataReaderMsql As MySql.Data.MySqlClient.MySqlDataReader
                gVsExDaSqlDataReaderMsql = gVsExDaSqlCommandMsql.ExecuteReader()
                Do While gVsExDaSqlDataReaderMsql.Read()
                    ' Each unit receives the same connection string as the list.
                    Dim TempUnitMAU As New clsMAUnitMySQL(VoyagerExternalDataConnectionString)
                    With TempUnitMAU
                        .ItemStamp = gVsExDaSqlDataReaderMsql.Item("MAU_ItemStamp").ToString
                        .IsDeleted = gVsExDaSqlDataReaderMsql.Item("MAU_IsDeleted")
                        .UnitTitle = gVsExDaSqlDataReaderMsql.Item("MAU_UnitTitle").ToString
                        .UnitTitleEng = gVsExDaSqlDataReaderMsql.Item("MAU_UnitTitleEng").ToString
                        .UnitDescription = gVsExDaSqlDataReaderMsql.Item("MAU_UnitDescription").ToString
                        .DateModified = gVsExDaSqlDataReaderMsql.Item("MAU_DateModified")
                    End With
                    Me.Add(TempUnitMAU)
                Loop
                gVsExDaSqlDataReaderMsql.Close()
                gVsExDaCnMsql.Close()
            Catch ex As Exception
                ' On failure, the rows read so far stay in the list, the error is shown in a
                ' message box and the constructor returns normally.
                gVsExDaCnMsql.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAUnitMySQLList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as one non-deleted unit has this title. With two units of the same
    ''' title, one deleted and one not, the result is True.
    ''' </summary>
    Public Function IsUnit(ByVal UnitName As String) As Boolean
        Dim bResult As Boolean = False
        For i As Integer = 0 To Me.Count - 1
            If Me.Item(i).UnitTitle = UnitName And Not Me.Item(i).IsDeleted Then
                bResult = True
                Exit For
            End If
        Next
        Return bResult
    End Function

    ''' <summary>
    ''' Returns the stamp of the first non-deleted unit with this title in list order, or an empty
    ''' string if there is none.
    ''' </summary>
    Public Function GetItemStampByName(ByVal UnitName As String) As String
        Dim sResult As String = ""
        For i As Integer = 0 To Me.Count - 1
            If Me.Item(i).UnitTitle = UnitName And Not Me.Item(i).IsDeleted Then
                sResult = Me.Item(i).ItemStamp
                Exit For
            End If
        Next
        Return sResult
    End Function

    ''' <summary>
    ''' Returns the stamp passed in when a loaded unit has it, deleted or not, and an empty string
    ''' otherwise. For example, a present "A1" gives "A1" and a missing one gives "".
    ''' </summary>
    Public Function GetItemStampByItemStamp(ByVal ItemStamp As String) As String
        Dim sRes As String = ""
        For i As Integer = 0 To Me.Count - 1
            If Me.Item(i).ItemStamp = ItemStamp Then
                sRes = Me.Item(i).ItemStamp
                Exit For
            End If
        Next
        Return sRes
    End Function

    ''' <summary>
    ''' Returns True when any loaded unit, deleted ones included, has this stamp.
    ''' </summary>
    Public Function IsItemStamp(ByVal ItemStamp As String) As Boolean
        Dim bRes As Boolean = False
        For i As Integer = 0 To Me.Count - 1
            If Me.Item(i).ItemStamp = ItemStamp Then
                bRes = True
                Exit For
            End If
        Next
        Return bRes
    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The list keeps no open connection, so disposing only records that it has happened.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub
#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
    ''' <summary>
    ''' Set by the first Dispose(disposing) call. Declaring it at the end of the class does not
    ''' change how it works.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

End Class
