' Loads, creates and saves one row of the MAComponents table, and records the outcome of each save
' in an export log entry. A caller builds the object with one of the two constructors. These fill
' every field from defaults or from the row whose MAC_ItemStamp matches. The caller then changes
' properties and calls UpdateNew, UpdateEdit, UpdateDelete or UpdateUnDelete with the name of the
' sync file being applied. Each of these first checks whether the row exists and writes only when
' that check suits the operation. Each outcome is passed to the shared clsExportLogger, and the
' method returns a row count or a negative code.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Holds one component record as flat properties, together with the connection string and logger
''' used to persist it. No connection stays open between calls: each method opens and closes its
''' own.
''' </summary>
Public Class _clsExMAComponent
    Implements IDisposable
    ''' <summary>
    ''' Auto-implemented properties. The constructors write their underscore-prefixed backing fields
    ''' directly, so loading goes through no setter.
    ''' </summary>
    Public Property ExportLoggerItemStamp() As String
    Public Property ItemStamp() As String
    Public Property IsDeleted() As Boolean
    Public Property IsLocked() As Boolean
    Public Property IsPart() As Boolean
    Public Property IsRunHours() As Boolean
    Public Property IsExpiryDate() As Boolean
    Public Property IsCriticalEquipment() As Boolean
    Public Property IsUsed() As Boolean
    Public Property IsReportRequired() As Boolean

    Public Property ComponentNumber() As String
    Public Property ComponentTreeNumber() As String
    Public Property ComponentNumberOwner() As String
    Public Property ComponentTitleUni() As String
    Public Property ComponentTitleEng() As String
    Public Property DeviceTitle() As String
    Public Property Remarks() As String
    Public Property OwnerCodeNumber() As String
    Public Property CodeNumber() As String
    Public Property RunHours() As Integer
    Public Property Notes() As String
    Public Property UnitItemStamp() As String
    Public Property LocationItemStamp() As String
    Public Property MinInStock() As Integer
    Public Property MaxInStock() As Integer
    Public Property InStock() As Integer
    Public Property ExpiryDate() As Date
    Public Property CatalogNumber() As String
    Public Property CatalogPrice() As Single
    Public Property CatalogPartDetails() As String
    Public Property ManufacturerItemStamp() As String
    Public Property DrawingItemStamp() As String
    Public Property Replaced() As String
    Public Property ComponentType() As String
    ''' <summary>
    ''' An empty value makes the loading constructor skip its query and makes each Update method
    ''' return -4 without touching the database.
    ''' </summary>
    Public Property ConnectionString() As String
    ''' <summary>
    ''' Created in both constructors from the same stamp and connection string. Each Update method
    ''' sets its Synchronized, SyncError and SyncFileName members and calls UpdateEditEntry(False)
    ''' once per call.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Builds a brand-new component. A fresh GUID becomes its ItemStamp, so no row matches it until
    ''' UpdateNew inserts one, and UpdateEdit would return -2 for it. Every other field gets the
    ''' same defaults that the other constructor uses for its empty-stamp and not-found cases.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
        ' The logger is created first, so it exists even though this constructor never touches the
        ' database.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' The GUID is stored in its hyphenated 36-character text form, which is the value matched
        ' against MAC_ItemStamp by every query in this class.
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString

        _IsDeleted = False
        _IsLocked = False
        _IsPart = False
        _IsRunHours = False
        _IsExpiryDate = False
        _IsCriticalEquipment = False
        _IsUsed = False
        _IsReportRequired = False

        ' Strings start empty rather than Nothing, so every field has a value when it is later
        ' passed to AddWithValue.
        _ComponentNumber = ""
        _ComponentTreeNumber = ""
        _ComponentNumberOwner = ""
        _CodeNumber = ""
        _ComponentTitleUni = ""
        _ComponentTitleEng = ""
        _DeviceTitle = ""
        ' The default remarks are an RTF document in Times New Roman with a black-and-blue colour
        ' table. It has empty labelled lines for manufacturer, model, serial number, year of
        ' production, spare parts supplier and additional details, then a blank paragraph. The
        ' same literal appears four times in this class, so changing the template means changing
        ' all four.
        _Remarks = "{\rtf1\deff0{\fonttbl{\f0 Times New Roman;}}" +
                "{\colortbl\red0\green0\blue0 ;\red0\green0\blue255 ;}" +
                "{\*\listoverridetable}{\stylesheet " +
                "{\ql\cf0 Normal;}" +
                "{\*\cs1\cf0 Default Paragraph Font;}" +
                "{\*\cs2\sbasedon1\cf0 Line Number;}" +
                "{\*\cs3\ul\cf1 Hyperlink;}}\splytwnine\htmautsp\sectd\pard\plain\ql" +
                "{\cf0 Manufacturer: }\par" +
                "\pard\plain\ql" +
                "{\cf0 Model: }\par" +
                "\pard\plain\ql" +
                "{\cf0 Serial no: }\par" +
                "\pard\plain\ql" +
                "{\cf0 Year of production: }\par" +
                "\pard\plain\ql" +
                "{\cf0 Spare parts supplier: }\par" +
                "\pard\plain\ql" +
                "{\cf0 Additional details: }\par" +
                "\pard\plain\ql" +
                "\par" +
                "}"
        _OwnerCodeNumber = ""
        _RunHours = 0
        _Notes = ""
        _UnitItemStamp = ""
        _LocationItemStamp = ""
        ' Both stock limits start at 0, so a new component has no minimum or maximum set.
        _MinInStock = 0
        _MaxInStock = 0
        _InStock = 0
        ' Today's date stands in for a missing expiry, so this default depends on the day the
        ' object is built.
        _ExpiryDate = Date.Today
        _CatalogNumber = ""
        _CatalogPrice = 0.0
        _CatalogPartDetails = ""
        _ManufacturerItemStamp = ""
        _DrawingItemStamp = ""
        _Replaced = ""
        _ComponentType = ""

    End Sub

    ''' <summary>
    ''' Loads a component by stamp or falls back to defaults. An empty ItemStamp behaves like the
    ''' first constructor, with a new GUID. A stamp with a matching row copies every column, mapping
    ''' DBNull to the usual defaults. A stamp with no row keeps the given stamp and applies
    ''' defaults. Errors are shown in a message box and not rethrown, so the caller always receives
    ''' an object.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)
        ' Built before the stamp test, so the logger exists on all three paths below.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' With an empty connection string no query runs. Only the stamp, the logger stamp and
            ' the connection string are assigned, and the other fields keep their type defaults.
            If _ConnectionString <> "" Then
                ' The row is read by column name below, so the table's column order does not
                ' matter here, unlike the INSERT in UpdateNew.
                Dim cn As New SqlConnection(_ConnectionString)
                Dim cmd As New SqlCommand("SELECT * FROM MAComponents WHERE " &
                                              "MAC_ItemStamp=@MAC_ItemStamp",
                                              cn)
                cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                Try
                    cn.Open()
                    Dim reader As SqlDataReader
                    reader = cmd.ExecuteReader
                    ' Only the first row returned is read.
                    If reader.Read Then
                        ' Each column is tested for DBNull first, because assigning DBNull.Value
                        ' to a Boolean, Integer, Single or Date throws. Non-null values come back
                        ' as Object and are converted implicitly to the field's type.
                        If reader("MAC_IsDeleted") Is DBNull.Value Then _
                                _IsDeleted = False Else _IsDeleted = reader("MAC_IsDeleted")
                        If reader("MAC_IsLocked") Is DBNull.Value Then _
                                _IsLocked = False Else _IsLocked = reader("MAC_IsLocked")
                        If reader("MAC_IsPart") Is DBNull.Value Then _
                                _IsPart = False Else _IsPart = reader("MAC_IsPart")
                        If reader("MAC_IsRunHours") Is DBNull.Value Then _
                                _IsRunHours = False Else _IsRunHours = reader("MAC_IsRunHours")
                        If reader("MAC_IsExpiryDate") Is DBNull.Value Then _
                                _IsExpiryDate = False Else _IsExpiryDate = reader("MAC_IsExpiryDate")
                        If reader("MAC_IsCriticalEquipment") Is DBNull.Value Then _
                                _IsCriticalEquipment = False Else _IsCriticalEquipment = reader("MAC_IsCriticalEquipment")
                        If reader("MAC_IsUsed") Is DBNull.Value Then _
                                _IsUsed = False Else _IsUsed = reader("MAC_IsUsed")
                        If reader("MAC_IsReportRequired") Is DBNull.Value Then _
                                _IsReportRequired = False Else _IsReportRequired = reader("MAC_IsReportRequired")

                        ' String fields go through ToString, so a non-text column value arrives as
                        ' its text form.
                        If reader("MAC_ComponentNumber") Is DBNull.Value Then _
                                _ComponentNumber = "" Else _ComponentNumber = reader("MAC_ComponentNumber").ToString
                        If reader("MAC_ComponentNumberOwner") Is DBNull.Value Then _
                                _ComponentNumberOwner = "" Else _ComponentNumberOwner = reader("MAC_ComponentNumberOwner").ToString
                        If reader("MAC_ComponentTreeNumber") Is DBNull.Value Then _
                                _ComponentTreeNumber = "" Else _ComponentTreeNumber = reader("MAC_ComponentTreeNumber").ToString
                        If reader("MAC_ComponentTitleUni") Is DBNull.Value Then _
                                _ComponentTitleUni = "" Else _ComponentTitleUni = reader("MAC_ComponentTitleUni").ToString
                        If reader("MAC_ComponentTitleEng") Is DBNull.Value Then _
                                _ComponentTitleEng = "" Else _ComponentTitleEng = reader("MAC_ComponentTitleEng").ToString
                        If reader("MAC_DeviceTitle") Is DBNull.Value Then _
                                _DeviceTitle = "" Else _DeviceTitle = reader("MAC_DeviceTitle").ToString
                        ' A null MAC_Remarks gets the same labelled RTF template as a new
                        ' component. A stored empty string is kept as it is.
                        If reader("MAC_Remarks") Is DBNull.Value Then _
                            _Remarks = "{\rtf1\deff0{\fonttbl{\f0 Times New Roman;}}" +
                                "{\colortbl\red0\green0\blue0 ;\red0\green0\blue255 ;}" +
                                "{\*\listoverridetable}{\stylesheet " +
                                "{\ql\cf0 Normal;}" +
                                "{\*\cs1\cf0 Default Paragraph Font;}" +
                                "{\*\cs2\sbasedon1\cf0 Line Number;}" +
                                "{\*\cs3\ul\cf1 Hyperlink;}}\splytwnine\htmautsp\sectd\pard\plain\ql" +
                                "{\cf0 Manufacturer: }\par" +
                                "\pard\plain\ql" +
                                "{\cf0 Model: }\par" +
                                "\pard\plain\ql" +
                                "{\cf0 Serial no: }\par" +
                                "\pard\plain\ql" +
                                "{\cf0 Year of production: }\par" +
                                "\pard\plain\ql" +
                                "{\cf0 Spare parts supplier: }\par" +
                                "\pard\plain\ql" +
                                "{\cf0 Additional details: }\par" +
                                "\pard\plain\ql" +
                                "\par" +
                                "}" Else _Remarks = reader("MAC_Remarks").ToString
                        If reader("MAC_OwnerCodeNumber") Is DBNull.Value Then _
                                _OwnerCodeNumber = "" Else _OwnerCodeNumber = reader("MAC_OwnerCodeNumber").ToString
                        If reader("MAC_CodeNumber") Is DBNull.Value Then _
                                _CodeNumber = "" Else _CodeNumber = reader("MAC_CodeNumber").ToString
                        ' A null run-hours value becomes 0. After loading, that cannot be told
                        ' apart from a stored zero, and UpdateEdit writes it back as 0.
                        If reader("MAC_RunHours") Is DBNull.Value Then _
                                _RunHours = 0 Else _RunHours = reader("MAC_RunHours")
                        If reader("MAC_Notes") Is DBNull.Value Then _
                                _Notes = "" Else _Notes = reader("MAC_Notes").ToString
                        If reader("MAC_UnitItemStamp") Is DBNull.Value Then _
                                _UnitItemStamp = "" Else _UnitItemStamp = reader("MAC_UnitItemStamp").ToString
                        If reader("MAC_LocationItemStamp") Is DBNull.Value Then _
                                _LocationItemStamp = "" Else _LocationItemStamp = reader("MAC_LocationItemStamp").ToString
                        If reader("MAC_MinInStock") Is DBNull.Value Then _
                                _MinInStock = 0 Else _MinInStock = reader("MAC_MinInStock")
                        If reader("MAC_MaxInStock") Is DBNull.Value Then _
                                _MaxInStock = 0 Else _MaxInStock = reader("MAC_MaxInStock")
                        If reader("MAC_InStock") Is DBNull.Value Then _
                                _InStock = 0 Else _InStock = reader("MAC_InStock")
                        ' A null expiry becomes today's date, so a later UpdateEdit stores that
                        ' date in place of the null.
                        If reader("MAC_ExpiryDate") Is DBNull.Value Then _
                                _ExpiryDate = Date.Today Else _ExpiryDate = reader("MAC_ExpiryDate")
                        If reader("MAC_CatalogNumber") Is DBNull.Value Then _
                                _CatalogNumber = "" Else _CatalogNumber = reader("MAC_CatalogNumber").ToString
                        ' The price is converted to Single and carries single precision from here
                        ' on, including when it is written back.
                        If reader("MAC_CatalogPrice") Is DBNull.Value Then _
                                _CatalogPrice = 0.0 Else _CatalogPrice = reader("MAC_CatalogPrice")
                        If reader("MAC_CatalogPartDetails") Is DBNull.Value Then _
                                _CatalogPartDetails = "" Else _CatalogPartDetails = reader("MAC_CatalogPartDetails").ToString
                        If reader("MAC_ManufacturerItemStamp") Is DBNull.Value Then _
                                _ManufacturerItemStamp = "" Else _ManufacturerItemStamp = reader("MAC_ManufacturerItemStamp").ToString
                        If reader("MAC_DrawingItemStamp") Is DBNull.Value Then _
                                _DrawingItemStamp = "" Else _DrawingItemStamp = reader("MAC_DrawingItemStamp").ToString
                        If reader("MAC_Replaced") Is DBNull.Value Then _
                                _Replaced = "" Else _Replaced = reader("MAC_Replaced").ToString
                        If reader("MAC_ComponentType") Is DBNull.Value Then _
                            _ComponentType = "" Else _ComponentType = reader("MAC_ComponentType").ToString
                    Else
                        ' No row matches this stamp. The given stamp is kept rather than replaced
                        ' by a GUID, and defaults are applied, so UpdateNew can insert a row under
                        ' exactly that stamp.
                        _ConnectionString = VesselConnectionString

                        _IsDeleted = False
                        _IsLocked = False
                        _IsPart = False
                        _IsRunHours = False
                        _IsExpiryDate = False
                        _IsCriticalEquipment = False
                        _IsUsed = False
                        _IsReportRequired = False

                        _ComponentNumber = ""
                        _ComponentTreeNumber = ""
                        _ComponentNumberOwner = ""
                        _CodeNumber = ""
                        _ComponentTitleUni = ""
                        _ComponentTitleEng = ""
                        _DeviceTitle = ""
                        _Remarks = "{\rtf1\deff0{\fonttbl{\f0 Times New Roman;}}" +
                                "{\colortbl\red0\green0\blue0 ;\red0\green0\blue255 ;}" +
                                "{\*\listoverridetable}{\stylesheet " +
                                "{\ql\cf0 Normal;}" +
                                "{\*\cs1\cf0 Default Paragraph Font;}" +
                                "{\*\cs2\sbasedon1\cf0 Line Number;}" +
                                "{\*\cs3\ul\cf1 Hyperlink;}}\splytwnine\htmautsp\sectd\pard\plain\ql" +
                                "{\cf0 Manufacturer: }\par" +
                                "\pard\plain\ql" +
                                "{\cf0 Model: }\par" +
                                "\pard\plain\ql" +
                                "{\cf0 Serial no: }\par" +
                                "\pard\plain\ql" +
                                "{\cf0 Year of production: }\par" +
                                "\pard\plain\ql" +
                                "{\cf0 Spare parts supplier: }\par" +
                                "\pard\plain\ql" +
                                "{\cf0 Additional details: }\par" +
                                "\pard\plain\ql" +
                                "\par" +
                                "}"
                        _OwnerCodeNumber = ""
                        _RunHours = 0
                        _Notes = ""
                        _UnitItemStamp = ""
                        _LocationItemStamp = ""
                        _MinInStock = 0
                        _MaxInStock = 0
                        _InStock = 0
                        _ExpiryDate = Date.Today
                        _CatalogNumber = ""
                        _CatalogPrice = 0.0
                        _CatalogPartDetails = ""
                        _ManufacturerItemStamp = ""
                        _DrawingItemStamp = ""
                        _Replaced = ""
                        _ComponentType = ""
                    End If
                    ' Both are closed once the fields are filled. From here the object holds
                    ' copies of the values and needs no open connection.
                    reader.Close()
                    cn.Close()
                Catch ex As Exception
                    ' Any failure, whether in opening, querying or converting a column, is shown
                    ' to the user and swallowed. Fields assigned before the failing column keep
                    ' their loaded values, and later ones keep their type defaults.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExMAComponent_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    cn.Close()
                End Try
            End If
        Else
            ' Empty stamp: the same result as the first constructor, with a new GUID and all
            ' defaults, so an empty string never refers to an existing row.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString

            _IsDeleted = False
            _IsLocked = False
            _IsPart = False
            _IsRunHours = False
            _IsExpiryDate = False
            _IsCriticalEquipment = False
            _IsUsed = False
            _IsReportRequired = False

            _ComponentNumber = ""
            _ComponentTreeNumber = ""
            _ComponentNumberOwner = ""
            _CodeNumber = ""
            _ComponentTitleUni = ""
            _ComponentTitleEng = ""
            _DeviceTitle = ""
            _Remarks = "{\rtf1\deff0{\fonttbl{\f0 Times New Roman;}}" +
                    "{\colortbl\red0\green0\blue0 ;\red0\green0\blue255 ;}" +
                    "{\*\listoverridetable}{\stylesheet " +
                    "{\ql\cf0 Normal;}" +
                    "{\*\cs1\cf0 Default Paragraph Font;}" +
                    "{\*\cs2\sbasedon1\cf0 Line Number;}" +
                    "{\*\cs3\ul\cf1 Hyperlink;}}\splytwnine\htmautsp\sectd\pard\plain\ql" +
                    "{\cf0 Manufacturer: }\par" +
                    "\pard\plain\ql" +
                    "{\cf0 Model: }\par" +
                    "\pard\plain\ql" +
                    "{\cf0 Serial no: }\par" +
                    "\pard\plain\ql" +
                    "{\cf0 Year of production: }\par" +
                    "\pard\plain\ql" +
                    "{\cf0 Spare parts supplier: }\par" +
                    "\pard\plain\ql" +
                    "{\cf0 Additional details: }\par" +
                    "\pard\plain\ql" +
                    "\par" +
                    "}"
            _OwnerCodeNumber = ""
            _RunHours = 0
            _Notes = ""
            _UnitItemStamp = ""
            _LocationItemStamp = ""
            _MinInStock = 0
            _MaxInStock = 0
            _InStock = 0
            _ExpiryDate = Date.Today
            _CatalogNumber = ""
            _CatalogPrice = 0.0
            _CatalogPartDetails = ""
            _ManufacturerItemStamp = ""
            _DrawingItemStamp = ""
            _Replaced = ""
            _ComponentType = ""

        End If
    End Sub
    ''' <summary>
    ''' Inserts this component as a new row. It returns the ExecuteNonQuery count (1 for the
    ''' single-row insert). It returns -1 if a row with this stamp already exists, -4 without a
    ''' connection string, and 0 after an exception. For example, calling it twice on the same
    ''' object returns 1 and then -1, and the second call logs Synchronized "Err" with SyncError -1.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim cn As New SqlConnection(_ConnectionString)
            Dim cmd As New SqlCommand("SELECT * FROM MAComponents WHERE " &
                                          "MAC_ItemStamp=@MAC_ItemStamp",
                                          cn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
            Try
                cn.Open()
                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader
                ' The reader is closed before the next command runs, because an ADO.NET connection
                ' allows only one open reader at a time unless multiple active result sets are
                ' enabled.
                If reader.Read = False Then
                    reader.Close()

                    ' VALUES has no column list, so the 33 parameters are matched to the table's
                    ' columns by position. Their number and order must follow the column layout of
                    ' MAComponents. Note that ComponentNumberOwner comes before
                    ' ComponentTreeNumber here, unlike the property order above.
                    cmd = New SqlCommand("INSERT INTO MAComponents VALUES (" &
                            "@MAC_ItemStamp, " &
                            "@MAC_IsDeleted, " &
                            "@MAC_IsLocked, " &
                            "@MAC_IsPart, " &
                            "@MAC_IsRunHours, " &
                            "@MAC_IsExpiryDate, " &
                            "@MAC_IsCriticalEquipment, " &
                            "@MAC_IsUsed, " &
                            "@MAC_IsReportRequired, " &
                            "@MAC_ComponentNumber, " &
                            "@MAC_ComponentNumberOwner, " &
                            "@MAC_ComponentTreeNumber, " &
                            "@MAC_ComponentTitleUni, " &
                            "@MAC_ComponentTitleEng, " &
                            "@MAC_DeviceTitle, " &
                            "@MAC_Remarks, " &
                            "@MAC_OwnerCodeNumber, " &
                            "@MAC_CodeNumber, " &
                            "@MAC_RunHours, " &
                            "@MAC_Notes, " &
                            "@MAC_UnitItemStamp, " &
                            "@MAC_LocationItemStamp, " &
                            "@MAC_MinInStock, " &
                            "@MAC_MaxInStock, " &
                            "@MAC_InStock, " &
                            "@MAC_ExpiryDate, " &
                            "@MAC_CatalogNumber, " &
                            "@MAC_CatalogPrice, " &
                            "@MAC_CatalogPartDetails, " &
                            "@MAC_ManufacturerItemStamp, " &
                            "@MAC_DrawingItemStamp, " &
                            "@MAC_Replaced, " &
                            "@MAC_ComponentType)",
                     cn)
                    ' AddWithValue infers each SQL type from the .NET value: Boolean to bit,
                    ' Integer to int, Single to real, Date to datetime and String to nvarchar.
                    ' IsDeleted is written as it stands, so a new row starts deleted if that flag
                    ' was set.
                    cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_IsDeleted", _IsDeleted)
                    cmd.Parameters.AddWithValue("@MAC_IsLocked", _IsLocked)
                    cmd.Parameters.AddWithValue("@MAC_IsPart", _IsPart)
                    cmd.Parameters.AddWithValue("@MAC_IsRunHours", _IsRunHours)
                    cmd.Parameters.AddWithValue("@MAC_IsExpiryDate", _IsExpiryDate)
                    cmd.Parameters.AddWithValue("@MAC_IsCriticalEquipment", _IsCriticalEquipment)
                    cmd.Parameters.AddWithValue("@MAC_IsUsed", _IsUsed)
                    cmd.Parameters.AddWithValue("@MAC_IsReportRequired", _IsReportRequired)

                    cmd.Parameters.AddWithValue("@MAC_ComponentNumber", _ComponentNumber)
                    cmd.Parameters.AddWithValue("@MAC_ComponentNumberOwner", _ComponentNumberOwner)
                    cmd.Parameters.AddWithValue("@MAC_ComponentTreeNumber", _ComponentTreeNumber)
                    cmd.Parameters.AddWithValue("@MAC_ComponentTitleUni", _ComponentTitleUni)
                    cmd.Parameters.AddWithValue("@MAC_ComponentTitleEng", _ComponentTitleEng)
                    cmd.Parameters.AddWithValue("@MAC_DeviceTitle", _DeviceTitle)
                    cmd.Parameters.AddWithValue("@MAC_Remarks", _Remarks)
                    cmd.Parameters.AddWithValue("@MAC_OwnerCodeNumber", _OwnerCodeNumber)
                    cmd.Parameters.AddWithValue("@MAC_CodeNumber", _CodeNumber)
                    cmd.Parameters.AddWithValue("@MAC_RunHours", _RunHours)
                    cmd.Parameters.AddWithValue("@MAC_Notes", _Notes)
                    cmd.Parameters.AddWithValue("@MAC_UnitItemStamp", _UnitItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_LocationItemStamp", _LocationItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_MinInStock", _MinInStock)
                    cmd.Parameters.AddWithValue("@MAC_MaxInStock", _MaxInStock)
                    cmd.Parameters.AddWithValue("@MAC_InStock", _InStock)
                    cmd.Parameters.AddWithValue("@MAC_ExpiryDate", _ExpiryDate)
                    cmd.Parameters.AddWithValue("@MAC_CatalogNumber", _CatalogNumber)
                    cmd.Parameters.AddWithValue("@MAC_CatalogPrice", _CatalogPrice)
                    cmd.Parameters.AddWithValue("@MAC_CatalogPartDetails", _CatalogPartDetails)
                    cmd.Parameters.AddWithValue("@MAC_ManufacturerItemStamp", _ManufacturerItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_DrawingItemStamp", _DrawingItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_Replaced", _Replaced)
                    cmd.Parameters.AddWithValue("@MAC_ComponentType", _ComponentType)

                    ' The rows-affected count for this single insert, normally 1.
                    Dim Result As Integer = cmd.ExecuteNonQuery
                    cn.Close()

                    ' The logger calls are inside the Try, so a failure in UpdateEditEntry on this
                    ' path also ends in the Catch below.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return Result
                Else
                    reader.Close()
                    cn.Close()

                    ' An existing row is an error here, not a reason to update. Overwriting an
                    ' existing row is done only by UpdateEdit.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -1
                End If
            Catch ex As Exception
                ' On an exception the message box is shown, the connection is closed and the
                ' attempt is logged as an error, then execution falls out of the Try. The
                ' function then returns 0, the Integer default.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMAComponent_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cn.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try

        Else
            ' -4 marks a missing connection string in all four Update methods. No connection is
            ' opened on this path.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites an existing row with every field of this object except the deleted flag. It
    ''' returns the rows-affected count, -2 if no row has this stamp, -4 without a connection
    ''' string, and 0 after an exception. Fields the caller never changed are still written back as
    ''' loaded, including any defaults the constructor put in place of nulls.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim cn As New SqlConnection(_ConnectionString)
            Dim cmd As New SqlCommand("SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp",
                                      cn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
            Try
                cn.Open()
                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader
                If reader.Read Then
                    reader.Close()

                    ' MAC_IsDeleted is absent from the SET list, so an edit never changes the
                    ' deleted state. In this class that column is written only by UpdateNew,
                    ' UpdateDelete and UpdateUnDelete. MAC_ItemStamp is set to the same value it
                    ' is matched on, so the key does not change.
                    cmd = New SqlCommand("UPDATE MAComponents SET " &
                            "MAC_ItemStamp=@MAC_ItemStamp, " &
                            "MAC_IsLocked=@MAC_IsLocked, " &
                            "MAC_IsPart=@MAC_IsPart, " &
                            "MAC_IsRunHours=@MAC_IsRunHours, " &
                            "MAC_IsExpiryDate=@MAC_IsExpiryDate, " &
                            "MAC_IsCriticalEquipment=@MAC_IsCriticalEquipment, " &
                            "MAC_IsUsed=@MAC_IsUsed, " &
                            "MAC_IsReportRequired=@MAC_IsReportRequired, " &
                            "MAC_ComponentNumber=@MAC_ComponentNumber, " &
                            "MAC_ComponentNumberOwner=@MAC_ComponentNumberOwner, " &
                            "MAC_ComponentTreeNumber=@MAC_ComponentTreeNumber, " &
                            "MAC_ComponentTitleUni=@MAC_ComponentTitleUni, " &
                            "MAC_ComponentTitleEng=@MAC_ComponentTitleEng, " &
                            "MAC_DeviceTitle=@MAC_DeviceTitle, " &
                            "MAC_Remarks=@MAC_Remarks, " &
                            "MAC_OwnerCodeNumber=@MAC_OwnerCodeNumber, " &
                            "MAC_CodeNumber=@MAC_CodeNumber," &
                            "MAC_RunHours=@MAC_RunHours, " &
                            "MAC_Notes=@MAC_Notes, " &
                            "MAC_UnitItemStamp=@MAC_UnitItemStamp, " &
                            "MAC_LocationItemStamp=@MAC_LocationItemStamp, " &
                            "MAC_MinInStock=@MAC_MinInStock, " &
                            "MAC_MaxInStock=@MAC_MaxInStock, " &
                            "MAC_InStock=@MAC_InStock, " &
                            "MAC_ExpiryDate=@MAC_ExpiryDate, " &
                            "MAC_CatalogNumber=@MAC_CatalogNumber, " &
                            "MAC_CatalogPrice=@MAC_CatalogPrice, " &
                            "MAC_CatalogPartDetails=@MAC_CatalogPartDetails, " &
                            "MAC_ManufacturerItemStamp=@MAC_ManufacturerItemStamp, " &
                            "MAC_DrawingItemStamp=@MAC_DrawingItemStamp, " &
                            "MAC_Replaced=@MAC_Replaced, " &
                            "MAC_ComponentType=@MAC_ComponentType " &
                            "WHERE MAC_ItemStamp=@MAC_ItemStamp",
                     cn)
                    ' The parameters are named, so unlike the INSERT their order here does not
                    ' matter. @MAC_ItemStamp serves both the SET and the WHERE clause.
                    cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_IsLocked", _IsLocked)
                    cmd.Parameters.AddWithValue("@MAC_IsPart", _IsPart)
                    cmd.Parameters.AddWithValue("@MAC_IsRunHours", _IsRunHours)
                    cmd.Parameters.AddWithValue("@MAC_IsExpiryDate", _IsExpiryDate)
                    cmd.Parameters.AddWithValue("@MAC_IsCriticalEquipment", _IsCriticalEquipment)
                    cmd.Parameters.AddWithValue("@MAC_IsUsed", _IsUsed)
                    cmd.Parameters.AddWithValue("@MAC_IsReportRequired", _IsReportRequired)
                    cmd.Parameters.AddWithValue("@MAC_ComponentNumber", _ComponentNumber)
                    cmd.Parameters.AddWithValue("@MAC_ComponentNumberOwner", _ComponentNumberOwner)
                    cmd.Parameters.AddWithValue("@MAC_ComponentTreeNumber", _ComponentTreeNumber)
                    cmd.Parameters.AddWithValue("@MAC_ComponentTitleUni", _ComponentTitleUni)
                    cmd.Parameters.AddWithValue("@MAC_ComponentTitleEng", _ComponentTitleEng)
                    cmd.Parameters.AddWithValue("@MAC_DeviceTitle", _DeviceTitle)
                    cmd.Parameters.AddWithValue("@MAC_Remarks", _Remarks)
                    cmd.Parameters.AddWithValue("@MAC_OwnerCodeNumber", _OwnerCodeNumber)
                    cmd.Parameters.AddWithValue("@MAC_CodeNumber", _CodeNumber)
                    cmd.Parameters.AddWithValue("@MAC_RunHours", _RunHours)
                    cmd.Parameters.AddWithValue("@MAC_Notes", _Notes)
                    cmd.Parameters.AddWithValue("@MAC_UnitItemStamp", _UnitItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_LocationItemStamp", _LocationItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_MinInStock", _MinInStock)
                    cmd.Parameters.AddWithValue("@MAC_MaxInStock", _MaxInStock)
                    cmd.Parameters.AddWithValue("@MAC_InStock", _InStock)
                    cmd.Parameters.AddWithValue("@MAC_ExpiryDate", _ExpiryDate)
                    cmd.Parameters.AddWithValue("@MAC_CatalogNumber", _CatalogNumber)
                    cmd.Parameters.AddWithValue("@MAC_CatalogPrice", _CatalogPrice)
                    cmd.Parameters.AddWithValue("@MAC_CatalogPartDetails", _CatalogPartDetails)
                    cmd.Parameters.AddWithValue("@MAC_ManufacturerItemStamp", _ManufacturerItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_DrawingItemStamp", _DrawingItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_Replaced", _Replaced)
                    cmd.Parameters.AddWithValue("@MAC_ComponentType", _ComponentType)
                    ' The row was found just before, so the count is normally 1.
                    Dim Result As Integer = cmd.ExecuteNonQuery
                    cn.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return Result
                Else
                    reader.Close()
                    cn.Close()

                    ExportLogger.Synchronized = "Err"
                    ' -2 means no row had this stamp. Nothing is written to MAComponents, and the
                    ' object's fields stay as they were.
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                ' As in UpdateNew, an exception here is logged as an error and returns 0.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMAComponent_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cn.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try

        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes the row: it sets MAC_IsDeleted to true and leaves the row in place, then
    ''' mirrors the flag in the object. It returns the rows-affected count, -3 if no row matches, -4
    ''' without a connection string, and 0 after an exception. Calling it on a row that is already
    ''' deleted still matches that row and returns 1.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim cn As New SqlConnection(_ConnectionString)
            Dim cmd As New SqlCommand("SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp",
                                      cn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
            Try
                cn.Open()
                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader
                If reader.Read Then
                    reader.Close()

                    ' Only the flag is written. Other in-memory changes on this object are not
                    ' saved by this call.
                    cmd = New SqlCommand("UPDATE MAComponents SET " &
                        "MAC_IsDeleted=@MAC_IsDeleted " &
                        "WHERE MAC_ItemStamp=@MAC_ItemStamp",
                 cn)
                    ' The in-memory flag is set only after the write succeeds, so a failed
                    ' statement leaves the object as it was.
                    cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    ' True is passed as a literal here because _IsDeleted is only set to True
                    ' after the statement runs.
                    cmd.Parameters.AddWithValue("@MAC_IsDeleted", True)
                    Dim Result As Integer = cmd.ExecuteNonQuery
                    _IsDeleted = True
                    cn.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return Result
                Else
                    ' -3 is the not-found code for both UpdateDelete and UpdateUnDelete.
                    reader.Close()
                    cn.Close()

                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -3
                End If
            Catch ex As Exception
                ' An exception is logged as an error and returns 0, as in the other Update methods.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMAComponent_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cn.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try

        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

    ''' <summary>
    ''' Reverses UpdateDelete by writing false to MAC_IsDeleted on the matching row. The return
    ''' codes match UpdateDelete: the row count, -3 if no row matches, -4 without a connection
    ''' string, and 0 after an exception. Unlike UpdateDelete, the in-memory flag is cleared before
    ''' the statement runs, so it stays False even if the update then throws.
    ''' </summary>
    Public Function UpdateUnDelete(SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim cn As New SqlConnection(_ConnectionString)
            Dim cmd As New SqlCommand("SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp",
                                      cn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
            Try
                cn.Open()
                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader
                If reader.Read Then
                    reader.Close()

                    cmd = New SqlCommand("UPDATE MAComponents SET " &
                                         "MAC_IsDeleted=@MAC_IsDeleted " &
                                         "WHERE MAC_ItemStamp=@MAC_ItemStamp",
                                         cn)
                    ' Cleared before AddWithValue, because the parameter keeps the value it had
                    ' when it was added.
                    _IsDeleted = False
                    cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    cmd.Parameters.AddWithValue("@MAC_IsDeleted", _IsDeleted)

                    ' The rows-affected count for the single matching row, normally 1.
                    Dim Result As Integer = cmd.ExecuteNonQuery
                    cn.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return Result
                Else
                    reader.Close()
                    cn.Close()

                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -3
                End If
            Catch ex As Exception
                ' SyncError receives the exception text on this path, while the other error paths
                ' store a negative number.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMAComponent_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cn.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try

        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Neither branch releases anything. Each method already opens and closes its own
        ' connection, and ExportLogger is not disposed here.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Setting this flag means a second Dispose call skips the block above.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no Finalize override, so this call only marks the object as not
        ' needing finalization.
        GC.SuppressFinalize(Me)
    End Sub

#End Region
#End Region
End Class
