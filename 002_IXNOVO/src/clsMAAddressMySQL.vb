' Maps one row of the MySQL table maaddresses, keyed by the GUID string in MAA_ItemStamp, onto the
' public properties of clsMAAddressMySQL and writes changes back. A constructor or LoadByItemStamp
' fills the properties, either from the row or from defaults. Callers then change properties and
' call one of the Update functions. Each Update opens its own connection from
' VoyagerExternalDataConnectionString, checks whether the target row exists, then runs a single
' INSERT, UPDATE or DELETE. Each returns the affected row count or a negative code: -1 address
' number taken, -2 or -3 row not found, -4 no connection string. Database errors are shown in a
' DevExpress message box rather than thrown.
Imports MySql.Data.MySqlClient

Public Class clsMAAddressMySQL
    Implements IDisposable

    ''' <summary>
    ''' GUID string identifying the row. Loading, UpdateEdit, UpdateDelete, UpdateRemove and
    ''' UpdateUnDelete all match MAA_ItemStamp against it, and UpdateNew inserts it as the new row's
    ''' stamp.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag. Only UpdateDelete and UpdateUnDelete write it, because UpdateEdit leaves
    ''' MAA_IsDeleted out of its SET list; changing this property and calling UpdateEdit leaves the
    ''' stored value as it was.
    ''' </summary>
    Public Property IsDeleted As Boolean
    Public Property IsVendor As Boolean
    Public Property IsManufacturer As Boolean
    Public Property IsAgent As Boolean
    Public Property IsTechnicalManager As Boolean
    Public Property IsInvoicingAddress As Boolean
    Public Property IsDeliveryAddress As Boolean
    ''' <summary>
    ''' UpdateNew uses this value for its duplicate check. If any row already holds the same number,
    ''' the insert is skipped and -1 returned, whatever ItemStamp is.
    ''' </summary>
    Public Property VOYAddressNumber As String
    Public Property CRMAddressNumber As String
    Public Property VATNumber As String
    Public Property AddressTitle As String
    Public Property AddressCountry As String
    Public Property AddressLine As String
    Public Property ContactPerson As String
    Public Property ContactPhone As String
    Public Property ContactMobile As String
    Public Property ContactFax As String
    Public Property ContactEmail As String
    ''' <summary>
    ''' Every Update call writes this as it stands and none refreshes it, so set it before saving if
    ''' the stored change time should move.
    ''' </summary>
    Public Property DateModified As Date

    ''' <summary>
    ''' Auto-implemented, so VB backs it with the field _VoyagerExternalDataConnectionString, which
    ''' the constructors assign directly. An empty value makes every Update return -4 and makes
    ''' loading skip the database.
    ''' </summary>
    Public Property VoyagerExternalDataConnectionString As String

    ''' <summary>
    ''' Builds an unsaved record with a fresh GUID as ItemStamp and empty or False defaults. Unlike
    ''' the other defaulting paths, it leaves VOYAddressNumber empty rather than "90000".
    ''' </summary>
    Public Sub New(ByVal VoyagerExternalDataConnectionString As String)
        ' Guid.NewGuid.ToString gives the hyphenated 36-character form, so each new object gets
        ' its own key without asking the database.
        ItemStamp = Guid.NewGuid.ToString
        _VoyagerExternalDataConnectionString = VoyagerExternalDataConnectionString

        IsDeleted = False
        IsVendor = False
        IsManufacturer = False
        IsAgent = False
        IsTechnicalManager = False
        IsInvoicingAddress = False
        IsDeliveryAddress = False
        VOYAddressNumber = ""
        CRMAddressNumber = ""
        VATNumber = ""
        AddressTitle = ""
        AddressCountry = ""
        AddressLine = ""
        ContactPerson = ""
        ContactPhone = ""
        ContactMobile = ""
        ContactFax = ""
        ContactEmail = ""
        DateModified = Date.Now
    End Sub

    ''' <summary>
    ''' Loads the row whose MAA_ItemStamp equals ItemStamp, and has three outcomes. An empty
    ''' ItemStamp gives a new GUID and defaults. A stamp with an empty connection string keeps the
    ''' stamp and leaves everything else at type defaults: strings Nothing, flags False,
    ''' DateModified Date.MinValue. A stamp with a connection string reads the row; if none matches,
    ''' it keeps the stamp and sets defaults, so a later UpdateNew inserts under that stamp.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VoyagerExternalDataConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            Me.ItemStamp = ItemStamp
            _VoyagerExternalDataConnectionString = VoyagerExternalDataConnectionString

            If _VoyagerExternalDataConnectionString <> "" Then
                Dim ConnString As String = _VoyagerExternalDataConnectionString
                Dim Conn As New MySqlConnection(ConnString)
                ' The stamp is sent as a parameter value rather than spliced into the SQL text;
                ' only the first matching row is read below.
                Dim StrSQL As String = "SELECT * FROM maaddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"
                Dim Comm As New MySqlCommand(StrSQL, Conn)
                Comm.Parameters.AddWithValue("@MAA_ItemStamp", Me.ItemStamp)
                Try
                    Conn.Open()
                    Dim reader As MySqlDataReader = Comm.ExecuteReader

                    ' Each column is tested against DBNull before conversion because CBool and
                    ' CDate throw on DBNull. NULL flags become False, NULL texts "" and a NULL
                    ' date the current time.
                    If reader.Read Then
                        If reader("MAA_IsDeleted") Is DBNull.Value Then
                            IsDeleted = False
                        Else
                            ' Whether the provider returns a Boolean or a number here, CBool maps
                            ' 0 to False and any nonzero value to True.
                            IsDeleted = CBool(reader("MAA_IsDeleted"))
                        End If
                        If reader("MAA_IsVendor") Is DBNull.Value Then
                            IsVendor = False
                        Else
                            IsVendor = CBool(reader("MAA_IsVendor"))
                        End If
                        If reader("MAA_IsManufacturer") Is DBNull.Value Then
                            IsManufacturer = False
                        Else
                            IsManufacturer = CBool(reader("MAA_IsManufacturer"))
                        End If
                        If reader("MAA_IsAgent") Is DBNull.Value Then
                            IsAgent = False
                        Else
                            IsAgent = CBool(reader("MAA_IsAgent"))
                        End If
                        If reader("MAA_IsTechnicalManager") Is DBNull.Value Then
                            IsTechnicalManager = False
                        Else
                            IsTechnicalManager = CBool(reader("MAA_IsTechnicalManager"))
                        End If
                        If reader("MAA_IsInvoicingAddress") Is DBNull.Value Then
                            IsInvoicingAddress = False
                        Else
                            IsInvoicingAddress = CBool(reader("MAA_IsInvoicingAddress"))
                        End If
                        If reader("MAA_IsDeliveryAddress") Is DBNull.Value Then
                            IsDeliveryAddress = False
                        Else
                            IsDeliveryAddress = CBool(reader("MAA_IsDeliveryAddress"))
                        End If
                        If reader("MAA_VOYAddressNumber") Is DBNull.Value Then
                            VOYAddressNumber = ""
                        Else
                            VOYAddressNumber = reader("MAA_VOYAddressNumber").ToString
                        End If
                        If reader("MAA_CRMAddressNumber") Is DBNull.Value Then
                            CRMAddressNumber = ""
                        Else
                            CRMAddressNumber = reader("MAA_CRMAddressNumber").ToString
                        End If
                        If reader("MAA_VATNumber") Is DBNull.Value Then
                            VATNumber = ""
                        Else
                            VATNumber = reader("MAA_VATNumber").ToString
                        End If
                        If reader("MAA_AddressTitle") Is DBNull.Value Then
                            AddressTitle = ""
                        Else
                            AddressTitle = reader("MAA_AddressTitle").ToString
                        End If
                        If reader("MAA_AddressCountry") Is DBNull.Value Then
                            AddressCountry = ""
                        Else
                            AddressCountry = reader("MAA_AddressCountry").ToString
                        End If
                        If reader("MAA_AddressLine") Is DBNull.Value Then
                            AddressLine = ""
                        Else
                            AddressLine = reader("MAA_AddressLine").ToString
                        End If
                        If reader("MAA_ContactPerson") Is DBNull.Value Then
                            ContactPerson = ""
                        Else
                            ContactPerson = reader("MAA_ContactPerson").ToString
                        End If
                        If reader("MAA_ContactPhone") Is DBNull.Value Then
                            ContactPhone = ""
                        Else
                            ContactPhone = reader("MAA_ContactPhone").ToString
                        End If
                        If reader("MAA_ContactMobile") Is DBNull.Value Then
                            ContactMobile = ""
                        Else
                            ContactMobile = reader("MAA_ContactMobile").ToString
                        End If
                        If reader("MAA_ContactFax") Is DBNull.Value Then
                            ContactFax = ""
                        Else
                            ContactFax = reader("MAA_ContactFax").ToString
                        End If
                        If reader("MAA_ContactEmail") Is DBNull.Value Then
                            ContactEmail = ""
                        Else
                            ContactEmail = reader("MAA_ContactEmail").ToString
                        End If
                        If reader("MAA_DateModified") Is DBNull.Value Then
                            ' A NULL modification date becomes the load time, so saving the object
                            ' afterwards writes a date even though none was stored.
                            DateModified = Date.Now
                        Else
                            DateModified = CDate(reader("MAA_DateModified"))
                        End If
                    Else
                        ' No row carries this stamp. The stamp is kept and the fields are reset,
                        ' so the object stands for a new record under the key the caller supplied.
                        _VoyagerExternalDataConnectionString = VoyagerExternalDataConnectionString

                        Me.IsDeleted = False
                        Me.IsVendor = False
                        Me.IsManufacturer = False
                        Me.IsAgent = False
                        Me.IsTechnicalManager = False
                        Me.IsInvoicingAddress = False
                        Me.IsDeliveryAddress = False
                        ' Same placeholder address number as the other defaulting paths. Because
                        ' UpdateNew checks this column for duplicates, a second unsaved record
                        ' still holding "90000" gets -1 once one such row exists.
                        Me.VOYAddressNumber = "90000"
                        Me.CRMAddressNumber = ""
                        Me.VATNumber = ""
                        Me.AddressTitle = ""
                        Me.AddressCountry = ""
                        Me.AddressLine = ""
                        Me.ContactPerson = ""
                        Me.ContactPhone = ""
                        Me.ContactMobile = ""
                        Me.ContactFax = ""
                        Me.ContactEmail = ""
                        Me.DateModified = Date.Now
                    End If

                    ' The reader is closed before its connection. On the success path the Finally
                    ' then closes the already closed connection again, which ADO.NET connections
                    ' allow.
                    reader.Close()
                    Conn.Close()
                Catch ex As Exception
                    ' Errors such as a failed Open or an unknown column name are shown and
                    ' swallowed. The constructor returns normally, and properties set before the
                    ' failure keep their values while the rest keep type defaults.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Conn.Close()
                End Try

            End If
        Else
            ' Empty stamp: a fresh GUID makes this a new record, with the same defaults as the
            ' not-found branch above.
            Me.ItemStamp = Guid.NewGuid.ToString
            _VoyagerExternalDataConnectionString = VoyagerExternalDataConnectionString

            Me.IsDeleted = False
            Me.IsVendor = False
            Me.IsManufacturer = False
            Me.IsAgent = False
            Me.IsTechnicalManager = False
            Me.IsInvoicingAddress = False
            Me.IsDeliveryAddress = False
            Me.VOYAddressNumber = "90000"
            Me.CRMAddressNumber = ""
            Me.VATNumber = ""
            Me.AddressTitle = ""
            Me.AddressCountry = ""
            Me.AddressLine = ""
            Me.ContactPerson = ""
            Me.ContactPhone = ""
            Me.ContactMobile = ""
            Me.ContactFax = ""
            Me.ContactEmail = ""
            Me.DateModified = Date.Now
        End If

    End Sub

    ''' <summary>
    ''' Reloads this object in place by stamp, using the connection string already set by a
    ''' constructor. It follows the same three paths as the loading constructor with two
    ''' differences. It never touches the connection string. When that string is empty, every
    ''' property other than ItemStamp keeps its current value instead of taking type defaults.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        If ItemStamp <> "" Then
            ' The stamp is replaced before the query, so even when loading fails or finds nothing
            ' the object now carries the requested key.
            Me.ItemStamp = ItemStamp

            If _VoyagerExternalDataConnectionString <> "" Then
                Dim ConnString As String = _VoyagerExternalDataConnectionString
                Dim Conn As New MySqlConnection(ConnString)
                Dim StrSQL As String = "SELECT * FROM maaddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"
                Dim Comm As New MySqlCommand(StrSQL, Conn)
                Comm.Parameters.AddWithValue("@MAA_ItemStamp", Me.ItemStamp)
                Try
                    Conn.Open()
                    Dim reader As MySqlDataReader = Comm.ExecuteReader

                    ' Same DBNull-to-default mapping as the loading constructor; a change to the
                    ' column set has to be made in both places.
                    If reader.Read Then
                        If reader("MAA_IsDeleted") Is DBNull.Value Then
                            IsDeleted = False
                        Else
                            IsDeleted = CBool(reader("MAA_IsDeleted"))
                        End If
                        If reader("MAA_IsVendor") Is DBNull.Value Then
                            IsVendor = False
                        Else
                            IsVendor = CBool(reader("MAA_IsVendor"))
                        End If
                        If reader("MAA_IsManufacturer") Is DBNull.Value Then
                            IsManufacturer = False
                        Else
                            IsManufacturer = CBool(reader("MAA_IsManufacturer"))
                        End If
                        If reader("MAA_IsAgent") Is DBNull.Value Then
                            IsAgent = False
                        Else
                            IsAgent = CBool(reader("MAA_IsAgent"))
                        End If
                        If reader("MAA_IsTechnicalManager") Is DBNull.Value Then
                            IsTechnicalManager = False
                        Else
                            IsTechnicalManager = CBool(reader("MAA_IsTechnicalManager"))
                        End If
                        If reader("MAA_IsInvoicingAddress") Is DBNull.Value Then
                            IsInvoicingAddress = False
                        Else
                            IsInvoicingAddress = CBool(reader("MAA_IsInvoicingAddress"))
                        End If
                        If reader("MAA_IsDeliveryAddress") Is DBNull.Value Then
                            IsDeliveryAddress = False
                        Else
                            IsDeliveryAddress = CBool(reader("MAA_IsDeliveryAddress"))
                        End If
                        If reader("MAA_VOYAddressNumber") Is DBNull.Value Then
                            VOYAddressNumber = ""
                        Else
                            VOYAddressNumber = reader("MAA_VOYAddressNumber").ToString
                        End If
                        If reader("MAA_CRMAddressNumber") Is DBNull.Value Then
                            CRMAddressNumber = ""
                        Else
                            CRMAddressNumber = reader("MAA_CRMAddressNumber").ToString
                        End If
                        If reader("MAA_VATNumber") Is DBNull.Value Then
                            VATNumber = ""
                        Else
                            VATNumber = reader("MAA_VATNumber").ToString
                        End If
                        If reader("MAA_AddressTitle") Is DBNull.Value Then
                            AddressTitle = ""
                        Else
                            AddressTitle = reader("MAA_AddressTitle").ToString
                        End If
                        If reader("MAA_AddressCountry") Is DBNull.Value Then
                            AddressCountry = ""
                        Else
                            AddressCountry = reader("MAA_AddressCountry").ToString
                        End If
                        If reader("MAA_AddressLine") Is DBNull.Value Then
                            AddressLine = ""
                        Else
                            AddressLine = reader("MAA_AddressLine").ToString
                        End If
                        If reader("MAA_ContactPerson") Is DBNull.Value Then
                            ContactPerson = ""
                        Else
                            ContactPerson = reader("MAA_ContactPerson").ToString
                        End If
                        If reader("MAA_ContactPhone") Is DBNull.Value Then
                            ContactPhone = ""
                        Else
                            ContactPhone = reader("MAA_ContactPhone").ToString
                        End If
                        If reader("MAA_ContactMobile") Is DBNull.Value Then
                            ContactMobile = ""
                        Else
                            ContactMobile = reader("MAA_ContactMobile").ToString
                        End If
                        If reader("MAA_ContactFax") Is DBNull.Value Then
                            ContactFax = ""
                        Else
                            ContactFax = reader("MAA_ContactFax").ToString
                        End If
                        If reader("MAA_ContactEmail") Is DBNull.Value Then
                            ContactEmail = ""
                        Else
                            ContactEmail = reader("MAA_ContactEmail").ToString
                        End If
                        If reader("MAA_DateModified") Is DBNull.Value Then
                            DateModified = Date.Now
                        Else
                            DateModified = CDate(reader("MAA_DateModified"))
                        End If
                    Else
                        ' Not found: fields take the new-record defaults while ItemStamp keeps the
                        ' requested value.
                        IsDeleted = False
                        IsVendor = False
                        IsManufacturer = False
                        IsAgent = False
                        IsTechnicalManager = False
                        IsInvoicingAddress = False
                        IsDeliveryAddress = False
                        VOYAddressNumber = "90000"
                        CRMAddressNumber = ""
                        VATNumber = ""
                        AddressTitle = ""
                        AddressCountry = ""
                        AddressLine = ""
                        ContactPerson = ""
                        ContactPhone = ""
                        ContactMobile = ""
                        ContactFax = ""
                        ContactEmail = ""
                        DateModified = Date.Now
                    End If

                    reader.Close()
                    Conn.Close()
                Catch ex As Exception
                    ' The error is only displayed. Properties read before the failure keep their
                    ' new values and the rest their previous ones, so the object can mix two
                    ' states.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Conn.Close()
                End Try
            End If
        Else
            ' Empty stamp turns the object into a new record with a fresh GUID, discarding its
            ' previous key.
            Me.ItemStamp = Guid.NewGuid.ToString

            IsDeleted = False
            IsVendor = False
            IsManufacturer = False
            IsAgent = False
            IsTechnicalManager = False
            IsInvoicingAddress = False
            IsDeliveryAddress = False
            VOYAddressNumber = "90000"
            CRMAddressNumber = ""
            VATNumber = ""
            AddressTitle = ""
            AddressCountry = ""
            AddressLine = ""
            ContactPerson = ""
            ContactPhone = ""
            ContactMobile = ""
            ContactFax = ""
            ContactEmail = ""
            DateModified = Date.Now
        End If
    End Sub

    ''' <summary>
    ''' Inserts this object as a new row unless a row with the same VOYAddressNumber already exists.
    ''' Returns the rows inserted (1 on success), -1 when the number is taken, or -4 without a
    ''' connection string. It returns 0 after a displayed error, because that path ends without a
    ''' Return and VB yields the Integer default.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' Each Update opens a connection for this call only, and the Finally closes it on every
        ' path.
        If _VoyagerExternalDataConnectionString <> "" Then
            Dim ConnString As String = _VoyagerExternalDataConnectionString
            Dim Conn As New MySqlConnection(ConnString)
            ' The duplicate check is by address number, not by stamp. A new GUID with an existing
            ' VOYAddressNumber is refused, while a stamp already in the table paired with a new
            ' number is not caught here.
            Dim StrSQL As String = "SELECT * FROM maaddresses WHERE MAA_VOYAddressNumber=@MAA_VOYAddressNumber"
            Dim Comm As New MySqlCommand(StrSQL, Conn)
            Comm.Parameters.AddWithValue("@MAA_VOYAddressNumber", VOYAddressNumber)

            Try
                Conn.Open()
                Dim reader As MySqlDataReader = Comm.ExecuteReader
                If reader.Read = False Then
                    ' Connector/NET allows one open reader per connection, so this reader must be
                    ' closed before Comm2 runs on the same connection.
                    reader.Close()

                    ' No column list is given, so the twenty values must stay in the exact order
                    ' of the table's columns. Adding or reordering a column in maaddresses needs
                    ' the same change here.
                    StrSQL = "INSERT INTO maaddresses VALUES (@MAA_ItemStamp, @MAA_IsDeleted, @MAA_IsVendor, @MAA_IsManufacturer, @MAA_IsAgent, " &
                             "@MAA_IsTechnicalManager, @MAA_IsInvoicingAddress, @MAA_IsDeliveryAddress, @MAA_VOYAddressNumber, @MAA_CRMAddressNumber, " &
                             "@MAA_VATNumber, @MAA_AddressTitle, @MAA_AddressCountry, @MAA_AddressLine, @MAA_ContactPerson, " &
                             "@MAA_ContactPhone, @MAA_ContactMobile, @MAA_ContactFax, @MAA_ContactEmail, @MAA_DateModified)"

                    Dim Comm2 As New MySqlCommand(StrSQL, Conn)
                    Comm2.Parameters.AddWithValue("@MAA_ItemStamp", ItemStamp)
                    ' AddWithValue infers each parameter's type from the property's .NET type, so
                    ' flags go as Booleans and DateModified as a Date, with no string formatting.
                    Comm2.Parameters.AddWithValue("@MAA_IsDeleted", IsDeleted)
                    Comm2.Parameters.AddWithValue("@MAA_IsVendor", IsVendor)
                    Comm2.Parameters.AddWithValue("@MAA_IsManufacturer", IsManufacturer)
                    Comm2.Parameters.AddWithValue("@MAA_IsAgent", IsAgent)
                    Comm2.Parameters.AddWithValue("@MAA_IsTechnicalManager", IsTechnicalManager)
                    Comm2.Parameters.AddWithValue("@MAA_IsInvoicingAddress", IsInvoicingAddress)
                    Comm2.Parameters.AddWithValue("@MAA_IsDeliveryAddress", IsDeliveryAddress)
                    Comm2.Parameters.AddWithValue("@MAA_VOYAddressNumber", VOYAddressNumber)
                    Comm2.Parameters.AddWithValue("@MAA_CRMAddressNumber", CRMAddressNumber)
                    Comm2.Parameters.AddWithValue("@MAA_VATNumber", VATNumber)
                    Comm2.Parameters.AddWithValue("@MAA_AddressTitle", AddressTitle)
                    Comm2.Parameters.AddWithValue("@MAA_AddressCountry", AddressCountry)
                    Comm2.Parameters.AddWithValue("@MAA_AddressLine", AddressLine)
                    Comm2.Parameters.AddWithValue("@MAA_ContactPerson", ContactPerson)
                    Comm2.Parameters.AddWithValue("@MAA_ContactPhone", ContactPhone)
                    Comm2.Parameters.AddWithValue("@MAA_ContactMobile", ContactMobile)
                    Comm2.Parameters.AddWithValue("@MAA_ContactFax", ContactFax)
                    Comm2.Parameters.AddWithValue("@MAA_ContactEmail", ContactEmail)
                    Comm2.Parameters.AddWithValue("@MAA_DateModified", DateModified)

                    ' ExecuteNonQuery returns the number of inserted rows, 1 for this single-row
                    ' insert, which goes straight back to the caller.
                    Dim res As Integer = Comm2.ExecuteNonQuery
                    Conn.Close()
                    Return res
                Else
                    reader.Close()
                    Conn.Close()
                    ' A row with this address number exists; nothing is written and the object is
                    ' unchanged.
                    Return -1
                End If

            Catch ex As Exception
                ' Shown and swallowed; control leaves the Try without a Return, so the result is
                ' 0, the same value a statement affecting no rows would give.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Conn.Close()
            End Try
        Else
            Return -4 'No External Connection String Specified!
        End If
    End Function

    ''' <summary>
    ''' Overwrites the stored row that has this object's ItemStamp with every property except
    ''' IsDeleted. Returns the row count the provider reports, -2 when no such row exists, -4
    ''' without a connection string, and 0 after a displayed error.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VoyagerExternalDataConnectionString <> "" Then
            Dim ConnString As String = _VoyagerExternalDataConnectionString
            Dim Conn As New MySqlConnection(ConnString)
            ' Existence is checked first, so a missing row is reported as -2 rather than as an
            ' UPDATE that quietly affects nothing.
            Dim StrSQL As String = "SELECT * FROM maaddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"
            Dim Comm As New MySqlCommand(StrSQL, Conn)
            Comm.Parameters.AddWithValue("@MAA_ItemStamp", ItemStamp)

            Try
                Conn.Open()
                Dim reader As MySqlDataReader = Comm.ExecuteReader
                If reader.Read Then
                    reader.Close()

                    ' MAA_ItemStamp is set to the same value it is matched on, so the key never
                    ' changes. MAA_IsDeleted is absent, so soft-delete state changes only through
                    ' UpdateDelete and UpdateUnDelete.
                    StrSQL = "UPDATE maaddresses SET " &
                             "MAA_ItemStamp=@MAA_ItemStamp, " &
                             "MAA_IsVendor=@MAA_IsVendor, " &
                             "MAA_IsManufacturer=@MAA_IsManufacturer, " &
                             "MAA_IsAgent=@MAA_IsAgent, " &
                             "MAA_IsTechnicalManager=@MAA_IsTechnicalManager, " &
                             "MAA_IsInvoicingAddress=@MAA_IsInvoicingAddress, " &
                             "MAA_IsDeliveryAddress=@MAA_IsDeliveryAddress, " &
                             "MAA_VOYAddressNumber=@MAA_VOYAddressNumber, " &
                             "MAA_CRMAddressNumber=@MAA_CRMAddressNumber, " &
                             "MAA_VATNumber=@MAA_VATNumber, " &
                             "MAA_AddressTitle=@MAA_AddressTitle, " &
                             "MAA_AddressCountry=@MAA_AddressCountry, " &
                             "MAA_AddressLine=@MAA_AddressLine, " &
                             "MAA_ContactPerson=@MAA_ContactPerson, " &
                             "MAA_ContactPhone=@MAA_ContactPhone, " &
                             "MAA_ContactMobile=@MAA_ContactMobile, " &
                             "MAA_ContactFax=@MAA_ContactFax, " &
                             "MAA_ContactEmail=@MAA_ContactEmail, " &
                             "MAA_DateModified=@MAA_DateModified " &
                             "WHERE MAA_ItemStamp=@MAA_ItemStamp"

                    Dim Comm2 As New MySqlCommand(StrSQL, Conn)
                    ' This one parameter serves both the SET and the WHERE occurrence of
                    ' @MAA_ItemStamp.
                    Comm2.Parameters.AddWithValue("@MAA_ItemStamp", ItemStamp)
                    Comm2.Parameters.AddWithValue("@MAA_IsVendor", IsVendor)
                    Comm2.Parameters.AddWithValue("@MAA_IsManufacturer", IsManufacturer)
                    Comm2.Parameters.AddWithValue("@MAA_IsAgent", IsAgent)
                    Comm2.Parameters.AddWithValue("@MAA_IsTechnicalManager", IsTechnicalManager)
                    Comm2.Parameters.AddWithValue("@MAA_IsInvoicingAddress", IsInvoicingAddress)
                    Comm2.Parameters.AddWithValue("@MAA_IsDeliveryAddress", IsDeliveryAddress)
                    Comm2.Parameters.AddWithValue("@MAA_VOYAddressNumber", VOYAddressNumber)
                    Comm2.Parameters.AddWithValue("@MAA_CRMAddressNumber", CRMAddressNumber)
                    Comm2.Parameters.AddWithValue("@MAA_VATNumber", VATNumber)
                    Comm2.Parameters.AddWithValue("@MAA_AddressTitle", AddressTitle)
                    Comm2.Parameters.AddWithValue("@MAA_AddressCountry", AddressCountry)
                    Comm2.Parameters.AddWithValue("@MAA_AddressLine", AddressLine)
                    Comm2.Parameters.AddWithValue("@MAA_ContactPerson", ContactPerson)
                    Comm2.Parameters.AddWithValue("@MAA_ContactPhone", ContactPhone)
                    Comm2.Parameters.AddWithValue("@MAA_ContactMobile", ContactMobile)
                    Comm2.Parameters.AddWithValue("@MAA_ContactFax", ContactFax)
                    Comm2.Parameters.AddWithValue("@MAA_ContactEmail", ContactEmail)
                    Comm2.Parameters.AddWithValue("@MAA_DateModified", DateModified)

                    Dim res As Integer = Comm2.ExecuteNonQuery
                    Conn.Close()
                    Return res
                Else
                    Conn.Close()
                    ' No row carries this stamp; a record that was never inserted has to go
                    ' through UpdateNew instead.
                    Return -2
                End If

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Conn.Close()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes the stored row. It sets IsDeleted to True on the object and in MAA_IsDeleted
    ''' and writes the object's current DateModified, leaving every other column untouched. Returns
    ''' the affected row count, -3 when the stamp is not found, -4 without a connection string, and
    ''' 0 after a displayed error.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VoyagerExternalDataConnectionString <> "" Then
            Dim ConnString As String = _VoyagerExternalDataConnectionString
            Dim Conn As New MySqlConnection(ConnString)
            Dim StrSQL As String = "SELECT * FROM maaddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"
            Dim Comm As New MySqlCommand(StrSQL, Conn)
            Comm.Parameters.AddWithValue("@MAA_ItemStamp", ItemStamp)

            Try
                Conn.Open()
                Dim reader As MySqlDataReader = Comm.ExecuteReader
                If reader.Read Then
                    reader.Close()

                    StrSQL = "UPDATE maaddresses SET " &
                             "MAA_IsDeleted=@MAA_IsDeleted, " &
                             "MAA_DateModified=@MAA_DateModified " &
                             "WHERE MAA_ItemStamp=@MAA_ItemStamp"

                    Dim Comm2 As New MySqlCommand(StrSQL, Conn)
                    ' The flag is set on the object before the command runs, so it reads True even
                    ' if ExecuteNonQuery then fails.
                    IsDeleted = True
                    Comm2.Parameters.AddWithValue("@MAA_ItemStamp", ItemStamp)
                    Comm2.Parameters.AddWithValue("@MAA_IsDeleted", IsDeleted)
                    ' DateModified is sent unchanged; the stored time only moves if the caller
                    ' updated the property before this call.
                    Comm2.Parameters.AddWithValue("@MAA_DateModified", DateModified)

                    Dim res As Integer = Comm2.ExecuteNonQuery
                    Conn.Close()
                    Return res
                Else
                    Conn.Close()
                    ' -3 is the not-found code shared with UpdateRemove and UpdateUnDelete.
                    Return -3
                End If

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Conn.Close()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Physically deletes the row with this stamp, unlike UpdateDelete, which only flags it. The
    ''' object's properties are left as they were, so UpdateNew could insert the same record again.
    ''' Returns rows deleted, -3 if not found, -4 without a connection string, 0 after a displayed
    ''' error.
    ''' </summary>
    Public Function UpdateRemove(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VoyagerExternalDataConnectionString <> "" Then
            Dim ConnString As String = _VoyagerExternalDataConnectionString
            Dim Conn As New MySqlConnection(ConnString)
            Dim StrSQL As String = "SELECT * FROM maaddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"
            Dim Comm As New MySqlCommand(StrSQL, Conn)
            Comm.Parameters.AddWithValue("@MAA_ItemStamp", ItemStamp)

            Try
                Conn.Open()
                Dim reader As MySqlDataReader = Comm.ExecuteReader
                If reader.Read Then
                    reader.Close()

                    StrSQL = "DELETE FROM maaddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"

                    Dim Comm2 As New MySqlCommand(StrSQL, Conn)
                    Comm2.Parameters.AddWithValue("@MAA_ItemStamp", ItemStamp)

                    ' One row is expected per stamp; the count returned is whatever the DELETE
                    ' removed.
                    Dim Res As Integer = Comm2.ExecuteNonQuery
                    Conn.Close()
                    Return Res
                Else
                    reader.Close()
                    Conn.Close()
                    Return -3
                End If

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Conn.Close()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Reverses UpdateDelete by clearing IsDeleted on the object and in MAA_IsDeleted and writing
    ''' the current DateModified, leaving other columns alone. Its return codes match UpdateDelete.
    ''' </summary>
    Public Function UpdateUnDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VoyagerExternalDataConnectionString <> "" Then
            Dim ConnString As String = _VoyagerExternalDataConnectionString
            Dim Conn As New MySqlConnection(ConnString)
            Dim StrSQL As String = "SELECT * FROM maaddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"
            Dim Comm As New MySqlCommand(StrSQL, Conn)
            Comm.Parameters.AddWithValue("@MAA_ItemStamp", ItemStamp)

            Try
                Conn.Open()
                Dim reader As MySqlDataReader = Comm.ExecuteReader
                If reader.Read Then
                    reader.Close()

                    StrSQL = "UPDATE maaddresses SET " &
                             "MAA_IsDeleted=@MAA_IsDeleted, " &
                             "MAA_DateModified=@MAA_DateModified " &
                             "WHERE MAA_ItemStamp=@MAA_ItemStamp"

                    Dim Comm2 As New MySqlCommand(StrSQL, Conn)
                    ' Cleared before the command runs, the same ordering as UpdateDelete, so the
                    ' object shows False even if the write then fails.
                    IsDeleted = False
                    Comm2.Parameters.AddWithValue("@MAA_ItemStamp", ItemStamp)
                    Comm2.Parameters.AddWithValue("@MAA_IsDeleted", IsDeleted)
                    Comm2.Parameters.AddWithValue("@MAA_DateModified", DateModified)

                    Dim res As Integer = Comm2.ExecuteNonQuery
                    Conn.Close()
                    Return res
                Else
                    reader.Close()
                    Conn.Close()
                    Return -3
                End If

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Conn.Close()
            End Try
        Else
            Return -4
        End If
    End Function


    ''' <summary>
    ''' Standard dispose pattern. The class keeps no connection between calls, because each method
    ''' opens and closes its own, so this only records that disposal happened.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set outside the outer If, so repeated calls simply set it again without further effect.
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Lets Dispose(Boolean) tell a first call from a repeated one.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Tells the runtime that no finalizer needs to run for this object once it has been
        ' disposed.
        GC.SuppressFinalize(Me)
    End Sub

End Class
