' Loads every row of the MySQL maaddresses table into a bindable list of clsMAAddressMySQL items,
' sorted by address title, and lets callers check whether an item stamp is present. The string
' constructor opens a connection and reads the rows one by one. It copies each column into a new
' item, adds the item, then closes the reader and the connection. The parameterless constructor
' leaves the list empty. IsItemStamp searches only what was loaded, not the table.
Imports System.ComponentModel
Imports MySql.Data.MySqlClient

Public Class clsMAAddressMySQLList
    Inherits BindingList(Of clsMAAddressMySQL)
    Implements IDisposable

    Public Sub New()

        'Get the New Table From Database

    End Sub

    ''' <summary>
    ''' An empty connection string skips the query, giving an empty list and no message.
    ''' </summary>
    Public Sub New(ByVal VoyagerExternalDataConnectionString As String)

        'Get the New Table From Database

        If VoyagerExternalDataConnectionString <> "" Then
            Dim DatabaseConnection As New MySqlConnection(VoyagerExternalDataConnectionString)

            ' No IsDeleted filter is applied, so deleted addresses are loaded too, each carrying
            ' its MAA_IsDeleted value.
            Dim DatabaseQuery As String = "SELECT * FROM maaddresses ORDER BY MAA_AddressTitle ASC"

            Dim DatabaseInsertCommand As New MySqlCommand(DatabaseQuery, DatabaseConnection)


            Try
                'Open Connection
                DatabaseConnection.Open()

                'Run The Script
                Dim DatabaseDataReader As MySqlDataReader = DatabaseInsertCommand.ExecuteReader

                While DatabaseDataReader.Read = True
                    Dim NewListItem As New clsMAAddressMySQL(VoyagerExternalDataConnectionString)
                    NewListItem.ItemStamp = DatabaseDataReader("MAA_ItemStamp").ToString
                    ' If any Boolean or Date column holds NULL, the cast throws and the Catch
                    ' below reports it. Rows read before that one stay in the list.
                    NewListItem.IsDeleted = CType(DatabaseDataReader("MAA_IsDeleted"), Boolean)
                    NewListItem.IsVendor = CType(DatabaseDataReader("MAA_IsVendor"), Boolean)
                    NewListItem.IsManufacturer = CType(DatabaseDataReader("MAA_IsManufacturer"), Boolean)
                    NewListItem.IsAgent = CType(DatabaseDataReader("MAA_IsAgent"), Boolean)
                    NewListItem.IsTechnicalManager = CType(DatabaseDataReader("MAA_IsTechnicalManager"), Boolean)
                    NewListItem.IsInvoicingAddress = CType(DatabaseDataReader("MAA_IsInvoicingAddress"), Boolean)
                    NewListItem.IsDeliveryAddress = CType(DatabaseDataReader("MAA_IsDeliveryAddress"), Boolean)
                    ' String columns go through ToString, so a NULL becomes an empty string rather
                    ' than an error.
                    NewListItem.VOYAddressNumber = DatabaseDataReader("MAA_VOYAddressNumber").ToString
                    NewListItem.CRMAddressNumber = DatabaseDataReader("MAA_CRMAddressNumber").ToString
                    NewListItem.VATNumber = DatabaseDataReader("MAA_VATNumber").ToString
                    NewListItem.AddressTitle = DatabaseDataReader("MAA_AddressTitle").ToString
                    NewListItem.AddressCountry = DatabaseDataReader("MAA_AddressCountry").ToString
                    NewListItem.AddressLine = DatabaseDataReader("MAA_AddressLine").ToString
                    NewListItem.ContactPerson = DatabaseDataReader("MAA_ContactPerson").ToString
                    NewListItem.ContactPhone = DatabaseDataReader("MAA_ContactPhone").ToString
                    NewListItem.ContactMobile = DatabaseDataReader("MAA_ContactMobile").ToString
                    NewListItem.ContactFax = DatabaseDataReader("MAA_ContactFax").ToString
                    NewListItem.ContactEmail = DatabaseDataReader("MAA_ContactEmail").ToString
                    NewListItem.DateModified = CType(DatabaseDataReader("MAA_DateModified"), Date)
                    ' Adding through the BindingList raises ListChanged, which bound controls see.
                    Me.Add(NewListItem)
                End While

                'Close Connection
                DatabaseDataReader.Close()
                DatabaseConnection.Close()
            Catch ex As Exception
                'Errors
                DatabaseConnection.Close()
                ' The exception is not rethrown, so the caller receives the list as filled up to
                ' the failure.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAddressMySQLList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Linear scan that stops at the first item whose ItemStamp equals the argument. An empty list
    ''' or no match gives False.
    ''' </summary>
    Public Function IsItemStamp(ByVal ItemStamp As String) As Boolean
        Dim bolReturned As Boolean = False
        For i = 0 To Me.Count - 1
            If Me(i).ItemStamp = ItemStamp Then
                bolReturned = True
                Exit For
            End If
        Next
        Return bolReturned
    End Function


#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' No cleanup is done. The flag is set on every call, and the list's items are left untouched.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
