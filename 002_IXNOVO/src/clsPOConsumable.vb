' Reads, inserts, updates and deletes one row of the POConsumables table in a vessel database,
' keyed by PON_ItemStamp, and holds that row's values in private fields between calls. A
' constructor can start a blank record with a new GUID stamp, start one and assign the next free
' consumable number in a group, or load an existing row. After that, GetUnitTitleDescription fills
' the unit title and description from MAUnits, and GetConsumableGroupNumberTitle fills the group
' number and title from POConsumablesGroups. Every database method opens its own connection from
' the stored connection string and skips its work when that string is empty. UpdateNew and
' UpdateEdit look up the unit stamp again from the unit title before writing, and exceptions are
' shown in an XtraMessageBox rather than rethrown.
Imports DevExpress.XtraEditors

Public Class clsPOConsumable : Implements IDisposable

    ''' <summary>
    ''' Key of the row in POConsumables. Constructors and LoadByItemStamp set it to a new GUID
    ''' string whenever no existing stamp is supplied, and UpdateEdit, UpdateEditUnit and
    ''' UpdateDelete all find their row by this value.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' SetConsumableNumber always sets this to the opposite of _IsOriginalConsumable: True when no
    ''' consumable number could be assigned, False when one was.
    ''' </summary>
    Private _IsOrderReasonRequired As Boolean
    Private _IsOriginalConsumable As Boolean
    ''' <summary>
    ''' True for a record that has not been read from or inserted into the database. It becomes
    ''' False after a successful load, or in UpdateNew after its INSERT runs.
    ''' </summary>
    Private _IsNew As Boolean
    ''' <summary>
    ''' Five-character number as read by SetConsumableNumber and GetConsumableGroupNumberTitle. The
    ''' first three characters identify the group, and characters 3 and 4 (zero-based) hold the
    ''' two-digit sequence within it. An empty string means no number was assigned.
    ''' </summary>
    Private _ConsumableNumber As String
    Private _ConsumableTitle As String

    ''' <summary>
    ''' Group number and title are not stored in POConsumables. They come only from
    ''' POConsumablesGroups through GetConsumableGroupNumberTitle, or are cleared when the
    ''' consumable number is empty.
    ''' </summary>
    Private _ConsumableGroupNumber As String
    Private _ConsumableGroupTitle As String

    Private _Remarks As String

    ''' <summary>
    ''' References MAU_ItemStamp in MAUnits. Unit title and description are looked up from it, and
    ''' before saving it is looked up in reverse from the unit title.
    ''' </summary>
    Private _UnitItemStamp As String
    Private _UnitTitle As String
    Private _UnitDescription As String

    ''' <summary>
    ''' Stored as Single; a NULL PON_UnitPrice is read as 0.
    ''' </summary>
    Private _UnitPrice As Single
    Private _UnitPriceCurrency As String

    ''' <summary>
    ''' Used by every query. When it is empty, the database methods skip their work and the Update
    ''' functions return -4.
    ''' </summary>
    Private _VesselsConnectionString As String

    ''' <summary>
    ''' Changing the stamp changes which row UpdateEdit, UpdateEditUnit and UpdateDelete act on, and
    ''' which stamp UpdateNew inserts.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property IsOrderReasonRequired() As Boolean
        Get
            Return _IsOrderReasonRequired
        End Get
        Set(value As Boolean)
            _IsOrderReasonRequired = value
        End Set
    End Property
    Public Property IsOriginalConsumable() As Boolean
        Get
            Return _IsOriginalConsumable
        End Get
        Set(value As Boolean)
            _IsOriginalConsumable = value
        End Set
    End Property
    Public Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(value As Boolean)
            _IsNew = value
        End Set
    End Property
    Public Property ConsumableNumber() As String
        Get
            Return _ConsumableNumber
        End Get
        Set(value As String)
            _ConsumableNumber = value
        End Set
    End Property
    Public Property ConsumableTitle() As String
        Get
            Return _ConsumableTitle
        End Get
        Set(value As String)
            _ConsumableTitle = value
        End Set
    End Property
    Public Property ConsumableGroupNumber() As String
        Get
            Return _ConsumableGroupNumber
        End Get
        Set(value As String)
            _ConsumableGroupNumber = value
        End Set
    End Property
    Public Property ConsumableGroupTitle() As String
        Get
            Return _ConsumableGroupTitle
        End Get
        Set(value As String)
            _ConsumableGroupTitle = value
        End Set
    End Property

    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(value As String)
            _Remarks = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this directly and then calling UpdateEditUnit saves only the unit. UpdateNew and
    ''' UpdateEdit instead overwrite it from UnitTitle whenever UnitTitle is not empty.
    ''' </summary>
    Public Property UnitItemStamp() As String
        Get
            Return _UnitItemStamp
        End Get
        Set(value As String)
            _UnitItemStamp = value
        End Set
    End Property
    ''' <summary>
    ''' Title in the current language. UpdateNew and UpdateEdit pass it to GetUnitItemStamp, so
    ''' changing it is how a different unit gets saved through those methods.
    ''' </summary>
    Public Property UnitTitle() As String
        Get
            Return _UnitTitle
        End Get
        Set(value As String)
            _UnitTitle = value
        End Set
    End Property
    Public Property UnitDescription() As String
        Get
            Return _UnitDescription
        End Get
        Set(value As String)
            _UnitDescription = value
        End Set
    End Property
    Public Property UnitPrice() As Single
        Get
            Return _UnitPrice
        End Get
        Set(value As Single)
            _UnitPrice = value
        End Set
    End Property
    Public Property UnitPriceCurrency() As String
        Get
            Return _UnitPriceCurrency
        End Get
        Set(value As String)
            _UnitPriceCurrency = value
        End Set
    End Property
    ''' <summary>
    ''' Setting it later sends all following queries to the database named by the new string.
    ''' </summary>
    Public Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Konstruktor pusty
    ''' </summary>
    Public Sub New(VesselsConnectionString As String)
        ' Creates a blank record without touching the database: a new GUID stamp, IsNew True and
        ' IsOrderReasonRequired True. This is the same flag state SetConsumableNumber leaves when
        ' no number is assigned.
        Me._ItemStamp = System.Guid.NewGuid().ToString

        Me._VesselsConnectionString = VesselsConnectionString

        Me._IsOrderReasonRequired = True
        Me._IsOriginalConsumable = False
        Me._IsNew = True
        Me._ConsumableNumber = ""
        Me._ConsumableTitle = ""
        Me._ConsumableGroupNumber = ""
        Me._ConsumableGroupTitle = ""
        Me._Remarks = ""
        Me._UnitItemStamp = ""
        Me._UnitTitle = ""
        Me._UnitDescription = ""
        Me._UnitPrice = 0
        Me._UnitPriceCurrency = ""
    End Sub

    ''' <summary>
    ''' Konstruktor pusty - prawidłowa numeracja
    ''' </summary>
    ''' <param name="ConsumableGroupNumber">Numer grupy do jakiej przynależy materiał weryfikowane sa podgrupy - trzycyfrowy numer</param>
    ''' <param name="IsOrderReasonRequired">Czy wymagane będzie zamawianie uzasadnienia zamówienia?</param>
    ''' <param name="VesselsConnectionString">Baza danych statku na którym wczytany był materiał</param>
    Public Sub New(ByVal ConsumableGroupNumber As String, ByVal IsOrderReasonRequired As Boolean, ByVal VesselsConnectionString As String, ByVal SystemLanguage As String)
        ' Group number and title are not reset here. They stay Nothing until
        ' GetConsumableGroupNumberTitle below fills or clears them.
        Me._ItemStamp = System.Guid.NewGuid().ToString

        Me._VesselsConnectionString = VesselsConnectionString

        ' SetConsumableNumber below always overwrites this flag from its own result. After the
        ' constructor, the flag is True exactly when no number was assigned.
        Me._IsOrderReasonRequired = IsOrderReasonRequired
        Me._IsOriginalConsumable = False
        Me._IsNew = True
        Me._ConsumableNumber = ""
        Me._ConsumableTitle = ""
        Me._Remarks = ""
        Me._UnitItemStamp = ""
        Me._UnitTitle = ""
        Me._UnitDescription = ""
        Me._UnitPrice = 0
        Me._UnitPriceCurrency = ""

        ' Must run before GetConsumableGroupNumberTitle, which derives the group from the first
        ' three characters of the number assigned here. An empty number makes that call clear the
        ' group fields instead.
        SetConsumableNumber(ConsumableGroupNumber)
        ' _UnitItemStamp is still empty at this point, so this call only sets the unit title and
        ' description to empty strings.
        GetUnitTitleDescription(SystemLanguage)
        GetConsumableGroupNumberTitle()

    End Sub

    ''' <summary>
    ''' Konstruktor wczytujący dane dla danego ItemStamp
    ''' </summary>
    ''' <param name="ItemStamp">ItemStamp pozycji w słowniku materiałów</param>
    ''' <param name="VesselsConnectionString">Baza danych statku na którym wczytany był materiał</param>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselsConnectionString As String, ByVal SystemLanguage As String)
        ' An empty stamp skips the database and builds a blank record with a new GUID (the Else
        ' branch below). A non-empty stamp with an empty connection string sets only the stamp and
        ' connection string, leaving every other field at its type default (Nothing, False or 0).
        If ItemStamp <> "" Then
            Me._ItemStamp = ItemStamp
            Me._VesselsConnectionString = VesselsConnectionString

            If VesselsConnectionString <> "" Then
                ' A new connection is created on each call and closed explicitly on the paths
                ' below that complete without error.
                Dim DatabaseConnection As New SqlClient.SqlConnection(Me._VesselsConnectionString)
                Dim Command As String = "SELECT * FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
                Dim DatabaseCommand As New SqlClient.SqlCommand(Command, DatabaseConnection)
                DatabaseCommand.Parameters.AddWithValue("@PON_ItemStamp", Me._ItemStamp)

                Try
                    DatabaseConnection.Open()
                    Dim DatabaseReader As SqlClient.SqlDataReader = DatabaseCommand.ExecuteReader
                    ' Only the first matching row is read; any further rows with the same stamp
                    ' are ignored.
                    If DatabaseReader.Read Then

                        ' Each nullable column is mapped to a default (False, "" or 0) when it is
                        ' NULL, so the fields never hold DBNull.
                        If DatabaseReader("PON_IsOrderReasonRequired") Is DBNull.Value Then
                            Me._IsOrderReasonRequired = False
                        Else
                            ' The reader returns Object, and the assignment converts it implicitly
                            ' to Boolean.
                            Me._IsOrderReasonRequired = DatabaseReader("PON_IsOrderReasonRequired")
                        End If

                        If DatabaseReader("PON_IsOriginalConsumable") Is DBNull.Value Then
                            Me._IsOriginalConsumable = False
                        Else
                            Me._IsOriginalConsumable = DatabaseReader("PON_IsOriginalConsumable")
                        End If

                        ' Marks the row as existing, so callers use UpdateEdit rather than
                        ' UpdateNew.
                        Me._IsNew = False

                        If DatabaseReader("PON_ConsumableNumber") Is DBNull.Value Then
                            Me._ConsumableNumber = ""
                        Else
                            Me._ConsumableNumber = DatabaseReader("PON_ConsumableNumber").ToString
                        End If

                        If DatabaseReader("PON_ConsumableTitle") Is DBNull.Value Then
                            Me._ConsumableTitle = ""
                        Else
                            Me._ConsumableTitle = DatabaseReader("PON_ConsumableTitle").ToString
                        End If

                        If DatabaseReader("PON_Remarks") Is DBNull.Value Then
                            Me._Remarks = ""
                        Else
                            Me._Remarks = DatabaseReader("PON_Remarks").ToString
                        End If

                        If DatabaseReader("PON_UnitItemStamp") Is DBNull.Value Then
                            Me._UnitItemStamp = ""
                        Else
                            Me._UnitItemStamp = DatabaseReader("PON_UnitItemStamp").ToString
                        End If


                        If DatabaseReader("PON_UnitPrice") Is DBNull.Value Then
                            Me._UnitPrice = 0
                        Else
                            ' The column value is converted implicitly to Single; a value that
                            ' cannot be converted throws and ends in the Catch below.
                            Me._UnitPrice = DatabaseReader("PON_UnitPrice")
                        End If

                        If DatabaseReader("PON_UnitPriceCurrency") Is DBNull.Value Then
                            Me._UnitPriceCurrency = ""
                        Else
                            Me._UnitPriceCurrency = DatabaseReader("PON_UnitPriceCurrency").ToString
                        End If

                        ' Runs only after _UnitItemStamp and _ConsumableNumber have been read,
                        ' because both lookups are keyed on them.
                        GetUnitTitleDescription(SystemLanguage)
                        GetConsumableGroupNumberTitle()

                    Else
                        ' No row has this stamp. The record is treated as new but keeps the
                        ' supplied stamp, so a later UpdateNew inserts it under that same stamp.
                        Me._IsOrderReasonRequired = False

                        Me._IsOriginalConsumable = False
                        Me._IsNew = True
                        Me._ConsumableNumber = ""
                        Me._ConsumableTitle = ""
                        Me._Remarks = ""
                        Me._UnitItemStamp = ""
                        Me._UnitTitle = ""
                        Me._UnitDescription = ""
                        Me._UnitPrice = 0
                        Me._UnitPriceCurrency = ""

                        Me._VesselsConnectionString = VesselsConnectionString

                        GetUnitTitleDescription(SystemLanguage)
                        GetConsumableGroupNumberTitle()
                    End If
                    DatabaseReader.Close()

                    DatabaseConnection.Close()
                Catch ex As Exception
                    ' On any failure the message is shown, and the object keeps whatever fields
                    ' were set before the exception.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Here IsOrderReasonRequired starts False, whereas the first constructor starts it
            ' True.
            Me._ItemStamp = System.Guid.NewGuid().ToString
            Me._IsOrderReasonRequired = False

            Me._IsOriginalConsumable = False
            Me._IsNew = True
            Me._ConsumableNumber = ""
            Me._ConsumableTitle = ""
            Me._Remarks = ""
            Me._UnitItemStamp = ""
            Me._UnitTitle = ""
            Me._UnitDescription = ""
            Me._UnitPrice = 0
            Me._UnitPriceCurrency = ""

            Me._VesselsConnectionString = VesselsConnectionString

            GetUnitTitleDescription(SystemLanguage)
            GetConsumableGroupNumberTitle()
        End If
    End Sub

    ''' <summary>
    ''' Metoda wczytujaca dane na podstawie ItemStamp
    ''' </summary>
    ''' <param name="ItemStamp">ItemStamp pozycji w słowniku materiałów</param>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String, ByVal SystemLanguage As String)
        ' Reuses the connection string given at construction. With a non-empty stamp but an empty
        ' connection string, only _ItemStamp changes and all other fields keep their previous
        ' values, which may belong to another row.
        If ItemStamp <> "" Then
            Me._ItemStamp = ItemStamp
            If Me._VesselsConnectionString <> "" Then
                Dim DatabaseConnection As New SqlClient.SqlConnection(Me._VesselsConnectionString)
                Dim Command As String = "SELECT * FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
                Dim DatabaseCommand As New SqlClient.SqlCommand(Command, DatabaseConnection)
                DatabaseCommand.Parameters.AddWithValue("@PON_ItemStamp", Me._ItemStamp)
                Try
                    DatabaseConnection.Open()
                    Dim DatabaseReader As SqlClient.SqlDataReader = DatabaseCommand.ExecuteReader
                    ' Uses the same column mapping as the loading constructor. IsNew is set only
                    ' after all columns are read, so an exception part way through leaves it
                    ' unchanged.
                    If DatabaseReader.Read Then

                        If DatabaseReader("PON_IsOrderReasonRequired") Is DBNull.Value Then
                            Me._IsOrderReasonRequired = False
                        Else
                            Me._IsOrderReasonRequired = DatabaseReader("PON_IsOrderReasonRequired")
                        End If

                        If DatabaseReader("PON_IsOriginalConsumable") Is DBNull.Value Then
                            Me._IsOriginalConsumable = False
                        Else
                            Me._IsOriginalConsumable = DatabaseReader("PON_IsOriginalConsumable")
                        End If


                        If DatabaseReader("PON_ConsumableNumber") Is DBNull.Value Then
                            Me._ConsumableNumber = ""
                        Else
                            Me._ConsumableNumber = DatabaseReader("PON_ConsumableNumber").ToString
                        End If

                        If DatabaseReader("PON_ConsumableTitle") Is DBNull.Value Then
                            Me._ConsumableTitle = ""
                        Else
                            Me._ConsumableTitle = DatabaseReader("PON_ConsumableTitle").ToString
                        End If

                        If DatabaseReader("PON_Remarks") Is DBNull.Value Then
                            Me._Remarks = ""
                        Else
                            Me._Remarks = DatabaseReader("PON_Remarks").ToString
                        End If

                        If DatabaseReader("PON_UnitItemStamp") Is DBNull.Value Then
                            Me._UnitItemStamp = ""
                        Else
                            Me._UnitItemStamp = DatabaseReader("PON_UnitItemStamp").ToString
                        End If

                        If DatabaseReader("PON_UnitPrice") Is DBNull.Value Then
                            Me._UnitPrice = 0
                        Else
                            Me._UnitPrice = DatabaseReader("PON_UnitPrice")
                        End If

                        If DatabaseReader("PON_UnitPriceCurrency") Is DBNull.Value Then
                            Me._UnitPriceCurrency = ""
                        Else
                            Me._UnitPriceCurrency = DatabaseReader("PON_UnitPriceCurrency").ToString
                        End If

                        Me._IsNew = False

                        GetUnitTitleDescription(SystemLanguage)
                        GetConsumableGroupNumberTitle()

                    Else
                        ' Missing row: the fields are reset to a blank record while keeping the
                        ' requested stamp, and the two lookups below clear the unit and group
                        ' fields because their keys are now empty.
                        Me._IsOrderReasonRequired = False

                        Me._IsOriginalConsumable = False
                        Me._IsNew = True
                        Me._ConsumableNumber = ""
                        Me._ConsumableTitle = ""
                        Me._Remarks = ""
                        Me._UnitItemStamp = ""
                        Me._UnitTitle = ""
                        Me._UnitDescription = ""
                        Me._UnitPrice = 0
                        Me._UnitPriceCurrency = ""

                        GetUnitTitleDescription(SystemLanguage)
                        GetConsumableGroupNumberTitle()
                    End If
                    DatabaseReader.Close()

                    DatabaseConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp replaces the current one with a new GUID, so the object no longer
            ' refers to the row it previously held.
            Me._ItemStamp = System.Guid.NewGuid().ToString
            Me._IsOrderReasonRequired = False
            Me._IsOriginalConsumable = False
            Me._IsNew = True
            Me._ConsumableNumber = ""
            Me._ConsumableTitle = ""
            Me._Remarks = ""
            Me._UnitItemStamp = ""
            Me._UnitTitle = ""
            Me._UnitDescription = ""
            Me._UnitPrice = 0
            Me._UnitPriceCurrency = ""

            GetUnitTitleDescription(SystemLanguage)
            GetConsumableGroupNumberTitle()
        End If
    End Sub

    ''' <summary>
    ''' Metoda wstawia nowy rekord do bazy POConsumables
    ''' </summary>
    ''' <returns>
    ''' 1 - wstawienie nowego rekordu sukces
    ''' -1 - rekord z podanym PON_ItemStamp juz instnieje
    ''' -4 - nie określono bazy danych
    ''' </returns>
    Public Function UpdateNew(ByVal Language As String, Optional ByVal IsToExport As Boolean = True, Optional ByVal SyncFileName As String = "", Optional ByVal VesselConnectionString As String = "") As Integer
        ' Returns the row count from ExecuteNonQuery (1 for the single inserted row), -1 when a
        ' matching row already exists, and -4 with no connection string. It returns 0 when an
        ' exception is caught, because the Catch block ends without a Return.
        If Me._VesselsConnectionString <> "" Then
            Dim VDatabaseConnection As New SqlClient.SqlConnection(Me._VesselsConnectionString)
            Dim VCommand As String = ""
            Dim VDatabaseCommand As SqlClient.SqlCommand
            ' With an assigned number the duplicate check is by consumable number, otherwise by
            ' stamp. Two records can therefore share an empty number, but an assigned number that
            ' already exists blocks the insert with -1 even when the stamp is new.
            Select Case Me._ConsumableNumber
                Case Is <> "" : VCommand = "SELECT * FROM POConsumables WHERE PON_ConsumableNumber=@PON_ConsumableNumber"
                Case Is = "" : VCommand = "SELECT * FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
            End Select
            VDatabaseCommand = New SqlClient.SqlCommand(VCommand, VDatabaseConnection)

            ' Both parameters are always added; the one the chosen query does not name is declared
            ' but not referenced.
            VDatabaseCommand.Parameters.AddWithValue("@PON_ItemStamp", Me._ItemStamp)
            VDatabaseCommand.Parameters.AddWithValue("@PON_ConsumableNumber", Me._ConsumableNumber)

            Try
                VDatabaseConnection.Open()
                Dim VDatabaseReader As SqlClient.SqlDataReader = VDatabaseCommand.ExecuteReader

                If Not VDatabaseReader.Read Then
                    ' The reader must be closed before the same connection runs the second
                    ' command, because a SqlConnection without multiple active result sets cannot
                    ' execute another command while a reader is open.
                    VDatabaseReader.Close()

                    ' The INSERT has no column list, so these nine values must match the column
                    ' order and count of POConsumables exactly. Any change to the table's columns
                    ' must be mirrored here.
                    VCommand = "INSERT INTO POConsumables VALUES (" &
                        "@PON_ItemStamp, " &
                        "@PON_IsOrderReasonRequired, " &
                        "@PON_IsOriginalConsumable, " &
                        "@PON_ConsumableNumber, " &
                        "@PON_ConsumableTitle, " &
                        "@PON_Remarks, " &
                        "@PON_UnitItemStamp, " &
                        "@PON_UnitPrice, " &
                        "@PON_UnitPriceCurrency" &
                         ")"
                    Dim VDatabaseCommand2 As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)

                    VDatabaseCommand2.Parameters.AddWithValue("@PON_ItemStamp", Me._ItemStamp)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_IsOrderReasonRequired", Me._IsOrderReasonRequired)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_IsOriginalConsumable", Me._IsOriginalConsumable)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_ConsumableNumber", Me._ConsumableNumber)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_ConsumableTitle", Me._ConsumableTitle)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_Remarks", Me._Remarks)

                    ' Looks up _UnitItemStamp again from _UnitTitle in the given language before
                    ' it is bound. If the title is empty the current stamp is kept; if no unit
                    ' matches, the stamp becomes "".
                    GetUnitItemStamp(Language)

                    VDatabaseCommand2.Parameters.AddWithValue("@PON_UnitItemStamp", Me._UnitItemStamp)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_UnitPrice", Me._UnitPrice)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_UnitPriceCurrency", Me._UnitPriceCurrency)

                    Dim Inserted As Integer = VDatabaseCommand2.ExecuteNonQuery
                    VDatabaseConnection.Close()

                    ' Set only after ExecuteNonQuery returns, so an exception leaves the record
                    ' marked as new.
                    Me._IsNew = False
                    Return Inserted
                End If
                VDatabaseConnection.Close()
                ' Reached when the duplicate check found a row.
                Return -1
            Catch ex As Exception
                VDatabaseConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Metoda modyfikujaca rekord w bazie POConsumables
    ''' </summary>
    ''' <returns>
    ''' 1 - modyfikacja rekordu powiodła się
    ''' -2 - brak rekordu o podanym ItemStamp
    ''' -4 - nie określono bazy danych
    ''' </returns>
    Public Function UpdateEdit(ByVal Language As String, Optional ByVal IsToExport As Boolean = True, Optional ByVal SyncFileName As String = "", Optional ByVal VesselConnectionString As String = "") As Integer
        ' Returns the row count from ExecuteNonQuery, -2 when no row has this stamp, -4 with no
        ' connection string, and 0 when an exception is caught.
        If Me._VesselsConnectionString <> "" Then
            Dim VDatabaseConnection As New SqlClient.SqlConnection(Me._VesselsConnectionString)
            Dim VCommand As String = "SELECT * FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
            Dim VDatabaseCommand As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)
            VDatabaseCommand.Parameters.AddWithValue("@PON_ItemStamp", Me._ItemStamp)

            Try
                VDatabaseConnection.Open()
                Dim VDatabaseReader As SqlClient.SqlDataReader = VDatabaseCommand.ExecuteReader
                If VDatabaseReader.Read Then
                    VDatabaseReader.Close()

                    ' PON_ItemStamp is set to the same value the WHERE clause filters by, so the
                    ' stamp itself never changes. Every other stored column is overwritten from
                    ' the fields.
                    VCommand = "UPDATE POConsumables SET " &
                       "PON_ItemStamp=@PON_ItemStamp, " &
                       "PON_IsOrderReasonRequired=@PON_IsOrderReasonRequired, " &
                       "PON_IsOriginalConsumable=@PON_IsOriginalConsumable, " &
                       "PON_ConsumableNumber=@PON_ConsumableNumber, " &
                       "PON_ConsumableTitle=@PON_ConsumableTitle, " &
                       "PON_Remarks=@PON_Remarks, " &
                       "PON_UnitItemStamp=@PON_UnitItemStamp, " &
                       "PON_UnitPrice=@PON_UnitPrice, " &
                       "PON_UnitPriceCurrency=@PON_UnitPriceCurrency " &
                       "WHERE PON_ItemStamp=@PON_ItemStamp"
                    Dim VDatabaseCommand2 As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)

                    VDatabaseCommand2.Parameters.AddWithValue("@PON_ItemStamp", Me._ItemStamp)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_IsOrderReasonRequired", Me._IsOrderReasonRequired)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_IsOriginalConsumable", Me._IsOriginalConsumable)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_ConsumableNumber", Me._ConsumableNumber)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_ConsumableTitle", Me._ConsumableTitle)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_Remarks", Me._Remarks)

                    ' As in UpdateNew, the unit stamp written is looked up from UnitTitle in the
                    ' given language. A title in the other language therefore yields an empty unit
                    ' stamp.
                    GetUnitItemStamp(Language)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_UnitItemStamp", Me._UnitItemStamp)

                    VDatabaseCommand2.Parameters.AddWithValue("@PON_UnitPrice", Me._UnitPrice)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_UnitPriceCurrency", Me._UnitPriceCurrency)

                    ' Equals the number of rows carrying this stamp, so it is 1 only when the
                    ' stamp is unique.
                    Dim Updated As Integer = VDatabaseCommand2.ExecuteNonQuery
                    VDatabaseConnection.Close()

                    Return Updated
                End If
                VDatabaseConnection.Close()
                Return -2
            Catch ex As Exception
                VDatabaseConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Metoda modyfikujaca rekord w bazie POConsumables tylko Item Stamp Jednostki
    ''' </summary>
    ''' <returns>
    ''' 1 - modyfikacja rekordu powiodła się
    ''' -2 - brak rekordu o podanym ItemStamp
    ''' -4 - nie określono bazy danych
    ''' </returns>
    Public Function UpdateEditUnit(Optional ByVal IsToExport As Boolean = True, Optional ByVal SyncFileName As String = "", Optional ByVal VesselConnectionString As String = "") As Integer
        ' Writes only PON_UnitItemStamp, using _UnitItemStamp as it stands without looking it up
        ' from the title. Returns the updated row count, -2, -4, or 0 after a caught exception.
        If Me._VesselsConnectionString <> "" Then
            Dim VDatabaseConnection As New SqlClient.SqlConnection(Me._VesselsConnectionString)
            Dim VCommand As String = "SELECT * FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
            Dim VDatabaseCommand As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)
            VDatabaseCommand.Parameters.AddWithValue("@PON_ItemStamp", Me._ItemStamp)

            Try
                VDatabaseConnection.Open()
                Dim VDatabaseReader As SqlClient.SqlDataReader = VDatabaseCommand.ExecuteReader
                If VDatabaseReader.Read Then
                    VDatabaseReader.Close()

                    VCommand = "UPDATE POConsumables SET " &
                       "PON_UnitItemStamp=@PON_UnitItemStamp " &
                       "WHERE PON_ItemStamp=@PON_ItemStamp"
                    Dim VDatabaseCommand2 As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)

                    VDatabaseCommand2.Parameters.AddWithValue("@PON_ItemStamp", Me._ItemStamp)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_UnitItemStamp", Me._UnitItemStamp)

                    Dim Updated As Integer = VDatabaseCommand2.ExecuteNonQuery
                    VDatabaseConnection.Close()

                    Return Updated
                End If
                VDatabaseConnection.Close()
                Return -2
            Catch ex As Exception
                VDatabaseConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Metoda usuwająca rekord z bazy POConsumables
    ''' </summary>
    ''' <returns>
    ''' 1 - operacja usunięcia powiodła się
    ''' -3 - brak rekordu o podanym ItemStamp
    ''' -4 - nie określono bazy danych
    ''' </returns>
    Public Function UpdateDelete(Optional ByVal IsToExport As Boolean = True, Optional ByVal SyncFileName As String = "", Optional ByVal VesselConnectionString As String = "") As Integer
        ' Deletes every row with this stamp and returns how many were removed, -3 if none existed,
        ' -4 with no connection string, or 0 after a caught exception. The object's own fields,
        ' including IsNew, are not changed.
        If Me._VesselsConnectionString <> "" Then
            Dim VDatabaseConnection As New SqlClient.SqlConnection(Me._VesselsConnectionString)
            Dim VCommand As String = "SELECT * FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
            Dim VDatabaseCommand As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)
            VDatabaseCommand.Parameters.AddWithValue("@PON_ItemStamp", Me._ItemStamp)

            Try
                VDatabaseConnection.Open()
                Dim VDatabaseReader As SqlClient.SqlDataReader = VDatabaseCommand.ExecuteReader
                If VDatabaseReader.Read Then
                    VDatabaseReader.Close()

                    VCommand = "DELETE POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
                    Dim VDatabaseCommand2 As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)
                    VDatabaseCommand2.Parameters.AddWithValue("@PON_ItemStamp", Me._ItemStamp)

                    Dim Updated As Integer = VDatabaseCommand2.ExecuteNonQuery
                    VDatabaseConnection.Close()

                    Return Updated
                End If
                VDatabaseConnection.Close()
                Return -3
            Catch ex As Exception
                VDatabaseConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Metoda weryfikujaca jaki Numer materiału należy nadać obiektowi
    ''' </summary>
    ''' <param name="ConsumableGroupNumber">Numer grupy do jakiej przynależy materiał sprawdzane są podgrupy</param>
    Public Sub SetConsumableNumber(ConsumableGroupNumber As String)
        ' Picks the number after the highest one already used with this group's prefix, then sets
        ' the two flags according to whether a number resulted. Gaps are not reused: if the stored
        ' numbers with this prefix end in 01, 02 and 05, the next is built from 05 plus 1, even
        ' though 03 and 04 are free.
        If ConsumableGroupNumber <> "" Then
            If Me._VesselsConnectionString <> "" Then
                Dim AssignedNumbers As New SortedList(Of String, String) 'lista przypisanych numerow zapasow

                Dim VDatabaseConnection As New SqlClient.SqlConnection(Me.VesselsConnectionString)
                Dim VCommand As String = "SELECT PON_ConsumableNumber FROM POConsumables WHERE PON_ConsumableNumber LIKE @PON_ConsumableNumber ORDER BY PON_ConsumableNumber ASC"
                Dim VDatabaseCommand As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)
                ' The LIKE pattern matches every stored number that begins with the completed
                ' three-character group prefix.
                VDatabaseCommand.Parameters.AddWithValue("@PON_ConsumableNumber", modCom.NumCompleter(ConsumableGroupNumber, 3) + "%")

                Try
                    VDatabaseConnection.Open()
                    Dim VDatabaseReader As SqlClient.SqlDataReader = VDatabaseCommand.ExecuteReader
                    Do While VDatabaseReader.Read
                        If VDatabaseReader("PON_ConsumableNumber") IsNot DBNull.Value Then
                            ' Keyed by the full number, so the SortedList keeps the numbers in
                            ' ascending order. A duplicate number in the table makes Add throw,
                            ' and a number shorter than five characters makes Substring throw;
                            ' both end in the Catch with an empty number.
                            AssignedNumbers.Add(VDatabaseReader("PON_ConsumableNumber").ToString, VDatabaseReader("PON_ConsumableNumber").ToString.Substring(3, 2))
                        End If
                    Loop
                    VDatabaseReader.Close()
                    VDatabaseConnection.Close()

                    If AssignedNumbers.Count <> 0 Then
                        ' The last element holds the highest number. A suffix of "99" means the
                        ' group is full, so no number is assigned.
                        If AssignedNumbers.ElementAt(AssignedNumbers.Count - 1).Value <> "99" Then
                            ' The highest suffix is parsed and incremented ("05" gives 6), and
                            ' NumExtender turns the result into the two-character part appended to
                            ' the prefix.
                            Me._ConsumableNumber = modCom.NumCompleter(ConsumableGroupNumber, 3) & modCom.NumExtender((CInt(AssignedNumbers.ElementAt(AssignedNumbers.Count - 1).Value) + 1), 2)
                        Else
                            Me._ConsumableNumber = ""
                        End If
                    Else
                        ' No number exists yet with this prefix, so the sequence starts at 01.
                        Me._ConsumableNumber = modCom.NumCompleter(ConsumableGroupNumber, 3) & "01"
                    End If


                Catch ex As Exception
                    VDatabaseConnection.Close()
                    Me._ConsumableNumber = "" ' wystąpił błąd
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                Me._ConsumableNumber = "" 'nie podano bazy danych
            End If
        Else
            Me._ConsumableNumber = ""
        End If

        ' A record with an assigned number is marked original and needs no order reason. Without a
        ' number it is non-original and the reason is required.
        If Me._ConsumableNumber <> "" Then
            Me._IsOriginalConsumable = True
            Me._IsOrderReasonRequired = False
        Else
            Me._IsOriginalConsumable = False
            Me._IsOrderReasonRequired = True
        End If
    End Sub

    ''' <summary>
    ''' Metoda weryfikujaca jaki Numer materiału należy nadać obiektowi - rozpatrywane są numery podgrup nowo dodanych
    ''' </summary>
    Public Sub SetConsumableNumber()
        ' Differs from the overload above only in where the group comes from: the group number is
        ' looked up from _ConsumableGroupTitle, so that title must be set first. An unknown title
        ' or a failed lookup yields an empty number and the non-original flags.
        Dim ConsumableGroupNumber As String = funGetConsumableGroupByTitle()

        If ConsumableGroupNumber <> "" Then
            If Me._VesselsConnectionString <> "" Then
                Dim AssignedNumbers As New SortedList(Of String, String) 'lista przypisanych numerow urzadzen

                Dim VDatabaseConnection As New SqlClient.SqlConnection(Me.VesselsConnectionString)
                Dim VCommand As String = "SELECT PON_ConsumableNumber FROM POConsumables WHERE PON_ConsumableNumber LIKE @PON_ConsumableNumber ORDER BY PON_ConsumableNumber ASC"
                Dim VDatabaseCommand As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)
                VDatabaseCommand.Parameters.AddWithValue("@PON_ConsumableNumber", modCom.NumCompleter(ConsumableGroupNumber, 3) + "%")

                Try
                    VDatabaseConnection.Open()
                    Dim VDatabaseReader As SqlClient.SqlDataReader = VDatabaseCommand.ExecuteReader
                    Do While VDatabaseReader.Read
                        If VDatabaseReader("PON_ConsumableNumber") IsNot DBNull.Value Then
                            AssignedNumbers.Add(VDatabaseReader("PON_ConsumableNumber").ToString, VDatabaseReader("PON_ConsumableNumber").ToString.Substring(3, 2))
                        End If
                    Loop
                    VDatabaseReader.Close()
                    VDatabaseConnection.Close()

                    If AssignedNumbers.Count <> 0 Then
                        If AssignedNumbers.ElementAt(AssignedNumbers.Count - 1).Value <> "99" Then
                            Me._ConsumableNumber = modCom.NumCompleter(ConsumableGroupNumber, 3) & modCom.NumExtender((CInt(AssignedNumbers.ElementAt(AssignedNumbers.Count - 1).Value) + 1), 2)
                        Else
                            Me._ConsumableNumber = ""
                        End If
                    Else
                        Me._ConsumableNumber = modCom.NumCompleter(ConsumableGroupNumber, 3) & "01"
                    End If


                Catch ex As Exception
                    VDatabaseConnection.Close()
                    Me._ConsumableNumber = "" ' wystąpił błąd
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                Me._ConsumableNumber = "" 'nie podano bazy danych
            End If
        Else
            Me._ConsumableNumber = ""
        End If

        If Me._ConsumableNumber <> "" Then
            Me._IsOriginalConsumable = True
            Me._IsOrderReasonRequired = False
        Else
            Me._IsOriginalConsumable = False
            Me._IsOrderReasonRequired = True
        End If
    End Sub

    ''' <summary>
    ''' Metoda wyszukuje i podstawia ItemStamp jednostki na podstawie tytułu
    ''' </summary>
    ''' <param name="Language">Wybrany język</param>
    Public Sub GetUnitItemStamp(ByVal Language As String)
        ' Does nothing when _UnitTitle is empty, leaving the current unit stamp in place. Only
        ' "Polish" and "English" select a query. Any other language leaves the command text empty,
        ' so ExecuteReader throws, the message is shown and the stamp stays unchanged.
        If Me._UnitTitle <> "" Then
            If Me._VesselsConnectionString <> "" Then
                Dim VDatabaseConnection As New SqlClient.SqlConnection(Me._VesselsConnectionString)
                Dim VCommand As String = ""
                Select Case Language
                    Case Is = "Polish" : VCommand = "SELECT * FROM MAUnits WHERE MAU_UnitTitle=@MAU_UnitTitle"
                    Case Is = "English" : VCommand = "SELECT * FROM MAUnits WHERE MAU_UnitTitleEng=@MAU_UnitTitleEng"
                End Select
                Dim VDatabaseCommand As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)
                ' Both parameters are added, but only the one named in the selected query is
                ' referenced.
                VDatabaseCommand.Parameters.AddWithValue("@MAU_UnitTitle", Me._UnitTitle)
                VDatabaseCommand.Parameters.AddWithValue("@MAU_UnitTitleEng", Me._UnitTitle)

                Try
                    VDatabaseConnection.Open()
                    Dim VDatabaseReader As SqlClient.SqlDataReader = VDatabaseCommand.ExecuteReader
                    ' If several units share the same title, the first matching row is used.
                    If VDatabaseReader.Read Then
                        If VDatabaseReader("MAU_ItemStamp") Is DBNull.Value Then
                            Me._UnitItemStamp = ""
                        Else
                            Me._UnitItemStamp = VDatabaseReader("MAU_ItemStamp").ToString
                        End If

                        VDatabaseReader.Close()
                    Else
                        VDatabaseReader.Close()
                        VDatabaseConnection.Close()
                        Me._UnitItemStamp = ""
                    End If

                    VDatabaseConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                Me._UnitItemStamp = ""
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Metoda wyszukuje i podstawia pełne dane jednostki
    ''' </summary>
    ''' <param name="SystemLanguage">Wybrany język</param>
    Public Sub GetUnitTitleDescription(SystemLanguage As String)
        ' Fills the title and description from MAUnits when a unit stamp is set. A stamp with no
        ' matching unit, or an empty connection string, leaves the title and description as they
        ' were; only an empty stamp clears them.
        If Me._UnitItemStamp <> "" Then
            If Me._VesselsConnectionString <> "" Then
                Dim VDatabaseConnection As New SqlClient.SqlConnection(Me._VesselsConnectionString)
                Dim VCommand As String = "SELECT * FROM MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp"
                Dim VDatabaseCommand As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)
                VDatabaseCommand.Parameters.AddWithValue("@MAU_ItemStamp", Me._UnitItemStamp)
                Try
                    VDatabaseConnection.Open()
                    Dim VDatabaseReader As SqlClient.SqlDataReader = VDatabaseCommand.ExecuteReader
                    If VDatabaseReader.Read Then
                        ' For a language other than "Polish" or "English", the title is left
                        ' unchanged while the description below is still replaced.
                        Select Case SystemLanguage
                            Case Is = "Polish" : Me._UnitTitle = VDatabaseReader("MAU_UnitTitle").ToString
                            Case Is = "English" : Me._UnitTitle = VDatabaseReader("MAU_UnitTitleEng").ToString
                        End Select

                        ' The description comes from a single column and does not depend on the
                        ' language.
                        Me._UnitDescription = VDatabaseReader("MAU_UnitDescription").ToString
                        VDatabaseReader.Close()
                    Else
                        VDatabaseReader.Close()
                        VDatabaseConnection.Close()
                    End If
                    VDatabaseConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            Me._UnitTitle = ""
            Me._UnitDescription = ""
        End If
    End Sub

    ''' <summary>
    ''' Metoda ustawiajaca Numer i Tytuł grupy do jakiej przynależy materiał
    ''' </summary>
    Public Sub GetConsumableGroupNumberTitle()
        ' Requires _ConsumableNumber to be empty or at least three characters long. The Substring
        ' call builds the parameter before the Try block, so a shorter number throws to the
        ' caller.
        If Me._ConsumableNumber <> "" Then
            If Me._VesselsConnectionString <> "" Then
                Dim VDatabaseConnection As New SqlClient.SqlConnection(Me._VesselsConnectionString)
                Dim VCommand As String = "SELECT * FROM POConsumablesGroups WHERE POG_GroupNumber=@POG_GroupNumber"
                Dim VDatabaseCommand As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)
                ' The group key is the first three characters with trailing zeros removed: "12005"
                ' gives "120" and then "12", and "10007" gives "1". A prefix of "000" gives an
                ' empty key.
                VDatabaseCommand.Parameters.AddWithValue("@POG_GroupNumber", Me._ConsumableNumber.Substring(0, 3).TrimEnd("0"c))

                Try
                    VDatabaseConnection.Open()
                    Dim VDatabaseReader As SqlClient.SqlDataReader = VDatabaseCommand.ExecuteReader
                    ' When no group matches, the group fields keep their previous values.
                    If VDatabaseReader.Read Then
                        If VDatabaseReader("POG_GroupTitle") Is DBNull.Value Then
                            Me._ConsumableGroupTitle = ""
                        Else
                            Me._ConsumableGroupTitle = VDatabaseReader("POG_GroupTitle").ToString
                        End If

                        If VDatabaseReader("POG_GroupNumber") Is DBNull.Value Then
                            Me._ConsumableGroupNumber = ""
                        Else
                            Me._ConsumableGroupNumber = VDatabaseReader("POG_GroupNumber").ToString
                        End If
                        VDatabaseReader.Close()
                    Else
                        VDatabaseReader.Close()
                        VDatabaseConnection.Close()
                    End If
                    VDatabaseConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            Me._ConsumableGroupNumber = ""
            Me._ConsumableGroupTitle = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns the group number whose title equals _ConsumableGroupTitle, or "" when the title is
    ''' empty, no group matches or the query fails. With an empty connection string it reaches the
    ''' end without a Return and yields Nothing. VB string comparison treats Nothing as equal to "",
    ''' so SetConsumableNumber still takes its empty branch.
    ''' </summary>
    Private Function funGetConsumableGroupByTitle() As String
        If Me._ConsumableGroupTitle <> "" Then
            If Me._VesselsConnectionString <> "" Then
                Dim VDatabaseConnection As New SqlClient.SqlConnection(Me._VesselsConnectionString)
                Dim VCommand As String = "SELECT * FROM POConsumablesGroups WHERE POG_GroupTitle=@POG_GroupTitle"
                Dim VDatabaseCommand As New SqlClient.SqlCommand(VCommand, VDatabaseConnection)
                VDatabaseCommand.Parameters.AddWithValue("@POG_GroupTitle", Me._ConsumableGroupTitle)

                Try
                    VDatabaseConnection.Open()
                    Dim VDatabaseReader As SqlClient.SqlDataReader = VDatabaseCommand.ExecuteReader
                    Dim VConsumableGroupNumber As String = ""
                    If VDatabaseReader.Read Then
                        If VDatabaseReader("POG_GroupNumber") Is DBNull.Value Then
                            VConsumableGroupNumber = ""
                        Else
                            VConsumableGroupNumber = VDatabaseReader("POG_GroupNumber").ToString
                        End If
                        VDatabaseReader.Close()
                    Else
                        VDatabaseReader.Close()
                        VDatabaseConnection.Close()
                        VConsumableGroupNumber = ""
                    End If
                    VDatabaseConnection.Close()

                    Return VConsumableGroupNumber
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return ""
                End Try
            End If
        Else
            Return ""
        End If
    End Function

#Region " IDisposable Support "

    Private disposedValue As Boolean = False   ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The class holds no resources of its own, since each method opens and closes its own
        ' connection. Dispose only records that it has been called.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this object; the class declares
        ' none.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
