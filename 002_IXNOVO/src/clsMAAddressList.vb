' Loads rows of the MAAddresses table into a bindable list of clsMAAddress objects. Each object is
' filled column by column from a SqlDataReader, and the query sorts the rows by address title. One
' loading constructor picks its SQL text by whether deleted rows are included and whether the
' address number is limited to a fixed range. The other picks its SQL text by a single address
' role flag. A load error shows a DevExpress message box and leaves whatever rows were added
' before it. IsItemStamp is a separate existence check against the same table that never changes
' the list, and Dispose only sets a flag.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Public Class clsMAAddressList : Inherits BindingList(Of clsMAAddress) : Implements IDisposable

#Region "Constructors"

    ''' <summary>
    ''' Gives an empty list without touching the database.
    ''' </summary>
    Public Sub New()
        disposedValue = False
    End Sub
    ''' <summary>
    ''' The two flags select one of four fixed queries; for example WithDeleted=False and
    ''' WithReducedScope=True reads only non-deleted rows whose address number lies from 0 to 99000.
    ''' An empty connection string skips loading and leaves the list empty without any message.
    ''' </summary>
    Public Sub New(ByVal WithDeleted As Boolean, ByVal WithReducedScope As Boolean, ByVal DatabaseConnectionString As String)
        disposedValue = False
        If DatabaseConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(DatabaseConnectionString)
            Dim SQLQuery As String = ""
            Select Case WithDeleted
                Case False
                    Select Case WithReducedScope
                        Case True
                            ' BETWEEN includes both ends, so addresses numbered exactly 0 or 99000
                            ' are part of the reduced scope.
                            SQLQuery = "SELECT * FROM MAAddresses WHERE MAA_VOYAddressNumber BETWEEN @BetweenLo AND @BetweenHi AND MAA_IsDeleted='False' ORDER BY MAA_AddressTitle ASC"
                        Case False
                            SQLQuery = "SELECT * FROM MAAddresses WHERE MAA_IsDeleted='False' ORDER BY MAA_AddressTitle ASC"
                    End Select
                Case True
                    Select Case WithReducedScope
                        Case True
                            SQLQuery = "SELECT * FROM MAAddresses WHERE MAA_VOYAddressNumber BETWEEN @BetweenLo AND @BetweenHi ORDER BY MAA_AddressTitle ASC"
                        Case False
                            SQLQuery = "SELECT * FROM MAAddresses ORDER BY MAA_AddressTitle ASC"
                    End Select
            End Select
            Dim SQLCommand As New SqlCommand(SQLQuery, SQLConnection)
            ' Both range parameters are added in every case; the two queries without BETWEEN
            ' simply never reference them.
            SQLCommand.Parameters.AddWithValue("@BetweenLo", 0)
            SQLCommand.Parameters.AddWithValue("@BetweenHi", 99000)
            Try
                SQLConnection.Open()
                Dim Reader As SqlDataReader = SQLCommand.ExecuteReader
                While Reader.Read
                    ' One object per reader row, filled below and then appended, so list order
                    ' follows the ORDER BY on MAA_AddressTitle.
                    Dim MAA As New clsMAAddress(DatabaseConnectionString, False)
                    MAA.ItemStamp = Reader.Item("MAA_ItemStamp").ToString
                    ' CBool fails on a NULL flag column, which throws into the Catch below and
                    ' ends the load at this row.
                    MAA.IsDeleted = CBool(Reader.Item("MAA_IsDeleted"))
                    MAA.IsVendor = CBool(Reader.Item("MAA_IsVendor"))
                    MAA.IsManufacturer = CBool(Reader.Item("MAA_IsManufacturer"))
                    MAA.IsAgent = CBool(Reader.Item("MAA_IsAgent"))
                    MAA.IsTechnicalManager = CBool(Reader.Item("MAA_IsTechnicalManager"))
                    MAA.IsInvoicingAddress = CBool(Reader.Item("MAA_IsInvoicingAddress"))
                    MAA.IsDeliveryAddress = CBool(Reader.Item("MAA_IsDeliveryAddress"))
                    ' ToString turns a NULL text column into an empty string, so text properties
                    ' never come back as DBNull.
                    MAA.VOYAddressNumber = Reader.Item("MAA_VOYAddressNumber").ToString
                    MAA.CRMAddressNumber = Reader.Item("MAA_CRMAddressNumber").ToString
                    MAA.VATNumber = Reader.Item("MAA_VATNumber").ToString
                    MAA.AddressTitle = Reader.Item("MAA_AddressTitle").ToString
                    MAA.AddressCountry = Reader.Item("MAA_AddressCountry").ToString
                    MAA.AddressLine = Reader.Item("MAA_AddressLine").ToString
                    MAA.ContactPerson = Reader.Item("MAA_ContactPerson").ToString
                    MAA.ContactPhone = Reader.Item("MAA_ContactPhone").ToString
                    MAA.ContactMobile = Reader.Item("MAA_ContactMobile").ToString
                    MAA.ContactFax = Reader.Item("MAA_ContactFax").ToString
                    MAA.ContactEmail = Reader.Item("MAA_ContactEmail").ToString
                    ' CDate also fails on a NULL date, ending the load just like a NULL flag does.
                    MAA.DateModified = CDate(Reader.Item("MAA_DateModified"))
                    MAA.ConnectionString = DatabaseConnectionString
                    Me.Add(MAA)
                End While
                Reader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                ' The exception is not passed on; the caller gets a normally constructed list
                ' holding only the rows read before the error.
                SQLConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAddressList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Each recognised AddressType adds one role flag to the filter, and deleted rows are always
    ''' excluded. For example "Agent" yields non-deleted rows with MAA_IsAgent true, while an empty
    ''' or unrecognised value falls to Case Else and yields every non-deleted row.
    ''' </summary>
    Public Sub New(ByVal AddressType As String, ByVal DatabaseConnectionString As String)
        disposedValue = False
        If DatabaseConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(DatabaseConnectionString)
            Dim SQLQuery As String = ""
            Select Case AddressType
                Case "Vendor"
                    ' SQL Server converts the strings 'True' and 'False' to bit values, so these
                    ' literals compare directly against the bit flag columns.
                    SQLQuery = "SELECT * FROM MAAddresses WHERE MAA_IsDeleted='False' AND MAA_IsVendor='True' ORDER BY MAA_AddressTitle ASC"
                Case "Manufacturer"
                    SQLQuery = "SELECT * FROM MAAddresses WHERE MAA_IsDeleted='False' AND MAA_IsManufacturer='True' ORDER BY MAA_AddressTitle ASC"
                Case "Agent"
                    SQLQuery = "SELECT * FROM MAAddresses WHERE MAA_IsDeleted='False' AND MAA_IsAgent='True' ORDER BY MAA_AddressTitle ASC"
                Case "TechnicalManager"
                    SQLQuery = "SELECT * FROM MAAddresses WHERE MAA_IsDeleted='False' AND MAA_IsTechnicalManager='True' ORDER BY MAA_AddressTitle ASC"
                Case "InvoicingAddress"
                    SQLQuery = "SELECT * FROM MAAddresses WHERE MAA_IsDeleted='False' AND MAA_IsInvoicingAddress='True' ORDER BY MAA_AddressTitle ASC"
                Case "DeliveryAddress"
                    SQLQuery = "SELECT * FROM MAAddresses WHERE MAA_IsDeleted='False' AND MAA_IsDeliveryAddress='True' ORDER BY MAA_AddressTitle ASC"
                Case Else
                    SQLQuery = "SELECT * FROM MAAddresses WHERE MAA_IsDeleted='False' ORDER BY MAA_AddressTitle ASC"
            End Select
            ' This query text has no parameters, so none are added here.
            Dim SQLCommand As New SqlCommand(SQLQuery, SQLConnection)
            Try
                SQLConnection.Open()
                Dim Reader As SqlDataReader = SQLCommand.ExecuteReader
                While Reader.Read
                    Dim MAA As New clsMAAddress(DatabaseConnectionString, False)
                    MAA.ItemStamp = Reader.Item("MAA_ItemStamp").ToString
                    MAA.IsDeleted = CBool(Reader.Item("MAA_IsDeleted"))
                    MAA.IsVendor = CBool(Reader.Item("MAA_IsVendor"))
                    MAA.IsManufacturer = CBool(Reader.Item("MAA_IsManufacturer"))
                    MAA.IsAgent = CBool(Reader.Item("MAA_IsAgent"))
                    MAA.IsTechnicalManager = CBool(Reader.Item("MAA_IsTechnicalManager"))
                    MAA.IsInvoicingAddress = CBool(Reader.Item("MAA_IsInvoicingAddress"))
                    MAA.IsDeliveryAddress = CBool(Reader.Item("MAA_IsDeliveryAddress"))
                    MAA.VOYAddressNumber = Reader.Item("MAA_VOYAddressNumber").ToString
                    MAA.CRMAddressNumber = Reader.Item("MAA_CRMAddressNumber").ToString
                    MAA.VATNumber = Reader.Item("MAA_VATNumber").ToString
                    MAA.AddressTitle = Reader.Item("MAA_AddressTitle").ToString
                    MAA.AddressCountry = Reader.Item("MAA_AddressCountry").ToString
                    MAA.AddressLine = Reader.Item("MAA_AddressLine").ToString
                    MAA.ContactPerson = Reader.Item("MAA_ContactPerson").ToString
                    MAA.ContactPhone = Reader.Item("MAA_ContactPhone").ToString
                    MAA.ContactMobile = Reader.Item("MAA_ContactMobile").ToString
                    MAA.ContactFax = Reader.Item("MAA_ContactFax").ToString
                    MAA.ContactEmail = Reader.Item("MAA_ContactEmail").ToString
                    MAA.DateModified = CDate(Reader.Item("MAA_DateModified"))
                    ' Rows are filled exactly as in the other loading constructor, without the
                    ' extra ConnectionString assignment made there.
                    Me.Add(MAA)
                End While
                Reader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                SQLConnection.Close()
                ' Same error handling as the other loading constructor: a message box, then a
                ' partially filled list.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAddressList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' True only when a row with this stamp exists, deleted rows included, since the query has no
    ''' IsDeleted filter. An empty connection string returns False. A database error is passed on
    ''' to the caller.
    ''' </summary>
    Public Function IsItemStamp(ByVal ItemStamp As String, ByVal DatabaseConnectionString As String) As Boolean
        'existing MAAddress: YES/NO?
        'Vorgaben: ItemStamp, Connection
        'Rückgabe: YesNo, True=Existing item, False=New item
        Dim DBCS As String = DatabaseConnectionString
        Dim YesNo As Boolean = False
        If DBCS <> "" Then
            Dim SQLConnection As New SqlConnection(DBCS)
            Dim SQLQuery As String = "SELECT MAA_ItemStamp FROM MAAddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"
            Dim SQLCommand As New SqlCommand(SQLQuery, SQLConnection)
            SQLCommand.Parameters.AddWithValue("@MAA_ItemStamp", ItemStamp)
            Try
                SQLConnection.Open()
                Dim Reader As SqlDataReader = SQLCommand.ExecuteReader
                If Reader.Read = True Then
                    ' A row that matches the equality filter cannot have a NULL stamp, so in
                    ' practice the first Read alone decides the result.
                    If Reader.Item("MAA_ItemStamp") Is DBNull.Value Then
                        YesNo = False
                    Else
                        YesNo = True
                    End If
                Else
                    YesNo = False
                End If
                Reader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                ' The connection is closed before rethrowing. Throw without an argument keeps the
                ' original stack trace, unlike the constructors, which only show the message.
                SQLConnection.Close()
                Throw
            End Try
        End If
        Return YesNo
    End Function

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean 'disposedValue will always start with the value False.To detect redundant calls 

    ''' <summary>
    ''' There is nothing to release, so disposing only marks the object; the loaded items stay in
    ''' the list and remain usable.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie Bereinigungscode in Dispose(ByVal disposing As Boolean) weiter oben ein.
        Dispose(True)
        ' Called after Dispose(True), as the standard dispose pattern requires.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
