' Maps one row of the MAAddresses table to an in-memory entry that can be loaded, inserted, edited
' and soft-deleted on SQL Server, and gives new entries a number based on their role. Two
' constructors and three Load methods copy the same columns into the fields. Along the way they
' turn database NULLs into False, "" or the current time, and they derive OffsetNumber from the
' stored number. UpdateNew, UpdateEdit and UpdateDelete each open their own connection and look up
' the row first. Each returns a row count or a negative code and can write an export log entry
' tagged "N", "E" or "D". Numbering runs from SetAddressNumber to funSetAddressCount to
' prosSetOffsetNumber and reads the site type from frmZALVINIA.ZALVINIA.DBSystem, so the role
' flags must be set before a number is requested.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
''' <summary>
''' One row of MAAddresses, keyed by ItemStamp. VOYAddressNumber is a five-character number whose
''' range comes from a single role and the site type. Rows are soft-deleted through MAA_IsDeleted
''' and never removed by this class.
''' </summary>
Public Class clsMAAddress : Implements IDisposable


    ''' <summary>
    ''' Row key. UpdateEdit and UpdateDelete find their row only by this value. UpdateNew writes it
    ''' but checks uniqueness by number, not by stamp.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Mirrors MAA_IsDeleted. It is read on load, written by UpdateNew as it stands, and set to
    ''' True by UpdateDelete. UpdateEdit never writes it back.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' The six role flags below are read by prosSetOffsetNumber. Exactly one of them being True
    ''' picks the role range for a new number. Any other combination falls back to range 0.
    ''' </summary>
    Private _IsVendor As Boolean
    Private _IsManufacturer As Boolean
    Private _IsAgent As Boolean
    Private _IsTechnicalManager As Boolean
    Private _IsInvoicingAddress As Boolean
    Private _IsDeliveryAddress As Boolean
    ''' <summary>
    ''' Five-character address number. Its second character is read back as the role digit on every
    ''' successful load. UpdateNew refuses to insert when any row already holds the same value.
    ''' </summary>
    Private _VOYAddressNumber As String
    Private _CRMAddressNumber As String
    Private _VATNumber As String
    Private _AddressTitle As String
    Private _AddressCountry As String
    Private _AddressLine As String
    Private _ContactPerson As String
    Private _ContactPhone As String
    Private _ContactMobile As String
    Private _ContactFax As String
    Private _ContactEmail As String
    ''' <summary>
    ''' Written unchanged by UpdateNew and UpdateEdit. No method here refreshes it at save time, so
    ''' a caller that wants the save time must set it first.
    ''' </summary>
    Private _DateModified As DateTime
    ''' <summary>
    ''' Role digit from 0 to 6. It is set from the stored number when a row loads, and set again
    ''' from the role flags whenever funSetAddressCount runs.
    ''' </summary>
    Private _OffsetNumber As Integer
    ''' <summary>
    ''' Every database method checks this first. When it is Nothing or "", the Load methods leave
    ''' the row unread and the write methods return -4 without touching the table.
    ''' </summary>
    Private _ConnectionString As String
    ''' <summary>
    ''' Changing the stamp on a loaded entry points UpdateEdit and UpdateDelete at a different row.
    ''' If no row has the new stamp, they return -2 and -3.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    Public Property IsVendor() As Boolean
        Get
            Return _IsVendor
        End Get
        Set(value As Boolean)
            _IsVendor = value
        End Set
    End Property
    Public Property IsManufacturer() As Boolean
        Get
            Return _IsManufacturer
        End Get
        Set(value As Boolean)
            _IsManufacturer = value
        End Set
    End Property
    Public Property IsAgent() As Boolean
        Get
            Return _IsAgent
        End Get
        Set(value As Boolean)
            _IsAgent = value
        End Set
    End Property
    Public Property IsTechnicalManager() As Boolean
        Get
            Return _IsTechnicalManager
        End Get
        Set(value As Boolean)
            _IsTechnicalManager = value
        End Set
    End Property
    Public Property IsInvoicingAddress() As Boolean
        Get
            Return _IsInvoicingAddress
        End Get
        Set(value As Boolean)
            _IsInvoicingAddress = value
        End Set
    End Property
    Public Property IsDeliveryAddress() As Boolean
        Get
            Return _IsDeliveryAddress
        End Get
        Set(value As Boolean)
            _IsDeliveryAddress = value
        End Set
    End Property
    ''' <summary>
    ''' A value set here is used as given by UpdateNew's duplicate check and by UpdateEdit.
    ''' OffsetNumber is not re-derived from it until the next load.
    ''' </summary>
    Public Property VOYAddressNumber() As String
        Get
            Return _VOYAddressNumber
        End Get
        Set(value As String)
            _VOYAddressNumber = value
        End Set
    End Property
    Public Property CRMAddressNumber() As String
        Get
            Return _CRMAddressNumber
        End Get
        Set(value As String)
            _CRMAddressNumber = value
        End Set
    End Property
    Public Property VATNumber() As String
        Get
            Return _VATNumber
        End Get
        Set(value As String)
            _VATNumber = value
        End Set
    End Property
    Public Property AddressTitle() As String
        Get
            Return _AddressTitle
        End Get
        Set(value As String)
            _AddressTitle = value
        End Set
    End Property
    Public Property AddressCountry() As String
        Get
            Return _AddressCountry
        End Get
        Set(value As String)
            _AddressCountry = value
        End Set
    End Property
    Public Property AddressLine() As String
        Get
            Return _AddressLine
        End Get
        Set(value As String)
            _AddressLine = value
        End Set
    End Property
    Public Property ContactPerson() As String
        Get
            Return _ContactPerson
        End Get
        Set(value As String)
            _ContactPerson = value
        End Set
    End Property
    Public Property ContactPhone() As String
        Get
            Return _ContactPhone
        End Get
        Set(value As String)
            _ContactPhone = value
        End Set
    End Property
    Public Property ContactMobile() As String
        Get
            Return _ContactMobile
        End Get
        Set(value As String)
            _ContactMobile = value
        End Set
    End Property
    Public Property ContactFax() As String
        Get
            Return _ContactFax
        End Get
        Set(value As String)
            _ContactFax = value
        End Set
    End Property
    Public Property ContactEmail() As String
        Get
            Return _ContactEmail
        End Get
        Set(value As String)
            _ContactEmail = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the construction or load time, not the time of the last change, unless the caller
    ''' assigns it.
    ''' </summary>
    Public Property DateModified() As DateTime
        Get
            Return _DateModified
        End Get
        Set(value As DateTime)
            _DateModified = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this value has no effect on new numbers, because funSetAddressCount recomputes it
    ''' from the role flags.
    ''' </summary>
    Public Property OffsetNumber() As Integer
        Get
            Return _OffsetNumber
        End Get
        Set(value As Integer)
            _OffsetNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Can be replaced after construction. All later database calls use the new value, because each
    ''' method builds its own SqlConnection from it.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' New entry with a fresh GUID stamp and empty fields. With SetNewAddressNumber left True, the
    ''' constructor queries the table to pick a number. Pass False to avoid that database round
    ''' trip, in which case VOYAddressNumber stays "".
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String, Optional ByVal SetNewAddressNumber As Boolean = True)
        ' The stamp is generated locally, so creating the key needs no database access. Only the
        ' optional SetAddressNumber call below reaches the table.
        _ItemStamp = Guid.NewGuid.ToString()
        ' The connection string is stored before SetAddressNumber runs, because funSetAddressCount
        ' reads it to decide whether to query the table at all.
        _ConnectionString = VesselConnectionString
        _IsDeleted = False
        _IsVendor = False
        _IsManufacturer = False
        _IsAgent = False
        _IsTechnicalManager = False
        _IsInvoicingAddress = False
        _IsDeliveryAddress = False
        ' Starts empty. It stays "" if SetNewAddressNumber is False, and funSetAddressCount's
        ' query or error path replaces it otherwise.
        _VOYAddressNumber = ""
        _CRMAddressNumber = ""
        _VATNumber = ""
        _AddressTitle = ""
        _AddressCountry = ""
        _AddressLine = ""
        _ContactPerson = ""
        _ContactPhone = ""
        _ContactMobile = ""
        _ContactFax = ""
        _ContactEmail = ""
        ' The creation time becomes the DateModified value that UpdateNew will insert unless the
        ' caller changes it.
        _DateModified = System.DateTime.Now
        _OffsetNumber = 0
        ' All role flags are False at this point, so the number comes from the offset-0 range:
        ' 90001 upward on Ship, 1 upward on Office. After setting roles, call SetAddressNumber
        ' again to move the entry into its role's range.
        If SetNewAddressNumber = True Then
            SetAddressNumber()
        End If
    End Sub

    ''' <summary>
    ''' Loads the row with this stamp. When the stamp is Nothing or "", it builds a blank entry with
    ''' a new GUID and the number "90000" instead.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String,
                   ByVal VesselConnectionString As String,
                   Optional ByVal IsFromExport As Boolean = False)
        ' In Visual Basic a string compared to Nothing with = also matches "", so an empty stamp
        ' takes the new-entry branch.
        If Not ItemStamp = Nothing Then
            ' A non-empty stamp is kept as given, whether or not the row exists, so the entry is
            ' tied to that key from here on.
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' Without a connection string only the stamp and connection are set. The other fields
            ' keep the type defaults: Nothing for strings, False for flags, and DateTime.MinValue
            ' for the date, not "" or Now.
            If Not _ConnectionString = Nothing Then
                ' A new connection is opened for this one query and closed before the constructor
                ' returns, in both the normal path and the catch path.
                Dim SourceCon As New SqlClient.SqlConnection(_ConnectionString)
                ' Only the first row read is used. The stamp is the sole filter, so a duplicate
                ' stamp would load whichever matching row the server returns first.
                Dim SourceCmd As New SqlClient.SqlCommand("SELECT * FROM MAAddresses WHERE MAA_ItemStamp=@MAA_ItemStamp", SourceCon)
                SourceCmd.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
                Try
                    SourceCon.Open()
                    Dim SourceReader As SqlDataReader = SourceCmd.ExecuteReader()
                    If SourceReader.Read Then
                        ' Each column gets the same treatment: a DBNull value becomes False, "" or
                        ' Now, and any other value is assigned from the reader's Object through
                        ' Visual Basic's implicit conversion.
                        If SourceReader("MAA_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = SourceReader("MAA_IsDeleted")
                        End If
                        If SourceReader("MAA_IsVendor") Is DBNull.Value Then
                            _IsVendor = False
                        Else
                            _IsVendor = SourceReader("MAA_IsVendor")
                        End If
                        If SourceReader("MAA_IsManufacturer") Is DBNull.Value Then
                            _IsManufacturer = False
                        Else
                            _IsManufacturer = SourceReader("MAA_IsManufacturer")
                        End If
                        If SourceReader("MAA_IsAgent") Is DBNull.Value Then
                            _IsAgent = False
                        Else
                            _IsAgent = SourceReader("MAA_IsAgent")
                        End If
                        If SourceReader("MAA_IsTechnicalManager") Is DBNull.Value Then
                            _IsTechnicalManager = False
                        Else
                            _IsTechnicalManager = SourceReader("MAA_IsTechnicalManager")
                        End If
                        If SourceReader("MAA_IsInvoicingAddress") Is DBNull.Value Then
                            _IsInvoicingAddress = False
                        Else
                            _IsInvoicingAddress = SourceReader("MAA_IsInvoicingAddress")
                        End If
                        If SourceReader("MAA_IsDeliveryAddress") Is DBNull.Value Then
                            _IsDeliveryAddress = False
                        Else
                            _IsDeliveryAddress = SourceReader("MAA_IsDeliveryAddress")
                        End If
                        ' The number is read as text. The role digit calculation below depends on
                        ' its second character, so a NULL here, read as "", gives OffsetNumber 0.
                        If SourceReader("MAA_VOYAddressNumber") Is DBNull.Value Then
                            _VOYAddressNumber = ""
                        Else
                            _VOYAddressNumber = SourceReader("MAA_VOYAddressNumber").ToString
                        End If
                        If SourceReader("MAA_CRMAddressNumber") Is DBNull.Value Then
                            _CRMAddressNumber = ""
                        Else
                            _CRMAddressNumber = SourceReader("MAA_CRMAddressNumber").ToString
                        End If
                        If SourceReader("MAA_VATNumber") Is DBNull.Value Then
                            _VATNumber = ""
                        Else
                            _VATNumber = SourceReader("MAA_VATNumber").ToString
                        End If
                        If SourceReader("MAA_AddressTitle") Is DBNull.Value Then
                            _AddressTitle = ""
                        Else
                            _AddressTitle = SourceReader("MAA_AddressTitle").ToString
                        End If
                        If SourceReader("MAA_AddressCountry") Is DBNull.Value Then
                            _AddressCountry = ""
                        Else
                            _AddressCountry = SourceReader("MAA_AddressCountry").ToString
                        End If
                        If SourceReader("MAA_AddressLine") Is DBNull.Value Then
                            _AddressLine = ""
                        Else
                            _AddressLine = SourceReader("MAA_AddressLine").ToString
                        End If
                        If SourceReader("MAA_ContactPerson") Is DBNull.Value Then
                            _ContactPerson = ""
                        Else
                            _ContactPerson = SourceReader("MAA_ContactPerson").ToString
                        End If
                        If SourceReader("MAA_ContactPhone") Is DBNull.Value Then
                            _ContactPhone = ""
                        Else
                            _ContactPhone = SourceReader("MAA_ContactPhone").ToString
                        End If
                        If SourceReader("MAA_ContactMobile") Is DBNull.Value Then
                            _ContactMobile = ""
                        Else
                            _ContactMobile = SourceReader("MAA_ContactMobile").ToString
                        End If
                        If SourceReader("MAA_ContactFax") Is DBNull.Value Then
                            _ContactFax = ""
                        Else
                            _ContactFax = SourceReader("MAA_ContactFax").ToString
                        End If
                        If SourceReader("MAA_ContactEmail") Is DBNull.Value Then
                            _ContactEmail = ""
                        Else
                            _ContactEmail = SourceReader("MAA_ContactEmail").ToString
                        End If
                        If SourceReader("MAA_DateModified") Is DBNull.Value Then
                            _DateModified = System.DateTime.Now
                        Else
                            ' The stored value is converted implicitly to DateTime. Only a NULL
                            ' column falls back to the current time.
                            _DateModified = SourceReader("MAA_DateModified")
                        End If
                        ' Reads the role digit back from the second character of the stored
                        ' number. Ship "91005" gives 1, and Office "02001" gives 2. An empty,
                        ' short or non-digit number throws here and falls back to 0.
                        Try
                            _OffsetNumber = CInt(_VOYAddressNumber.Substring(1, 1))
                        Catch ex As Exception
                            _OffsetNumber = 0
                        End Try
                    Else
                        ' Not found: the requested stamp is kept. A later UpdateNew therefore
                        ' inserts under that stamp, with the placeholder number "90000".
                        _ConnectionString = VesselConnectionString
                        ' Every field except the stamp is reset, so a missing row looks like a
                        ' blank new entry with the requested key.
                        _IsDeleted = False
                        _IsVendor = False
                        _IsManufacturer = False
                        _IsAgent = False
                        _IsTechnicalManager = False
                        _IsInvoicingAddress = False
                        _IsDeliveryAddress = False
                        ' The placeholder "90000" is the bottom of the Ship offset-0 range, one
                        ' below the first number, 90001, that funSetAddressCount gives there. If
                        ' UpdateNew runs with it unchanged, it inserts when no row holds "90000"
                        ' and returns -1 for every later entry that still carries it.
                        _VOYAddressNumber = "90000"
                        _CRMAddressNumber = ""
                        _VATNumber = ""
                        _AddressTitle = ""
                        _AddressCountry = ""
                        _AddressLine = ""
                        _ContactPerson = ""
                        _ContactPhone = ""
                        _ContactMobile = ""
                        _ContactFax = ""
                        _ContactEmail = ""
                        _DateModified = System.DateTime.Now
                        _OffsetNumber = 0
                    End If
                    ' The reader is closed before the connection. Both are local, so nothing stays
                    ' open once the constructor ends.
                    SourceReader.Close()
                    SourceCon.Close()
                Catch ex As Exception
                    SourceCon.Close()
                    ' A load failure shows a message and leaves whichever fields were already
                    ' read. Nothing is rolled back.
                    XtraMessageBox.Show(ex.Message.ToString(), "clsMAAddress", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp gives a new key without querying the table, even when a connection
            ' string is present. Unlike the first constructor, no number is computed here.
            _ItemStamp = Guid.NewGuid.ToString()
            _ConnectionString = VesselConnectionString
            _IsDeleted = False
            _IsVendor = False
            _IsManufacturer = False
            _IsAgent = False
            _IsTechnicalManager = False
            _IsInvoicingAddress = False
            _IsDeliveryAddress = False
            ' The placeholder is the same as in the not-found branch. SetAddressNumber must run
            ' before saving if a real range number is wanted.
            _VOYAddressNumber = "90000"
            _CRMAddressNumber = ""
            _VATNumber = ""
            _AddressTitle = ""
            _AddressCountry = ""
            _AddressLine = ""
            _ContactPerson = ""
            _ContactPhone = ""
            _ContactMobile = ""
            _ContactFax = ""
            _ContactEmail = ""
            _DateModified = System.DateTime.Now
            _OffsetNumber = 0
        End If
    End Sub

    ''' <summary>
    ''' Same loading rules as the stamp constructor, but on an existing instance. It keeps the
    ''' current connection string, and any field not found is reset.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        ' Reuses this instance for another row. The connection string already held is used, and
        ' there is no parameter to replace it.
        If Not ItemStamp = Nothing Then
            _ItemStamp = ItemStamp
            ' Without a connection string only the stamp changes. Every other field keeps the
            ' value from the previous load, not the type default as in the constructor.
            If Not _ConnectionString = Nothing Then
                Dim SourceCon As New SqlClient.SqlConnection(_ConnectionString)
                Dim SourceCmd As New SqlClient.SqlCommand("SELECT * FROM MAAddresses WHERE MAA_ItemStamp=@MAA_ItemStamp", SourceCon)
                SourceCmd.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
                Try
                    SourceCon.Open()
                    Dim SourceReader As SqlDataReader = SourceCmd.ExecuteReader()
                    ' The column copying matches the stamp constructor field by field, including
                    ' the NULL fallbacks and the role digit taken from the number.
                    If SourceReader.Read Then

                        If SourceReader("MAA_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = SourceReader("MAA_IsDeleted")
                        End If
                        If SourceReader("MAA_IsVendor") Is DBNull.Value Then
                            _IsVendor = False
                        Else
                            _IsVendor = SourceReader("MAA_IsVendor")
                        End If
                        If SourceReader("MAA_IsManufacturer") Is DBNull.Value Then
                            _IsManufacturer = False
                        Else
                            _IsManufacturer = SourceReader("MAA_IsManufacturer")
                        End If
                        If SourceReader("MAA_IsAgent") Is DBNull.Value Then
                            _IsAgent = False
                        Else
                            _IsAgent = SourceReader("MAA_IsAgent")
                        End If
                        If SourceReader("MAA_IsTechnicalManager") Is DBNull.Value Then
                            _IsTechnicalManager = False
                        Else
                            _IsTechnicalManager = SourceReader("MAA_IsTechnicalManager")
                        End If
                        If SourceReader("MAA_IsInvoicingAddress") Is DBNull.Value Then
                            _IsInvoicingAddress = False
                        Else
                            _IsInvoicingAddress = SourceReader("MAA_IsInvoicingAddress")
                        End If
                        If SourceReader("MAA_IsDeliveryAddress") Is DBNull.Value Then
                            _IsDeliveryAddress = False
                        Else
                            _IsDeliveryAddress = SourceReader("MAA_IsDeliveryAddress")
                        End If
                        If SourceReader("MAA_VOYAddressNumber") Is DBNull.Value Then
                            _VOYAddressNumber = ""
                        Else
                            _VOYAddressNumber = SourceReader("MAA_VOYAddressNumber").ToString
                        End If
                        If SourceReader("MAA_CRMAddressNumber") Is DBNull.Value Then
                            _CRMAddressNumber = ""
                        Else
                            _CRMAddressNumber = SourceReader("MAA_CRMAddressNumber").ToString
                        End If
                        If SourceReader("MAA_VATNumber") Is DBNull.Value Then
                            _VATNumber = ""
                        Else
                            _VATNumber = SourceReader("MAA_VATNumber").ToString
                        End If
                        If SourceReader("MAA_AddressTitle") Is DBNull.Value Then
                            _AddressTitle = ""
                        Else
                            _AddressTitle = SourceReader("MAA_AddressTitle").ToString
                        End If
                        If SourceReader("MAA_AddressCountry") Is DBNull.Value Then
                            _AddressCountry = ""
                        Else
                            _AddressCountry = SourceReader("MAA_AddressCountry").ToString
                        End If
                        If SourceReader("MAA_AddressLine") Is DBNull.Value Then
                            _AddressLine = ""
                        Else
                            _AddressLine = SourceReader("MAA_AddressLine").ToString
                        End If
                        If SourceReader("MAA_ContactPerson") Is DBNull.Value Then
                            _ContactPerson = ""
                        Else
                            _ContactPerson = SourceReader("MAA_ContactPerson").ToString
                        End If
                        If SourceReader("MAA_ContactPhone") Is DBNull.Value Then
                            _ContactPhone = ""
                        Else
                            _ContactPhone = SourceReader("MAA_ContactPhone").ToString
                        End If
                        If SourceReader("MAA_ContactMobile") Is DBNull.Value Then
                            _ContactMobile = ""
                        Else
                            _ContactMobile = SourceReader("MAA_ContactMobile").ToString
                        End If
                        If SourceReader("MAA_ContactFax") Is DBNull.Value Then
                            _ContactFax = ""
                        Else
                            _ContactFax = SourceReader("MAA_ContactFax").ToString
                        End If
                        If SourceReader("MAA_ContactEmail") Is DBNull.Value Then
                            _ContactEmail = ""
                        Else
                            _ContactEmail = SourceReader("MAA_ContactEmail").ToString
                        End If
                        If SourceReader("MAA_DateModified") Is DBNull.Value Then
                            _DateModified = System.DateTime.Now
                        Else
                            _DateModified = SourceReader("MAA_DateModified")
                        End If
                        Try
                            ' The role digit is taken again from the freshly read number, so a
                            ' flag-based offset computed earlier on this instance is discarded.
                            _OffsetNumber = CInt(_VOYAddressNumber.Substring(1, 1))
                        Catch ex As Exception
                            _OffsetNumber = 0
                        End Try
                    Else
                        ' A miss keeps the requested stamp and the current connection string, so
                        ' UpdateNew can insert a new row under that key afterwards.
                        _IsDeleted = False
                        _IsVendor = False
                        _IsManufacturer = False
                        _IsAgent = False
                        _IsTechnicalManager = False
                        _IsInvoicingAddress = False
                        _IsDeliveryAddress = False
                        ' Same placeholder as the constructors. The instance is ready for
                        ' SetAddressNumber and then UpdateNew.
                        _VOYAddressNumber = "90000"
                        _CRMAddressNumber = ""
                        _VATNumber = ""
                        _AddressTitle = ""
                        _AddressCountry = ""
                        _AddressLine = ""
                        _ContactPerson = ""
                        _ContactPhone = ""
                        _ContactMobile = ""
                        _ContactFax = ""
                        _ContactEmail = ""
                        _DateModified = System.DateTime.Now
                        _OffsetNumber = 0
                    End If
                    SourceReader.Close()
                    SourceCon.Close()
                Catch ex As Exception
                    SourceCon.Close()
                    ' The message box caption names the class, as in the constructor. Fields
                    ' copied before the exception keep their new values.
                    XtraMessageBox.Show(ex.Message.ToString(), "clsMAAddress", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

        Else
            ' An empty stamp makes this instance a new entry with a fresh GUID. Previously loaded
            ' values are discarded.
            _ItemStamp = Guid.NewGuid.ToString()
            ' The connection string is not touched here, so the reset entry can still query or
            ' insert at once.
            _IsDeleted = False
            _IsVendor = False
            _IsManufacturer = False
            _IsAgent = False
            _IsTechnicalManager = False
            _IsInvoicingAddress = False
            _IsDeliveryAddress = False
            _VOYAddressNumber = "90000"
            _CRMAddressNumber = ""
            _VATNumber = ""
            _AddressTitle = ""
            _AddressCountry = ""
            _AddressLine = ""
            _ContactPerson = ""
            _ContactPhone = ""
            _ContactMobile = ""
            _ContactFax = ""
            _ContactEmail = ""
            _DateModified = System.DateTime.Now
            _OffsetNumber = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the first row whose title matches exactly. Deleted rows are included, and with
    ''' duplicate titles the row taken is not defined because there is no ORDER BY.
    ''' </summary>
    Public Sub LoadByName(ByVal AddressName As String)
        ' The searched title is stored first. Without a connection string only the title changes,
        ' and the stamp and the other fields keep their earlier values.
        If Not AddressName = Nothing Then
            _AddressTitle = AddressName
            If Not _ConnectionString = Nothing Then
                Dim SourceCon As New SqlClient.SqlConnection(_ConnectionString)
                ' Equality on the title column. Whether case and trailing spaces matter depends on
                ' the column's SQL Server collation, not on this code.
                Dim SourceCmd As New SqlClient.SqlCommand("SELECT * FROM MAAddresses WHERE MAA_AddressTitle=@MAA_AddressTitle", SourceCon)
                SourceCmd.Parameters.AddWithValue("@MAA_AddressTitle", _AddressTitle)
                Try
                    SourceCon.Open()
                    Dim SourceReader As SqlDataReader = SourceCmd.ExecuteReader()
                    If SourceReader.Read Then
                        ' Unlike the stamp loads, the key comes from the matched row. A NULL stamp
                        ' in the table becomes "", which UpdateEdit and UpdateDelete would then
                        ' search for.
                        If SourceReader("MAA_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = SourceReader("MAA_ItemStamp").ToString
                        End If
                        If SourceReader("MAA_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = SourceReader("MAA_IsDeleted")
                        End If
                        If SourceReader("MAA_IsVendor") Is DBNull.Value Then
                            _IsVendor = False
                        Else
                            _IsVendor = SourceReader("MAA_IsVendor")
                        End If
                        If SourceReader("MAA_IsManufacturer") Is DBNull.Value Then
                            _IsManufacturer = False
                        Else
                            _IsManufacturer = SourceReader("MAA_IsManufacturer")
                        End If
                        If SourceReader("MAA_IsAgent") Is DBNull.Value Then
                            _IsAgent = False
                        Else
                            _IsAgent = SourceReader("MAA_IsAgent")
                        End If
                        If SourceReader("MAA_IsTechnicalManager") Is DBNull.Value Then
                            _IsTechnicalManager = False
                        Else
                            _IsTechnicalManager = SourceReader("MAA_IsTechnicalManager")
                        End If
                        If SourceReader("MAA_IsInvoicingAddress") Is DBNull.Value Then
                            _IsInvoicingAddress = False
                        Else
                            _IsInvoicingAddress = SourceReader("MAA_IsInvoicingAddress")
                        End If
                        If SourceReader("MAA_IsDeliveryAddress") Is DBNull.Value Then
                            _IsDeliveryAddress = False
                        Else
                            _IsDeliveryAddress = SourceReader("MAA_IsDeliveryAddress")
                        End If
                        If SourceReader("MAA_VOYAddressNumber") Is DBNull.Value Then
                            _VOYAddressNumber = ""
                        Else
                            _VOYAddressNumber = SourceReader("MAA_VOYAddressNumber").ToString
                        End If
                        If SourceReader("MAA_CRMAddressNumber") Is DBNull.Value Then
                            _CRMAddressNumber = ""
                        Else
                            _CRMAddressNumber = SourceReader("MAA_CRMAddressNumber").ToString
                        End If
                        If SourceReader("MAA_VATNumber") Is DBNull.Value Then
                            _VATNumber = ""
                        Else
                            _VATNumber = SourceReader("MAA_VATNumber").ToString
                        End If
                        ' MAA_AddressTitle is not read back, so AddressTitle keeps the spelling
                        ' the caller searched with even when the stored text differs in case under
                        ' a case-insensitive collation.
                        If SourceReader("MAA_AddressCountry") Is DBNull.Value Then
                            _AddressCountry = ""
                        Else
                            _AddressCountry = SourceReader("MAA_AddressCountry").ToString
                        End If
                        If SourceReader("MAA_AddressLine") Is DBNull.Value Then
                            _AddressLine = ""
                        Else
                            _AddressLine = SourceReader("MAA_AddressLine").ToString
                        End If
                        If SourceReader("MAA_ContactPerson") Is DBNull.Value Then
                            _ContactPerson = ""
                        Else
                            _ContactPerson = SourceReader("MAA_ContactPerson").ToString
                        End If
                        If SourceReader("MAA_ContactPhone") Is DBNull.Value Then
                            _ContactPhone = ""
                        Else
                            _ContactPhone = SourceReader("MAA_ContactPhone").ToString
                        End If
                        If SourceReader("MAA_ContactMobile") Is DBNull.Value Then
                            _ContactMobile = ""
                        Else
                            _ContactMobile = SourceReader("MAA_ContactMobile").ToString
                        End If
                        If SourceReader("MAA_ContactFax") Is DBNull.Value Then
                            _ContactFax = ""
                        Else
                            _ContactFax = SourceReader("MAA_ContactFax").ToString
                        End If
                        If SourceReader("MAA_ContactEmail") Is DBNull.Value Then
                            _ContactEmail = ""
                        Else
                            _ContactEmail = SourceReader("MAA_ContactEmail").ToString
                        End If
                        If SourceReader("MAA_DateModified") Is DBNull.Value Then
                            _DateModified = System.DateTime.Now
                        Else
                            _DateModified = SourceReader("MAA_DateModified")
                        End If
                        Try
                            ' Same role digit extraction as the stamp loads. A row found by title
                            ' carries the offset implied by its stored number.
                            _OffsetNumber = CInt(_VOYAddressNumber.Substring(1, 1))
                        Catch ex As Exception
                            _OffsetNumber = 0
                        End Try
                    Else
                        ' Not found: unlike LoadByItemStamp, the stamp and the searched title are
                        ' both cleared to "". Check ItemStamp = "" to detect a miss.
                        _ItemStamp = ""
                        _IsDeleted = False
                        _IsVendor = False
                        _IsManufacturer = False
                        _IsAgent = False
                        _IsTechnicalManager = False
                        _IsInvoicingAddress = False
                        _IsDeliveryAddress = False
                        _VOYAddressNumber = "90000"
                        _CRMAddressNumber = ""
                        _VATNumber = ""
                        _AddressTitle = ""
                        _AddressCountry = ""
                        _AddressLine = ""
                        _ContactPerson = ""
                        _ContactPhone = ""
                        _ContactMobile = ""
                        _ContactFax = ""
                        _ContactEmail = ""
                        _DateModified = System.DateTime.Now
                        _OffsetNumber = 0
                    End If
                    SourceReader.Close()
                    SourceCon.Close()
                Catch ex As Exception
                    SourceCon.Close()
                    XtraMessageBox.Show(ex.Message.ToString(), "clsMAAddress", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty search title takes the same reset path as a miss, including the stamp "".
            ' The connection string is kept.
            _ItemStamp = ""
            _IsDeleted = False
            _IsVendor = False
            _IsManufacturer = False
            _IsAgent = False
            _IsTechnicalManager = False
            _IsInvoicingAddress = False
            _IsDeliveryAddress = False
            _VOYAddressNumber = "90000"
            _CRMAddressNumber = ""
            _VATNumber = ""
            _AddressTitle = ""
            _AddressCountry = ""
            _AddressLine = ""
            _ContactPerson = ""
            _ContactPhone = ""
            _ContactMobile = ""
            _ContactFax = ""
            _ContactEmail = ""
            _DateModified = System.DateTime.Now
            _OffsetNumber = 0
        End If
    End Sub

    ''' <summary>
    ''' Same rules as LoadByName, matching on ContactPerson instead of title.
    ''' </summary>
    Public Sub LoadByContactPerson(ByVal AddressContactPerson As String)
        ' The searched contact person is stored before the query. Without a connection string it
        ' is the only field that changes.
        If Not AddressContactPerson = Nothing Then
            _ContactPerson = AddressContactPerson
            If Not _ConnectionString = Nothing Then
                Dim SourceCon As New SqlClient.SqlConnection(_ConnectionString)
                ' Exact equality on the contact person column. Deleted rows are included, and
                ' without ORDER BY the row taken among several matches is not defined.
                Dim SourceCmd As New SqlClient.SqlCommand("SELECT * FROM MAAddresses WHERE MAA_ContactPerson=@MAA_ContactPerson", SourceCon)
                SourceCmd.Parameters.AddWithValue("@MAA_ContactPerson", _ContactPerson)
                Try
                    SourceCon.Open()
                    Dim SourceReader As SqlDataReader = SourceCmd.ExecuteReader()
                    If SourceReader.Read Then
                        ' The key is read from the matched row, as in LoadByName, so this instance
                        ' then edits or deletes that row.
                        If SourceReader("MAA_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = SourceReader("MAA_ItemStamp").ToString
                        End If
                        If SourceReader("MAA_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = SourceReader("MAA_IsDeleted")
                        End If
                        If SourceReader("MAA_IsVendor") Is DBNull.Value Then
                            _IsVendor = False
                        Else
                            _IsVendor = SourceReader("MAA_IsVendor")
                        End If
                        If SourceReader("MAA_IsManufacturer") Is DBNull.Value Then
                            _IsManufacturer = False
                        Else
                            _IsManufacturer = SourceReader("MAA_IsManufacturer")
                        End If
                        If SourceReader("MAA_IsAgent") Is DBNull.Value Then
                            _IsAgent = False
                        Else
                            _IsAgent = SourceReader("MAA_IsAgent")
                        End If
                        If SourceReader("MAA_IsTechnicalManager") Is DBNull.Value Then
                            _IsTechnicalManager = False
                        Else
                            _IsTechnicalManager = SourceReader("MAA_IsTechnicalManager")
                        End If
                        If SourceReader("MAA_IsInvoicingAddress") Is DBNull.Value Then
                            _IsInvoicingAddress = False
                        Else
                            _IsInvoicingAddress = SourceReader("MAA_IsInvoicingAddress")
                        End If
                        If SourceReader("MAA_IsDeliveryAddress") Is DBNull.Value Then
                            _IsDeliveryAddress = False
                        Else
                            _IsDeliveryAddress = SourceReader("MAA_IsDeliveryAddress")
                        End If
                        If SourceReader("MAA_VOYAddressNumber") Is DBNull.Value Then
                            _VOYAddressNumber = ""
                        Else
                            _VOYAddressNumber = SourceReader("MAA_VOYAddressNumber").ToString
                        End If
                        If SourceReader("MAA_CRMAddressNumber") Is DBNull.Value Then
                            _CRMAddressNumber = ""
                        Else
                            _CRMAddressNumber = SourceReader("MAA_CRMAddressNumber").ToString
                        End If
                        If SourceReader("MAA_VATNumber") Is DBNull.Value Then
                            _VATNumber = ""
                        Else
                            _VATNumber = SourceReader("MAA_VATNumber").ToString
                        End If
                        ' Unlike LoadByName, the title is read here. MAA_ContactPerson is the
                        ' column left out, so the searched text is kept as typed.
                        If SourceReader("MAA_AddressTitle") Is DBNull.Value Then
                            _AddressTitle = ""
                        Else
                            _AddressTitle = SourceReader("MAA_AddressTitle").ToString
                        End If
                        If SourceReader("MAA_AddressCountry") Is DBNull.Value Then
                            _AddressCountry = ""
                        Else
                            _AddressCountry = SourceReader("MAA_AddressCountry").ToString
                        End If
                        If SourceReader("MAA_AddressLine") Is DBNull.Value Then
                            _AddressLine = ""
                        Else
                            _AddressLine = SourceReader("MAA_AddressLine").ToString
                        End If
                        If SourceReader("MAA_ContactPhone") Is DBNull.Value Then
                            _ContactPhone = ""
                        Else
                            _ContactPhone = SourceReader("MAA_ContactPhone").ToString
                        End If
                        If SourceReader("MAA_ContactMobile") Is DBNull.Value Then
                            _ContactMobile = ""
                        Else
                            _ContactMobile = SourceReader("MAA_ContactMobile").ToString
                        End If
                        If SourceReader("MAA_ContactFax") Is DBNull.Value Then
                            _ContactFax = ""
                        Else
                            _ContactFax = SourceReader("MAA_ContactFax").ToString
                        End If
                        If SourceReader("MAA_ContactEmail") Is DBNull.Value Then
                            _ContactEmail = ""
                        Else
                            _ContactEmail = SourceReader("MAA_ContactEmail").ToString
                        End If
                        If SourceReader("MAA_DateModified") Is DBNull.Value Then
                            _DateModified = System.DateTime.Now
                        Else
                            _DateModified = SourceReader("MAA_DateModified")
                        End If
                        Try
                            ' The role digit comes from the number of the row matched by contact
                            ' person, not from its flags.
                            _OffsetNumber = CInt(_VOYAddressNumber.Substring(1, 1))
                        Catch ex As Exception
                            _OffsetNumber = 0
                        End Try
                    Else
                        ' Not found: the stamp and the searched contact person are cleared to "".
                        _ItemStamp = ""
                        _IsDeleted = False
                        _IsVendor = False
                        _IsManufacturer = False
                        _IsAgent = False
                        _IsTechnicalManager = False
                        _IsInvoicingAddress = False
                        _IsDeliveryAddress = False
                        _VOYAddressNumber = "90000"
                        _CRMAddressNumber = ""
                        _VATNumber = ""
                        _AddressTitle = ""
                        _AddressCountry = ""
                        _AddressLine = ""
                        _ContactPerson = ""
                        _ContactPhone = ""
                        _ContactMobile = ""
                        _ContactFax = ""
                        _ContactEmail = ""
                        _DateModified = System.DateTime.Now
                        _OffsetNumber = 0
                    End If
                    SourceReader.Close()
                    SourceCon.Close()
                Catch ex As Exception
                    SourceCon.Close()
                    XtraMessageBox.Show(ex.Message.ToString(), "clsMAAddress", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty contact person resets the entry in the same way as a miss and leaves the
            ' connection string as it was.
            _ItemStamp = ""
            _IsDeleted = False
            _IsVendor = False
            _IsManufacturer = False
            _IsAgent = False
            _IsTechnicalManager = False
            _IsInvoicingAddress = False
            _IsDeliveryAddress = False
            _VOYAddressNumber = "90000"
            _CRMAddressNumber = ""
            _VATNumber = ""
            _AddressTitle = ""
            _AddressCountry = ""
            _AddressLine = ""
            _ContactPerson = ""
            _ContactPhone = ""
            _ContactMobile = ""
            _ContactFax = ""
            _ContactEmail = ""
            _DateModified = System.DateTime.Now
            _OffsetNumber = 0
        End If
    End Sub

    ''' <summary>
    ''' Inserts this entry when no row, deleted or not, already has its VOYAddressNumber. It returns
    ''' the inserted row count, -1 when the number is taken, and -4 without a connection string.
    ''' Uniqueness is checked by number only, not by ItemStamp.
    ''' </summary>
    Public Function UpdateNew(ByVal IsToExport As Boolean, Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' Returns at once with -4 when there is no connection string, before any number or stamp
        ' check.
        If Not _ConnectionString = Nothing Then
            Dim SourceCon As New SqlConnection(_ConnectionString)
            ' The duplicate check covers deleted rows as well. With "91005" held by a deleted row,
            ' inserting another entry numbered "91005" returns -1 and writes nothing.
            Dim SourceCmd As New SqlCommand("SELECT * FROM MAAddresses WHERE MAA_VOYAddressNumber=@MAA_VOYAddressNumber", SourceCon)
            SourceCmd.Parameters.AddWithValue("@MAA_VOYAddressNumber", _VOYAddressNumber)
            Try
                SourceCon.Open()
                Dim SourceReader As SqlDataReader = SourceCmd.ExecuteReader()
                If Not SourceReader.Read Then
                    ' The reader is closed before the insert because a SqlConnection without
                    ' multiple active result sets cannot run another command while a reader is
                    ' open.
                    SourceReader.Close()
                    ' The INSERT has no column list, so the parameters must stay in the table's
                    ' column order. A column added to or reordered in MAAddresses breaks this
                    ' statement.
                    SourceCmd.CommandText = "INSERT INTO MAAddresses VALUES (@MAA_ItemStamp, @MAA_IsDeleted, @MAA_IsVendor, @MAA_IsManufacturer, @MAA_IsAgent, @MAA_IsTechnicalManager, @MAA_IsInvoicingAddress, @MAA_IsDeliveryAddress, " &
                                                                           "@MAA_VOYAddressNumber, @MAA_CRMAddressNumber, @MAA_VATNumber, @MAA_AddressTitle, @MAA_AddressCountry, " &
                                                                           "@MAA_AddressLine, @MAA_ContactPerson, @MAA_ContactPhone, @MAA_ContactMobile, @MAA_ContactFax, @MAA_ContactEmail, @MAA_DateModified)"
                    ' A separate command on the same open connection is built from the INSERT
                    ' text, so the lookup's parameter set is not reused.
                    Dim InsertCmd As New SqlCommand(SourceCmd.CommandText, SourceCon)
                    InsertCmd.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
                    ' The deleted flag is inserted exactly as held in memory. An entry loaded from
                    ' a deleted row and saved again under a new number is stored as deleted.
                    InsertCmd.Parameters.AddWithValue("@MAA_IsDeleted", _IsDeleted)
                    InsertCmd.Parameters.AddWithValue("@MAA_IsVendor", _IsVendor)
                    InsertCmd.Parameters.AddWithValue("@MAA_IsManufacturer", _IsManufacturer)
                    InsertCmd.Parameters.AddWithValue("@MAA_IsAgent", _IsAgent)
                    InsertCmd.Parameters.AddWithValue("@MAA_IsTechnicalManager", _IsTechnicalManager)
                    InsertCmd.Parameters.AddWithValue("@MAA_IsInvoicingAddress", _IsInvoicingAddress)
                    InsertCmd.Parameters.AddWithValue("@MAA_IsDeliveryAddress", _IsDeliveryAddress)
                    InsertCmd.Parameters.AddWithValue("@MAA_VOYAddressNumber", _VOYAddressNumber)
                    InsertCmd.Parameters.AddWithValue("@MAA_CRMAddressNumber", _CRMAddressNumber)
                    InsertCmd.Parameters.AddWithValue("@MAA_VATNumber", _VATNumber)
                    InsertCmd.Parameters.AddWithValue("@MAA_AddressTitle", _AddressTitle)
                    InsertCmd.Parameters.AddWithValue("@MAA_AddressCountry", _AddressCountry)
                    InsertCmd.Parameters.AddWithValue("@MAA_AddressLine", _AddressLine)
                    InsertCmd.Parameters.AddWithValue("@MAA_ContactPerson", _ContactPerson)
                    InsertCmd.Parameters.AddWithValue("@MAA_ContactPhone", _ContactPhone)
                    InsertCmd.Parameters.AddWithValue("@MAA_ContactMobile", _ContactMobile)
                    InsertCmd.Parameters.AddWithValue("@MAA_ContactFax", _ContactFax)
                    InsertCmd.Parameters.AddWithValue("@MAA_ContactEmail", _ContactEmail)
                    ' DateModified is written as it stands. It holds the time of construction or
                    ' load unless the caller sets it before saving.
                    InsertCmd.Parameters.AddWithValue("@MAA_DateModified", _DateModified)

                    ' ExecuteNonQuery returns the inserted row count, which is normally 1 for this
                    ' single-row VALUES insert.
                    Dim RowCount As Integer = InsertCmd.ExecuteNonQuery
                    SourceCon.Close()

                    ' The export log is written only after the insert succeeded and the connection
                    ' is closed. A failure in the logger is caught below, after the row is already
                    ' stored.
                    If IsToExport = True Then
                        ' The logger receives the table tag "_clsExMAAddress", the stamp, the
                        ' action "N", the current site type, the connection string and
                        ' SyncFileName. IsFromExport is forwarded to UpdateNewEntry.
                        Dim LogExport As New clsExportLogger("_clsExMAAddress", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                        LogExport.UpdateNewEntry(IsFromExport)
                    End If
                    Return RowCount
                Else
                    SourceReader.Close()
                    SourceCon.Close()
                    ' The number is taken. Both the reader and the connection are closed, and the
                    ' caller must pick another number, for example by calling SetAddressNumber
                    ' again.
                    Return -1
                End If
            Catch ex As Exception
                SourceCon.Close()
                ' After a caught exception there is no Return, so the function yields 0. Callers
                ' cannot tell this from "no rows written" by the value alone.
                XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' No connection string: nothing is inserted and no log entry is written.
            Return -4
        End If
    End Function


    ''' <summary>
    ''' Rewrites every field of the row matching ItemStamp. It returns the affected row count, -2
    ''' when no row has this stamp, and -4 without a connection string.
    ''' </summary>
    Public Function UpdateEdit(ByVal IsToExport As Boolean, Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' As in UpdateNew, a missing connection string returns -4 before any query.
        If Not _ConnectionString = Nothing Then
            Dim SourceCon As New SqlConnection(_ConnectionString)
            ' The existence check is by stamp. A stamp that no row has, such as one set after a
            ' failed LoadByName, gives -2 below.
            Dim SourceCmd As New SqlCommand("SELECT * FROM MAAddresses WHERE MAA_ItemStamp=@MAA_ItemStamp", SourceCon)
            SourceCmd.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
            Try
                SourceCon.Open()
                Dim SourceReader As SqlDataReader = SourceCmd.ExecuteReader()
                If SourceReader.Read Then
                    SourceReader.Close()
                    ' MAA_IsDeleted is not in the SET list. An edit never restores or deletes a
                    ' row, even if IsDeleted was changed in memory. Changing VOYAddressNumber here
                    ' is not checked against other rows.
                    SourceCmd.CommandText = "UPDATE MAAddresses SET MAA_ItemStamp=@MAA_ItemStamp, MAA_IsVendor=@MAA_IsVendor, " &
                                                                "MAA_IsManufacturer=@MAA_IsManufacturer, MAA_IsAgent=@MAA_IsAgent, " &
                                                                "MAA_IsTechnicalManager=@MAA_IsTechnicalManager, " &
                                                                "MAA_IsInvoicingAddress=@MAA_IsInvoicingAddress, " &
                                                                "MAA_IsDeliveryAddress=@MAA_IsDeliveryAddress, " &
                                                                "MAA_VOYAddressNumber=@MAA_VOYAddressNumber, MAA_CRMAddressNumber=@MAA_CRMAddressNumber, " &
                                                                "MAA_VATNumber=@MAA_VATNumber, MAA_AddressTitle=@MAA_AddressTitle, " &
                                                                "MAA_AddressCountry=@MAA_AddressCountry, " &
                                                                "MAA_AddressLine=@MAA_AddressLine, MAA_ContactPerson=@MAA_ContactPerson, " &
                                                                "MAA_ContactPhone=@MAA_ContactPhone, MAA_ContactMobile=@MAA_ContactMobile, MAA_ContactFax=@MAA_ContactFax, MAA_ContactEmail=@MAA_ContactEmail, MAA_DateModified=@MAA_DateModified " &
                                      "WHERE MAA_ItemStamp=@MAA_ItemStamp"
                    ' The same connection is reused. The reader was closed just above, so the
                    ' second command can run.
                    Dim UpdateCmd As New SqlCommand(SourceCmd.CommandText, SourceCon)
                    ' The stamp is both assigned and matched in the WHERE clause, so this
                    ' statement can never change a row's key.
                    UpdateCmd.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
                    UpdateCmd.Parameters.AddWithValue("@MAA_IsVendor", _IsVendor)
                    UpdateCmd.Parameters.AddWithValue("@MAA_IsManufacturer", _IsManufacturer)
                    UpdateCmd.Parameters.AddWithValue("@MAA_IsAgent", _IsAgent)
                    UpdateCmd.Parameters.AddWithValue("@MAA_IsTechnicalManager", _IsTechnicalManager)
                    UpdateCmd.Parameters.AddWithValue("@MAA_IsInvoicingAddress", _IsInvoicingAddress)
                    UpdateCmd.Parameters.AddWithValue("@MAA_IsDeliveryAddress", _IsDeliveryAddress)
                    ' The number is written as held. A value changed in memory moves the row to
                    ' that number even if another row already uses it.
                    UpdateCmd.Parameters.AddWithValue("@MAA_VOYAddressNumber", _VOYAddressNumber)
                    UpdateCmd.Parameters.AddWithValue("@MAA_CRMAddressNumber", _CRMAddressNumber)
                    UpdateCmd.Parameters.AddWithValue("@MAA_VATNumber", _VATNumber)
                    UpdateCmd.Parameters.AddWithValue("@MAA_AddressTitle", _AddressTitle)
                    UpdateCmd.Parameters.AddWithValue("@MAA_AddressCountry", _AddressCountry)
                    UpdateCmd.Parameters.AddWithValue("@MAA_AddressLine", _AddressLine)
                    UpdateCmd.Parameters.AddWithValue("@MAA_ContactPerson", _ContactPerson)
                    UpdateCmd.Parameters.AddWithValue("@MAA_ContactPhone", _ContactPhone)
                    UpdateCmd.Parameters.AddWithValue("@MAA_ContactMobile", _ContactMobile)
                    UpdateCmd.Parameters.AddWithValue("@MAA_ContactFax", _ContactFax)
                    UpdateCmd.Parameters.AddWithValue("@MAA_ContactEmail", _ContactEmail)
                    UpdateCmd.Parameters.AddWithValue("@MAA_DateModified", _DateModified)

                    ' Affected rows for the stamp match. It is 1 for a unique stamp and higher if
                    ' several rows share the stamp.
                    Dim RowCount As Integer = UpdateCmd.ExecuteNonQuery

                    SourceCon.Close()
                    ' The log entry uses "E" for an edit. It is written only after the update ran,
                    ' even when it changed 0 rows.
                    If IsToExport = True Then
                        ' Same logger arguments as UpdateNew except for the action tag, so an
                        ' export can tell an edit from an insert by the stamp and the tag.
                        Dim LogExport As New clsExportLogger("_clsExMAAddress", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                        LogExport.UpdateNewEntry(IsFromExport)
                    End If
                    Return RowCount
                Else
                    SourceCon.Close()
                    ' Stamp not found: nothing is written and no log entry is made.
                    Return -2
                End If
            Catch ex As Exception
                SourceCon.Close()
                ' As in UpdateNew, an exception ends the function with the default return value of
                ' 0.
                XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete. The row stays in the table with MAA_IsDeleted set, and its ItemStamp and number
    ''' remain in place. It returns the affected row count, -3 when the stamp is not found, and -4
    ''' without a connection string.
    ''' </summary>
    Public Function UpdateDelete(ByVal IsToExport As Boolean, Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        ' Returns -4 before any query when there is no connection string, leaving IsDeleted
        ' unchanged in memory.
        If Not _ConnectionString = Nothing Then
            Dim SourceCon As New SqlConnection(_ConnectionString)
            ' Looks the row up by stamp only. A row already marked deleted is found too and is
            ' marked again, returning 1.
            Dim SourceCmd As New SqlCommand("SELECT * FROM MAAddresses WHERE MAA_ItemStamp=@MAA_ItemStamp", SourceCon)
            SourceCmd.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
            Try
                SourceCon.Open()
                Dim SourceReader As SqlDataReader = SourceCmd.ExecuteReader()
                If SourceReader.Read Then
                    SourceReader.Close()
                    ' Only the flag column is written, so other in-memory changes are not saved by
                    ' a delete. No method in this class sets MAA_IsDeleted back to False on an
                    ' existing row.
                    SourceCmd.CommandText = "UPDATE MAAddresses SET MAA_IsDeleted=@MAA_IsDeleted WHERE MAA_ItemStamp=@MAA_ItemStamp"
                    Dim UpdateCmd As New SqlCommand(SourceCmd.CommandText, SourceCon)
                    ' The in-memory flag is set before the write. It stays True even if the UPDATE
                    ' then throws.
                    _IsDeleted = True
                    UpdateCmd.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
                    UpdateCmd.Parameters.AddWithValue("@MAA_IsDeleted", _IsDeleted)
                    ' Affected rows for the stamp. The row count is returned only after the
                    ' connection is closed and the optional log entry is written.
                    Dim RowCount As Integer = UpdateCmd.ExecuteNonQuery

                    SourceCon.Close()
                    If IsToExport = True Then
                        ' The log entry uses "D" for a delete, mirroring "N" for new and "E" for
                        ' edit.
                        Dim LogExport As New clsExportLogger("_clsExMAAddress", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                        LogExport.UpdateNewEntry(IsFromExport)
                    End If
                    Return RowCount
                Else
                    SourceCon.Close()
                    ' Stamp not found: the in-memory flag is left as it was and nothing is logged.
                    Return -3
                End If
            Catch ex As Exception
                SourceCon.Close()
                ' No Return follows, so the function yields 0 after an error, as the other write
                ' methods do.
                XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Maps the role flags to a single digit. Vendor is 1, manufacturer 2, technical manager 3,
    ''' invoicing 4, delivery 5 and agent 6. The digit is used only when exactly one flag is set. No
    ''' roles or several roles both give 0, so mixed-role addresses share the 0 range with role-less
    ''' ones.
    ''' </summary>
    Private Sub prosSetOffsetNumber()
        ' Counts how many role flags are set. Only a count of exactly one selects a role range.
        Dim IsCount As Integer = 0
        If _IsAgent = True Then
            IsCount += 1
        End If
        If _IsDeliveryAddress = True Then
            IsCount += 1
        End If
        If _IsInvoicingAddress = True Then
            IsCount += 1
        End If
        If _IsManufacturer = True Then
            IsCount += 1
        End If
        If _IsTechnicalManager = True Then
            IsCount += 1
        End If
        If _IsVendor = True Then
            IsCount += 1
        End If

        ' Example: vendor and agent both True give a count of 2 and fall to Case Else, so the
        ' entry is numbered in the 0 range, 90001 upward on Ship.
        Select Case IsCount
            Case 0
                _OffsetNumber = 0
            ' Only one flag can be true in this case, so the order of these checks does not
            ' matter.
            Case 1
                If _IsAgent = True Then
                    _OffsetNumber = 6
                End If
                If _IsDeliveryAddress = True Then
                    _OffsetNumber = 5
                End If
                If _IsInvoicingAddress = True Then
                    _OffsetNumber = 4
                End If
                If _IsManufacturer = True Then
                    _OffsetNumber = 2
                End If
                If _IsTechnicalManager = True Then
                    _OffsetNumber = 3
                End If
                If _IsVendor = True Then
                    _OffsetNumber = 1
                End If
            ' Two or more roles give offset 0, as no roles do, so the second character of such a
            ' number no longer tells which roles the entry has.
            Case Else
                _OffsetNumber = 0
        End Select
    End Sub

    ''' <summary>
    ''' Works out the next free address number inside the range for the current role and site. The
    ''' range is 1000 numbers wide, and its low end is the role offset times 1000. Ship adds 90000
    ''' to that, Office does not. Ship, vendor only (offset 1): the range is 91000..91999. If the
    ''' highest stored number is 91004 the result is 91005, and if there is none it is 91001. Office,
    ''' manufacturer only (offset 2): the range is 2000..2999 and the first number is 2001. A full
    ''' range spills over: 91999 gives 92000, which lies in the next role's range.
    ''' </summary>
    Private Function funSetAddressCount() As Integer
        ' Starts at 1. It stays 1 when there is no connection string or when the query throws, and
        ' SetAddressNumber then formats the value 1.
        Dim AddressCount As Integer = 1
        ' Low and high bounds of the role range, passed as the BETWEEN parameters.
        Dim _00000 As Integer = 0
        Dim _99999 As Integer = 0
        ' The offset is recalculated from the role flags before the range is built, so any value
        ' set through OffsetNumber is replaced here.
        prosSetOffsetNumber()
        ' The offset has already been set from the flags at this point, so the range below always
        ' matches the current roles.
        If Not _ConnectionString = Nothing Then
            Dim SourceCon As New SqlConnection(_ConnectionString)
            Dim SqlStr As String = ""
            ' Any DBSystem value other than "Ship" or "Office" leaves the command text empty.
            ' Executing it throws, the message is shown, and the count stays 1.
            Select Case frmZALVINIA.ZALVINIA.DBSystem
                Case "Ship"
                    ' Ship, agent only (offset 6): the bounds are 96000 and 96999, and an empty
                    ' range gives 96001.
                    _00000 = 90000 + (_OffsetNumber * 1000)
                    _99999 = 90000 + ((_OffsetNumber * 1000) + 999)
                    ' Rows marked deleted count in MAX too, because UpdateNew refuses a number
                    ' that any row holds, deleted or not. Example: with 91005 deleted and 91004
                    ' live, the result is 91006.
                    SqlStr = "SELECT MAX(MAA_VOYAddressNumber) AS AddressCount FROM MAAddresses WHERE MAA_VOYAddressNumber BETWEEN @BetweenLo AND @BetweenHi"
                Case "Office"
                    ' Office, no role (offset 0): the bounds are 0 and 999, and an empty range
                    ' gives 1. Office, vendor only: the bounds are 1000 and 1999, and the first
                    ' number is 1001.
                    _00000 = (_OffsetNumber * 1000)
                    _99999 = ((_OffsetNumber * 1000) + 999)
                    SqlStr = "SELECT MAX(MAA_VOYAddressNumber) AS AddressCount FROM MAAddresses WHERE MAA_VOYAddressNumber BETWEEN @BetweenLo AND @BetweenHi"
            End Select

            ' The command is built even when SqlStr is empty. The error from executing it is
            ' caught below.
            Dim SourceCmd As New SqlClient.SqlCommand(SqlStr, SourceCon)
            SourceCmd.Parameters.AddWithValue("@BetweenLo", _00000)
            SourceCmd.Parameters.AddWithValue("@BetweenHi", _99999)

            Try
                SourceCon.Open()
                Dim SourceReader As SqlDataReader = SourceCmd.ExecuteReader()
                ' MAX always returns exactly one row, holding NULL when nothing matches. That NULL
                ' is what makes an empty range start at its low end plus one.
                If SourceReader.Read Then
                    ' The site type is read a second time here. Any value other than "Ship" or
                    ' "Office" leaves AddressCount at 1.
                    Select Case frmZALVINIA.ZALVINIA.DBSystem
                        Case "Ship"
                            If SourceReader("AddressCount") Is DBNull.Value Then
                                AddressCount = _00000 + 1
                            Else
                                ' Adds one to the highest stored number in the range. Example: a
                                ' highest value of 91999 gives 92000, outside the vendor range, as
                                ' the summary notes.
                                AddressCount = CInt(SourceReader("AddressCount")) + 1
                            End If
                        Case "Office"
                            If SourceReader("AddressCount") Is DBNull.Value Then
                                AddressCount = _00000 + 1
                            Else
                                AddressCount = CInt(SourceReader("AddressCount")) + 1
                            End If
                    End Select
                Else
                    ' Used only if the query returns no row at all. It then gives the range's
                    ' first number, the same as a NULL maximum.
                    AddressCount = _00000 + 1
                End If
                SourceReader.Close()
                SourceCon.Close()
            Catch ex As Exception
                ' After an error the count stays at its starting value of 1. A message is shown,
                ' but the caller still receives a value.
                SourceCon.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            ' With no connection string the count is 1, and SetAddressNumber then formats that
            ' value.
            AddressCount = 1
        End If

        ' The raw integer is returned. Formatting to the five-character text happens only in
        ' SetAddressNumber.
        Return AddressCount
    End Function

    ''' <summary>
    ''' The number is only held in memory. Nothing is reserved in the table until UpdateNew runs.
    ''' Two instances can therefore compute the same number, and the second insert then returns -1.
    ''' The role flags must be set before calling this, otherwise the offset-0 range is used.
    ''' </summary>
    Public Sub SetAddressNumber()
        ' Runs the whole chain: the role offset from the flags, the range from the site type, and
        ' the highest stored number plus one.
        Dim funSet = funSetAddressCount()
        ' Results of 90000 and 100000 are stored as "00000" instead of the computed value. Every
        ' other value is passed with a width of 5.
        If funSet = 90000 Or funSet = 100000 Then
            _VOYAddressNumber = "00000"
        Else
            ' Example: Ship, vendor only, with 91004 the highest stored: funSetAddressCount
            ' returns 91005, which is neither special value, so NumExtender receives "91005" and
            ' width 5.
            _VOYAddressNumber = modCom.NumExtender(funSet.ToString, 5)
        End If
    End Sub

    ''' <summary>
    ''' True only for a row that is not deleted and has exactly this number. An empty or Nothing
    ''' number, a missing connection string or a query error all give False. The error case also
    ''' shows a message.
    ''' </summary>
    Public Function IsAddress(ByVal AddressNumber As String) As Boolean
        ' Starts as False, so every path that neither finds a row nor reaches the query returns
        ' False.
        Dim Temp As Boolean = False
        ' A number that is Nothing or "" gives False without a query. Visual Basic's = Nothing
        ' test treats both alike.
        If Not AddressNumber = Nothing Then
            If Not _ConnectionString = Nothing Then
                Dim SourceCon As New SqlConnection(_ConnectionString)
                ' SQL Server converts the string 'False' to the bit value 0, so this matches rows
                ' whose deleted flag is 0. Rows with a NULL flag are not matched.
                Dim SourceCmd As New SqlCommand("SELECT MAA_VOYAddressNumber FROM MAAddresses WHERE MAA_VOYAddressNumber=@MAA_VOYAddressNumber AND MAA_IsDeleted='False'", SourceCon)
                ' Matches the exact text. A number that differs only in form, such as without its
                ' leading characters, finds no row.
                SourceCmd.Parameters.AddWithValue("@MAA_VOYAddressNumber", AddressNumber)
                Try
                    SourceCon.Open()
                    Dim SourceReader As SqlDataReader = SourceCmd.ExecuteReader()
                    ' One live row is enough. The value read is not otherwise used.
                    If SourceReader.Read Then
                        Temp = True
                        SourceReader.Close()
                    Else
                        Temp = False
                        SourceReader.Close()
                        SourceCon.Close()
                    End If
                    SourceCon.Close()
                Catch ex As Exception
                    SourceCon.Close()
                    ' On an error the result stays False, so a failed query reads the same as an
                    ' unknown number apart from the message shown.
                    XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            Temp = False
        End If
        Return Temp
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by Dispose(Boolean). Nothing else in the class reads it.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

    ''' <summary>
    ''' No connection or reader outlives a method call, so there is nothing to release here. The
    ''' method only records that Dispose ran.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The body is empty for both values of disposing, because every SqlConnection here is
        ' local to a single method call.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    ''' <summary>
    ''' Public entry point for Using blocks. It calls the overridable Dispose with True.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' This class has no Finalize override, so the call only keeps to the standard dispose
        ' pattern for derived classes.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
