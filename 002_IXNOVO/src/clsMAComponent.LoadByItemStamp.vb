' Fills one clsMAComponent instance from the MAComponents row whose MAC_ItemStamp matches, or
' resets it to blank defaults, through a single method with three outcomes: a row found, no row
' found, or an empty stamp that starts a new record under a fresh GUID. When they run to the end,
' the found, not-found and new-record paths each assign the flag, text, stock and date fields and
' replace the five child objects Unit, Location, Manufacturer, DrawingDefault and Drawings, so one
' instance can be reused for successive loads. Only the lookup path queries the database through
' _ConnectionString. Every path that builds children hands them _ConnectionString, and the unit
' also gets _VesselsConnectionString, so both are read from the instance at call time and need to
' be set beforehand. On the found path, row columns are copied first, then the three stock figures
' are computed, then the children are built from the stamps just read.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports IXNOVO.ShipDB

Partial Public Class clsMAComponent
    Implements IDisposable


    ''' <summary>
    ''' This method loads the component whose MAC_ItemStamp matches. An empty stamp starts a new
    ''' blank component under a new GUID instead, without touching the database. A stamp with no
    ''' matching row gives a blank component that keeps that stamp, with _IsFound False.
    ''' </summary>
    Public Sub LoadByItemStamp(ComponentItemStamp As String)
        ' In Visual Basic, Nothing = "" is True for strings, so a Nothing stamp also takes the
        ' Else branch and creates a new component.
        If ComponentItemStamp <> "" Then
            ' The command parameter below is filled from _ItemStamp, not from the argument, so
            ' this assignment has to come before the query is built.
            _ItemStamp = ComponentItemStamp

            ' With an empty connection string, only _ItemStamp changes and all other fields keep
            ' their previous values.
            If _ConnectionString <> "" Then


                Dim ConnectionString As String
                ' The connection string is read once here, so the connection opened below uses the
                ' value _ConnectionString held at this moment.
                ConnectionString = _ConnectionString

                ' The connection is only constructed here and not opened until inside the Try, so
                ' a failure to reach the server is caught there, and the Finally closes it on
                ' every path out of the Try.
                Dim SQLConnection = New SqlConnection(ConnectionString)
                ' Columns are read by name, so extra columns in the table are ignored. A renamed
                ' or removed column makes the reader throw IndexOutOfRangeException, which is
                ' handled by the Catch below.
                Dim StrSQL As String = "SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
                ' The command is bound to the connection object, so it runs on that connection
                ' once it is opened and ExecuteReader is called.
                Dim SQLCommand = New SqlCommand(StrSQL, SQLConnection)

                ' The stamp is sent as a parameter, so its text is never spliced into the SQL.
                ' AddWithValue types it from the .NET String as nvarchar.
                SQLCommand.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)

                ' The Try covers opening, reading, every column conversion and the construction of
                ' the child objects, so an exception from any of them ends the load at that point.
                Try
                    ' A server that cannot be reached or a login that is refused raises
                    ' SqlException here, before any field other than _ItemStamp has changed.
                    SQLConnection.Open()
                    Dim daReader As SqlDataReader
                    ' ExecuteReader with no CommandBehavior keeps the connection busy until the
                    ' reader is closed, which happens after both branches below have finished.
                    daReader = SQLCommand.ExecuteReader()

                    ' Only the first row is used. If several rows share the stamp, which one
                    ' arrives first is not fixed, because the query has no ORDER BY.
                    If daReader.Read() Then

                        ' CBool, CInt, CDate and CSng throw InvalidCastException on a DBNull
                        ' column, which sends control to the Catch below. The string columns read
                        ' with ToString() never throw on NULL, because DBNull.ToString() returns
                        ' "". Every flag, count, date and price column must therefore be non-null
                        ' for the load to complete.
                        _IsDeleted = CBool(daReader("MAC_IsDeleted"))
                        ' CBool turns a bit column into True or False directly, and a numeric
                        ' column by treating zero as False and any other value as True, so a
                        ' stored 2 gives True.
                        _IsLocked = CBool(daReader("MAC_IsLocked"))
                        _IsPart = CBool(daReader("MAC_IsPart"))
                        _IsRunHours = CBool(daReader("MAC_IsRunHours"))
                        _IsExpiryDate = CBool(daReader("MAC_IsExpiryDate"))
                        _IsCriticalEquipment = CBool(daReader("MAC_IsCriticalEquipment"))
                        ' Unlike its neighbours, this assignment goes through the IsUsed property
                        ' rather than a field, so whatever its setter does runs as part of the
                        ' load.
                        IsUsed = CBool(daReader("MAC_IsUsed"))
                        _IsReportRequired = CBool(daReader("MAC_IsReportRequired"))


                        ' The three component number columns are copied as text, so a NULL number
                        ' arrives as an empty string rather than failing the load.
                        _ComponentNumber = daReader("MAC_ComponentNumber").ToString()
                        _ComponentNumberOwner = daReader("MAC_ComponentNumberOwner").ToString()
                        _ComponentTreeNumber = daReader("MAC_ComponentTreeNumber").ToString()


                        ' This is computed by the class instead of read from the row. It runs
                        ' after the flag and number fields above have been filled, so at call time
                        ' those fields already hold this row's values, while the title, stock and
                        ' stamp fields still hold whatever they had before.
                        _IsSpareComponent = GetIsSpareComponent()
                        ' Like the spare-component check, this value comes from a method call, not
                        ' a column, and sees the same partly filled state.
                        _HaveParts = HaveComponentParts()


                        ' Callers use _IsFound to tell a loaded row from a blank record, and
                        ' _IsSearched is cleared here just as on the other two paths.
                        _IsFound = True
                        _IsSearched = False
                        ' The default component number is cleared on every path, so it never
                        ' survives from an earlier load of the same instance.
                        _ComponentNumberDefault = ""
                        ' The current value of the Language member is copied into the field. This
                        ' happens only on the found path, so the other two paths leave _Language
                        ' unchanged.
                        _Language = Language


                        ' The title, device, remarks and code columns are plain text, so on this
                        ' path _Remarks holds whatever text the row stores rather than the
                        ' template used for blank records.
                        _ComponentTitleUni = daReader("MAC_ComponentTitleUni").ToString()
                        _ComponentTitleEng = daReader("MAC_ComponentTitleEng").ToString()
                        _DeviceTitle = daReader("MAC_DeviceTitle").ToString()
                        _Remarks = daReader("MAC_Remarks").ToString()
                        _OwnerCodeNumber = daReader("MAC_OwnerCodeNumber").ToString()
                        ' _CodeNumber and _OwnerCodeNumber are separate columns, both read as text
                        ' with NULL becoming an empty string.
                        _CodeNumber = daReader("MAC_CodeNumber").ToString()
                        ' CInt rounds a fractional value to the nearest even integer, so 2.5
                        ' becomes 2 and 3.5 becomes 4. Values outside the Int32 range throw
                        ' OverflowException.
                        _RunHours = CInt(daReader("MAC_RunHours"))
                        ' Notes are read as text, so a NULL column arrives as an empty string.
                        _Notes = daReader("MAC_Notes").ToString()
                        ' The unit and location stamps read here are passed to the child
                        ' constructors further down, so their values decide which unit and
                        ' location objects are built.
                        _UnitItemStamp = daReader("MAC_UnitItemStamp").ToString()
                        _LocationItemStamp = daReader("MAC_LocationItemStamp").ToString()
                        ' The three stock counts are stored as read, each rounded by CInt in the
                        ' same way as the run hours, and nothing here compares minimum, maximum
                        ' and current stock with one another.
                        _MinInStock = CInt(daReader("MAC_MinInStock"))
                        _MaxInStock = CInt(daReader("MAC_MaxInStock"))
                        _InStock = CInt(daReader("MAC_InStock"))
                        ' The expiry date is read even when _IsExpiryDate is False, so the column
                        ' still needs a value in that case.
                        _ExpiryDate = CDate(daReader("MAC_ExpiryDate"))
                        ' The catalog number is text, unlike the catalog price that follows, which
                        ' must be numeric.
                        _CatalogNumber = daReader("MAC_CatalogNumber").ToString()
                        ' Single keeps about seven significant digits, so a stored price of
                        ' 12345.678 comes back as roughly 12345.68.
                        _CatalogPrice = CSng(daReader("MAC_CatalogPrice"))
                        ' The part details, manufacturer stamp, drawing stamp, replacement and
                        ' type columns are all read as text, so a NULL in any of them gives an
                        ' empty string.
                        _CatalogPartDetails = daReader("MAC_CatalogPartDetails").ToString()
                        ' The manufacturer and drawing stamps are consumed by the child
                        ' constructors below, in the same way as the unit and location stamps.
                        _ManufacturerItemStamp = daReader("MAC_ManufacturerItemStamp").ToString()
                        _DrawingItemStamp = daReader("MAC_DrawingItemStamp").ToString()
                        ' _Replaced is kept as text exactly as stored. This method does not
                        ' interpret it or look it up.
                        _Replaced = daReader("MAC_Replaced").ToString()
                        _ComponentType = daReader("MAC_ComponentType").ToString()

                        ' These three stock figures are computed rather than read from the row. In
                        ' the other two branches they are set to 0.
                        _RequiredToStock = GetRequiredToStockNumber()
                        ' These calls come after every row column has been copied, so any field
                        ' they read already holds this row's value.
                        _OrderedToStock = GetOrderedToStockNumber()
                        _Transferred = GetTransfersStockNumber()


                        ' The child objects are built from the stamps just read from the row, so
                        ' these must come after the stamp fields above.
                        Unit = New clsMAUnit(_UnitItemStamp, _ConnectionString, _VesselsConnectionString, False)
                        ' The location is built from the stamp read from MAC_LocationItemStamp, so
                        ' an empty column gives an empty stamp here rather than skipping
                        ' construction.
                        Location = New clsMALocation(_LocationItemStamp, _ConnectionString, False)
                        ' The manufacturer comes from the address class, keyed by the manufacturer
                        ' stamp read from the row.
                        Manufacturer = New clsMAAddress(_ManufacturerItemStamp, _ConnectionString, False)
                        ' This constructor is the only one that takes two stamps: the drawing
                        ' stamp from the row and this component's own stamp.
                        DrawingDefault = New clsMADrawing(_DrawingItemStamp, _ItemStamp, _ConnectionString, False)
                        ' The drawing list is keyed by this component's stamp, while
                        ' DrawingDefault also takes the drawing stamp from the row.
                        Drawings = New clsMADrawingList(_ItemStamp, _ConnectionString)

                    Else
                        ' No row matched, so every flag is reset to False, including the two that
                        ' the found path computes instead of reading.
                        _IsDeleted = False
                        _IsLocked = False
                        _IsPart = False
                        _IsRunHours = False
                        _IsExpiryDate = False
                        _IsCriticalEquipment = False
                        _IsUsed = False
                        _IsReportRequired = False
                        _IsSpareComponent = False
                        _HaveParts = False

                        ' Setting _IsFound to False is what separates this branch from a
                        ' successful load. _ItemStamp still holds the requested stamp, so this is
                        ' not the same state as the new-record path.
                        _IsFound = False
                        _IsSearched = False
                        _ComponentNumber = ""
                        _ComponentTreeNumber = ""
                        _ComponentNumberOwner = ""
                        _ComponentNumberDefault = ""
                        ' All identifying text fields are emptied, so nothing from an earlier load
                        ' of this instance carries over into the blank record.
                        _CodeNumber = ""

                        _ComponentTitleUni = ""
                        _ComponentTitleEng = ""
                        _DeviceTitle = ""
                        ' The remarks default is an RTF document whose body is a set of labelled
                        ' lines (Manufacturer, Model, Serial no, Year of production, Spare parts
                        ' supplier, Additional details) for the user to fill in. It must remain
                        ' valid RTF for whatever control renders _Remarks.
                        _Remarks = "{\rtf1\deff0 \stshfdbch3\stshfloch2\stshfhich2\stshfbi1{\fonttbl{\f0\fcharset238 Calibri;}{\fbiminor\f1\fcharset238 Times New Roman;}{\fhiminor\f2\fcharset238 Calibri;}{\fdbminor\f3\fcharset238 Times New Roman;}{\f4\fcharset238 Times New Roman;}{\f5\fcharset238 Arial;}}{\colortbl ;\red0\green0\blue0 ;\red0\green0\blue255 ;}{\*\defchp \fcs1\f1\fcs1\f1\hich\af2\loch\af2\dbch\af3\cgrid1\fs24}{\*\defpap \widctlpar}{\stylesheet {\ql\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs24\cf1 Normal;}{\*\cs1\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs16 Default Paragraph Font;}{\*\cs2\sbasedon1\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs16\cf1 Line Number;}{\*\cs3\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs24\ul\cf2 Hyperlink;}{\*\ts4\tsrowd\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs24\ql\tscellpaddfl3\tscellpaddl108\tscellpaddfb3\tscellpaddfr3\tscellpaddr108\tscellpaddft3\tsvertalt\cltxlrtb Normal Table;}{\*\ts5\tsrowd\sbasedon4\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs24\ql\trbrdrt\brdrs\brdrw10\trbrdrl\brdrs\brdrw10\trbrdrb\brdrs\brdrw10\trbrdrr\brdrs\brdrw10\trbrdrh\brdrs\brdrw10\trbrdrv\brdrs\brdrw10\tscellpaddfl3\tscellpaddl108\tscellpaddfr3\tscellpaddr108\tsvertalt\cltxlrtb Table Simple 1;}}{\*\listoverridetable}{\info{\creatim\yr2024\mo2\dy24\hr23\min20}{\version1}}\nouicompat\htmautsp\splytwnine\sectd\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Manufacturer: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Model: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Serial no: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Year of production: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Spare parts supplier: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Additional details: }\fcs1\af1\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs16\par{\*\themedata " & vbCrLf &
                                     "504b03041400020008000000210201159325ae000000270100000b0000005f72656c732f2e72656c738d8f310ec2300c45af1279a76e1910424dbbb07460415c204a9d34a24da224457036068ec415c8d82206164b5ffe7efffbfd7cd5ed7d1ad98d4234" & vbCrLf &
                                     "ce72a88a121859e97a63358739a9cd1edaa63ed3285276c4c1f8c8f2898d1c8694fc0131ca8126110be7c9e68d72611229cba0d10b79159a705b963b0c4b06ac99aceb3984aeaf805d1e9efe613ba58ca4a393f34436fd88f87264b2089a12879499848b" & vbCrLf &
                                     "791236b70c454e00864d8dab779b0f504b0304140002000800000021027f624aeb730000007b0000001c0000007468656d652f7468656d652f7468656d654d616e616765722e786d6c0d8cc10d83300c005789fc2f4e7954554460820e61810991888392" & vbCrLf &
                                     "b465b73e3a5257a89fa7d3ddeff31da633ede6c5a5c62c1eae9d05c332e7254af0f06cebe50ed338906b1b277e9050e062b491eac8c3d6dae110ebac966a970f16756b2e899a6209b8147aeb2bedd85b7bc34451c0e0f807504b03041400020008000000" & vbCrLf &
                                     "21020a5d705ea60000000c010000270000007468656d652f7468656d652f5f72656c732f7468656d654d616e616765722e786d6c2e72656c738dcf3d0ec2300c05e0ab44dea95b068450d32e2c5d11178852278d687e94a408cec6c091b8021113951818" & vbCrLf &
                                     "9fecf7597e3d9e6d7fb333bb524cc63b0e4d55032327fd689ce6b064b5d943dfb5279a452e1b693221b1527189c39473382026399115a9f2815c99281fadc825468d41c88bd084dbbade61fc36606db261e41087b10176be07fac7f64a1949472f174b2e" & vbCrLf &
                                     "ff3881b974a980226aca1c3eb1a90a030cbb16573f756f504b0304140002000800000021026d52debf9f050000fd1b0000160000007468656d652f7468656d652f7468656d65312e786d6ced594f6fdb3614ff2a84eead2c5b729da06e113b76bb356983" & vbCrLf &
                                     "c4ebd0232dd3126b4a14483aa96f437b1c30605837ec3260b71d866d015a608765d887c9d661eb807c8551b42c5136d5244d566c587cb045eaf7deeffde17b22e5939f7eb979fb4944c03e621cd3b86d39d76b1640b14f47380edad6548cafb5acdbb76e" & vbCrLf &
                                     "c27511a20801098ef93a6c5ba110c9ba6d735f4e437e9d262896f7c6944550c8210bec118307524944ec7aadd6b42388630bc430426debc1788c7d0406a94a2b57de23f22b163c9df009dbf315a32ea1b0a38993fef019ef1206f621695b9267440f06e8" & vbCrLf &
                                     "89b000815cc81b6daba63e16b06fddb47329222a8435c1befa2c043389d1a4ae045930cc259dbebb7663b360a8cf195681bd5eafdb730a8d0a017d5f7aebac80dd7ecbe9e45a35d4fc72557bb7e6d5dc25018da1b122b0d6e974bcb5b240a3107057045a" & vbCrLf &
                                     "b5a6bb512f0bb88580b7ea4367a3db6d9605bc42a0b922d0bfb1d6749704142a24389eacc0d3cc1629ca31634aee1af12d896fe56ba180d9da4a9b2b8845d5ba8be063cafa12a0b20c058e819825680c7d89ebc268c830540c701d41ed5636e7f3d5b994" & vbCrLf &
                                     "0e709fe144b4adf713280ba4c09c1c7d7772f4029c1c1d1e3f7d79fcf4c7e367cf8e9ffe6092bc0be340977cfdcda77f7df511f8f3c5d7af9f7f5e21c07581dfbefff8d79f3fab400a1df9ea8bc3df5f1ebefaf2933fbe7d6ec26f3038d4f1031c210eee" & vbCrLf &
                                     "a303b04ba3d43f03051ab2738a0c42884b2230945013b227c212f2fe0c1223b083ca317cc8645b3022ef4c1f97ecdd0bd9546013f25e189590db94920e65669fee293acda7691c54f0b3a90edc8570df48df5dca726f9ac8958d8d4abb212a99ba4364e2" & vbCrLf &
                                     "61806224407a8f4e1032c93dc2b814df6dec33cae95880471874203607668087c22c751747324133a38d32eba5086d3f041d4a8c049b68bf0c95150289512922a568de81530123b3d530223a740b8ad068e8de8cf9a5c07321931e2042416f8438370a3d" & vbCrLf &
                                     "60b392c9f7a06c51e615b04d665119ca049e18a15b90521dba4927dd104689d96e1c873af83d3e912b16821d2acc76d072cda4639910185767fe2146e29cc5fe010e42f36249ef4c99b146102dd7e88c8c218a170f80522b8f70fca6be4eb06cec577d7d" & vbCrLf &
                                     "a9af6fc8879db19e96bb7925f03fdac337e134de41699d5cb5f0ab167ed5c2df50e1ff44e32e7ab5adefd6959ea872eb3ec684ec8919415b5c75792e5d1cf5e5a41a28a1fca89084f272c15702060caa6bc0a8f8108b702f8489e4711445c033dd010709" & vbCrLf &
                                     "e5f28862552a57275e2cbd56735e7e4c957028b6e9683edf289d5f73456a14709daa91aa382b5de3c645e99c39f28c7c8e57c1e7bd99cfd6622acb08c0f47d84d3ac6766721f12344aa33f572d3041bbc81799be45ae2e3d6f3c84239425ce317be634ce" & vbCrLf &
                                     "1ac9d6e981d4f8d61a17e53b4be67442b78ad0bb8cd4d54e4b9dbd5ab9242e8fc08134d3ab7b16f0a344eae4693b832488db962f32874e2df665b72b56ac53ab76bb4492302e36210fe762ea56feee272eecae7b6eaaee02869bbad419c91b2de7dd93db" & vbCrLf &
                                     "cb0944e3b14c7cc54c31cceed1a9406c2f1c1d802199b25d282d77e74b6a84b97c78d41703268bd3cd565bb9e8b3c5bffc2e292b0a48921066eda9a5e77a8e57d7b9116aa4d9675718ff96be342ed117efffec4bba7ce526b83152a735b9356010a4ebb4" & vbCrLf &
                                     "6d5126422adb4d1262bfcfe466429149c3803c06aafe44d277e2a9b1687fd1afec859279770b42b18b03c0b06c71226408ed88ccd353b4398b76989547a629eb2db9c13c99ff0ed13e2283b4729b69082c10e60d248b85022e27ce36d5d830e8ff9b3744" & vbCrLf &
                                     "6ed586e8941d4341e59e6783e2eaed5e7b0aac5dd48a733e6deb156ed7bdb33f6d13799e01e9976ce498f9a4d8fe0ea87ac416fb4db924afb5b252cc2787d2ea96ee5faaeb5d6eaf8ab4b4aa56c1a5ee53b5f837aae27f0ae1dbc7df3384df3b57f4edd5" & vbCrLf &
                                     "62b6b593901a2dfdb7b698b9f537504b030414000200080000002102e9278183ee00000010020000130000005b436f6e74656e745f54797065735d2e786d6cad914d4ec3301085af62795bc54e5920849274012cf959708191334e2ce21fd993aa9c8d05" & vbCrLf &
                                     "47e20a4cd382102a48486c2cd9efcdfb66c66f2fafcd66e727b1c55c5c0cad5cab5a0a0c26f62e0cad9cc9561772d3358fcf098b606b28ad1c89d2a5d6c58ce8a1a89830b06263f6407ccd834e609e60407d56d7e7dac44018a8a27d86ec9a6bb4304f24" & vbCrLf &
                                     "6e76fc7cc0669c8a145707e39ed54a486972068875bd0dfd374a752428ae5c3c6574a9acd820853e8958a41f091f85f7bc89ec7a140f90e90e3cdb34f198f8f55cabdfc34eb41bad7506fb6866cf256a8959fd097a0b81e7cdff833e867d76a097ffedde" & vbCrLf &
                                     "01504b010214001400020008000000210201159325ae000000270100000b00000000000000000000000000000000005f72656c732f2e72656c73504b01021400140002000800000021027f624aeb730000007b0000001c00000000000000000000000000" & vbCrLf &
                                     "d70000007468656d652f7468656d652f7468656d654d616e616765722e786d6c504b01021400140002000800000021020a5d705ea60000000c0100002700000000000000000000000000840100007468656d652f7468656d652f5f72656c732f7468656d" & vbCrLf &
                                     "654d616e616765722e786d6c2e72656c73504b01021400140002000800000021026d52debf9f050000fd1b000016000000000000000000000000006f0200007468656d652f7468656d652f7468656d65312e786d6c504b01021400140002000800000021" & vbCrLf &
                                     "02e9278183ee000000100200001300000000000000000000000000420800005b436f6e74656e745f54797065735d2e786d6c504b050600000000050005005d010000610900000000}{\*\colorschememapping 3c3f786d6c2076657273696f6e3d22312e" & vbCrLf &
                                     "302220656e636f64696e673d227574662d38223f3e3c613a636c724d617020786d6c6e733a613d22687474703a2f2f736368656d61732e6f70656e786d6c666f726d6174732e6f72672f64726177696e676d6c2f323030362f6d61696e22206267313d22" & vbCrLf &
                                     "6c743122207478313d22646b3122206267323d226c743222207478323d22646b322220616363656e74313d22616363656e74312220616363656e74323d22616363656e74322220616363656e74333d22616363656e74332220616363656e74343d226163" & vbCrLf &
                                     "63656e74342220616363656e74353d22616363656e74352220616363656e74363d22616363656e74362220686c696e6b3d22686c696e6b2220666f6c486c696e6b3d22666f6c486c696e6b22202f3e}}"
                        ' The remaining fields reset to empty strings and zeros, matching the
                        ' new-component path below.
                        _OwnerCodeNumber = ""
                        ' Run hours and the three stock counts reset to zero, the same starting
                        ' values as on the new-record path.
                        _RunHours = 0
                        _Notes = ""
                        _UnitItemStamp = ""
                        _LocationItemStamp = ""
                        ' Minimum, maximum and current stock all start at zero, so a blank record
                        ' shows no stock limits.
                        _MinInStock = 0
                        _MaxInStock = 0
                        _InStock = 0
                        ' A Date cannot be empty, so the default is today's local date at
                        ' midnight. _IsExpiryDate is False here, marking the date as not in use.
                        _ExpiryDate = Date.Today
                        ' The catalog fields reset to an empty number and description, with a zero
                        ' price.
                        _CatalogNumber = ""
                        ' CSng(0.00) is simply a Single zero, the same value the new-record path
                        ' assigns.
                        _CatalogPrice = CSng(0.00)
                        _CatalogPartDetails = ""
                        _RequiredToStock = 0
                        _OrderedToStock = 0
                        _Transferred = 0
                        ' The manufacturer and drawing stamps are emptied, but the children below
                        ' are built from the connection strings alone, not from these empty
                        ' stamps.
                        _ManufacturerItemStamp = ""
                        _DrawingItemStamp = ""
                        _Replaced = ""
                        _ComponentType = ""

                        ' Without a row there are no stamps to load from, so the children are
                        ' built from the connection strings only.
                        Unit = New clsMAUnit(_ConnectionString, _VesselsConnectionString)
                        ' The location object gets only the connection string, unlike the found
                        ' path, which also passes a stamp and False.
                        Location = New clsMALocation(_ConnectionString)
                        ' The address object receives the connection string and True here, where
                        ' the found path passes a stamp and False.
                        Manufacturer = New clsMAAddress(_ConnectionString, True)
                        ' The default drawing is created from the connection string alone, without
                        ' the component or drawing stamp.
                        DrawingDefault = New clsMADrawing(_ConnectionString)
                        ' The drawing list is created empty, with no connection string.
                        Drawings = New clsMADrawingList()

                    End If

                    ' On the normal path the reader is closed before the connection, which frees
                    ' the connection for the Close that follows.
                    daReader.Close()
                    ' The Finally below closes the connection again. SqlConnection.Close may be
                    ' called on a closed connection without raising an error, so the second call
                    ' is harmless on this path.
                    SQLConnection.Close()

                Catch MyException As Exception
                    ' Any failure here (connection, query, or converting a column) is shown to the
                    ' user and swallowed, so the caller gets no exception. Fields assigned before
                    ' the failing line keep their new values and the rest keep whatever they held
                    ' before. _IsFound is only set once every conversion up to that point has
                    ' succeeded.
                    XtraMessageBox.Show(MyException.Message.ToString(), "Info", MessageBoxButtons.OK,
                                        MessageBoxIcon.Error)
                Finally
                    ' The Finally runs after a normal finish and after the Catch, so the
                    ' connection is closed whether or not the load succeeded.
                    SQLConnection.Close()
                End Try

            End If
        Else
            ' A new component gets a fresh GUID as its stamp, in the 36-character hyphenated form,
            ' for example 8-4-4-4-12 hex digits. No database is read on this path, so the
            ' connection string may be empty.
            _ItemStamp = Guid.NewGuid().ToString()
            ' The new-record path resets the same flags as the not-found branch, but it is reached
            ' without any database access, so _ConnectionString is not checked here.
            _IsDeleted = False
            _IsLocked = False
            _IsPart = False
            _IsRunHours = False
            _IsExpiryDate = False
            _IsCriticalEquipment = False
            _IsUsed = False
            _IsReportRequired = False
            _IsSpareComponent = False
            _HaveParts = False
            ' A new record is neither found nor searched, so a caller checking _IsFound treats it
            ' the same as a stamp with no row.
            _IsFound = False
            _IsSearched = False
            _ComponentNumber = ""
            _ComponentTreeNumber = ""
            _ComponentNumberOwner = ""
            _ComponentNumberDefault = ""
            ' The identifying text fields start empty, leaving the GUID stamp as the only value
            ' that identifies the new record.
            _CodeNumber = ""

            _ComponentTitleUni = ""
            _ComponentTitleEng = ""
            _DeviceTitle = ""
            ' This is the same remarks template as in the not-found branch. Any change to one
            ' should be made to the other so both kinds of blank record look alike.
            _Remarks = "{\rtf1\deff0 \stshfdbch3\stshfloch2\stshfhich2\stshfbi1{\fonttbl{\f0\fcharset238 Calibri;}{\fbiminor\f1\fcharset238 Times New Roman;}{\fhiminor\f2\fcharset238 Calibri;}{\fdbminor\f3\fcharset238 Times New Roman;}{\f4\fcharset238 Times New Roman;}{\f5\fcharset238 Arial;}}{\colortbl ;\red0\green0\blue0 ;\red0\green0\blue255 ;}{\*\defchp \fcs1\f1\fcs1\f1\hich\af2\loch\af2\dbch\af3\cgrid1\fs24}{\*\defpap \widctlpar}{\stylesheet {\ql\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs24\cf1 Normal;}{\*\cs1\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs16 Default Paragraph Font;}{\*\cs2\sbasedon1\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs16\cf1 Line Number;}{\*\cs3\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs24\ul\cf2 Hyperlink;}{\*\ts4\tsrowd\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs24\ql\tscellpaddfl3\tscellpaddl108\tscellpaddfb3\tscellpaddfr3\tscellpaddr108\tscellpaddft3\tsvertalt\cltxlrtb Normal Table;}{\*\ts5\tsrowd\sbasedon4\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs24\ql\trbrdrt\brdrs\brdrw10\trbrdrl\brdrs\brdrw10\trbrdrb\brdrs\brdrw10\trbrdrr\brdrs\brdrw10\trbrdrh\brdrs\brdrw10\trbrdrv\brdrs\brdrw10\tscellpaddfl3\tscellpaddl108\tscellpaddfr3\tscellpaddr108\tsvertalt\cltxlrtb Table Simple 1;}}{\*\listoverridetable}{\info{\creatim\yr2024\mo2\dy24\hr23\min20}{\version1}}\nouicompat\htmautsp\splytwnine\sectd\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Manufacturer: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Model: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Serial no: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Year of production: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Spare parts supplier: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Additional details: }\fcs1\af1\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs16\par{\*\themedata " & vbCrLf &
                             "504b03041400020008000000210201159325ae000000270100000b0000005f72656c732f2e72656c738d8f310ec2300c45af1279a76e1910424dbbb07460415c204a9d34a24da224457036068ec415c8d82206164b5ffe7efffbfd7cd5ed7d1ad98d4234" & vbCrLf &
                             "ce72a88a121859e97a63358739a9cd1edaa63ed3285276c4c1f8c8f2898d1c8694fc0131ca8126110be7c9e68d72611229cba0d10b79159a705b963b0c4b06ac99aceb3984aeaf805d1e9efe613ba58ca4a393f34436fd88f87264b2089a12879499848b" & vbCrLf &
                             "791236b70c454e00864d8dab779b0f504b0304140002000800000021027f624aeb730000007b0000001c0000007468656d652f7468656d652f7468656d654d616e616765722e786d6c0d8cc10d83300c005789fc2f4e7954554460820e61810991888392" & vbCrLf &
                             "b465b73e3a5257a89fa7d3ddeff31da633ede6c5a5c62c1eae9d05c332e7254af0f06cebe50ed338906b1b277e9050e062b491eac8c3d6dae110ebac966a970f16756b2e899a6209b8147aeb2bedd85b7bc34451c0e0f807504b03041400020008000000" & vbCrLf &
                             "21020a5d705ea60000000c010000270000007468656d652f7468656d652f5f72656c732f7468656d654d616e616765722e786d6c2e72656c738dcf3d0ec2300c05e0ab44dea95b068450d32e2c5d11178852278d687e94a408cec6c091b8021113951818" & vbCrLf &
                             "9fecf7597e3d9e6d7fb333bb524cc63b0e4d55032327fd689ce6b064b5d943dfb5279a452e1b693221b1527189c39473382026399115a9f2815c99281fadc825468d41c88bd084dbbade61fc36606db261e41087b10176be07fac7f64a1949472f174b2e" & vbCrLf &
                             "ff3881b974a980226aca1c3eb1a90a030cbb16573f756f504b0304140002000800000021026d52debf9f050000fd1b0000160000007468656d652f7468656d652f7468656d65312e786d6ced594f6fdb3614ff2a84eead2c5b729da06e113b76bb356983" & vbCrLf &
                             "c4ebd0232dd3126b4a14483aa96f437b1c30605837ec3260b71d866d015a608765d887c9d661eb807c8551b42c5136d5244d566c587cb045eaf7deeffde17b22e5939f7eb979fb4944c03e621cd3b86d39d76b1640b14f47380edad6548cafb5acdbb76e" & vbCrLf &
                             "c27511a20801098ef93a6c5ba110c9ba6d735f4e437e9d262896f7c6944550c8210bec118307524944ec7aadd6b42388630bc430426debc1788c7d0406a94a2b57de23f22b163c9df009dbf315a32ea1b0a38993fef019ef1206f621695b9267440f06e8" & vbCrLf &
                             "89b000815cc81b6daba63e16b06fddb47329222a8435c1befa2c043389d1a4ae045930cc259dbebb7663b360a8cf195681bd5eafdb730a8d0a017d5f7aebac80dd7ecbe9e45a35d4fc72557bb7e6d5dc25018da1b122b0d6e974bcb5b240a3107057045a" & vbCrLf &
                             "b5a6bb512f0bb88580b7ea4367a3db6d9605bc42a0b922d0bfb1d6749704142a24389eacc0d3cc1629ca31634aee1af12d896fe56ba180d9da4a9b2b8845d5ba8be063cafa12a0b20c058e819825680c7d89ebc268c830540c701d41ed5636e7f3d5b994" & vbCrLf &
                             "0e709fe144b4adf713280ba4c09c1c7d7772f4029c1c1d1e3f7d79fcf4c7e367cf8e9ffe6092bc0be340977cfdcda77f7df511f8f3c5d7af9f7f5e21c07581dfbefff8d79f3fab400a1df9ea8bc3df5f1ebefaf2933fbe7d6ec26f3038d4f1031c210eee" & vbCrLf &
                             "a303b04ba3d43f03051ab2738a0c42884b2230945013b227c212f2fe0c1223b083ca317cc8645b3022ef4c1f97ecdd0bd9546013f25e189590db94920e65669fee293acda7691c54f0b3a90edc8570df48df5dca726f9ac8958d8d4abb212a99ba4364e2" & vbCrLf &
                             "61806224407a8f4e1032c93dc2b814df6dec33cae95880471874203607668087c22c751747324133a38d32eba5086d3f041d4a8c049b68bf0c95150289512922a568de81530123b3d530223a740b8ad068e8de8cf9a5c07321931e2042416f8438370a3d" & vbCrLf &
                             "60b392c9f7a06c51e615b04d665119ca049e18a15b90521dba4927dd104689d96e1c873af83d3e912b16821d2acc76d072cda4639910185767fe2146e29cc5fe010e42f36249ef4c99b146102dd7e88c8c218a170f80522b8f70fca6be4eb06cec577d7d" & vbCrLf &
                             "a9af6fc8879db19e96bb7925f03fdac337e134de41699d5cb5f0ab167ed5c2df50e1ff44e32e7ab5adefd6959ea872eb3ec684ec8919415b5c75792e5d1cf5e5a41a28a1fca89084f272c15702060caa6bc0a8f8108b702f8489e4711445c033dd010709" & vbCrLf &
                             "e5f28862552a57275e2cbd56735e7e4c957028b6e9683edf289d5f73456a14709daa91aa382b5de3c645e99c39f28c7c8e57c1e7bd99cfd6622acb08c0f47d84d3ac6766721f12344aa33f572d3041bbc81799be45ae2e3d6f3c84239425ce317be634ce" & vbCrLf &
                             "1ac9d6e981d4f8d61a17e53b4be67442b78ad0bb8cd4d54e4b9dbd5ab9242e8fc08134d3ab7b16f0a344eae4693b832488db962f32874e2df665b72b56ac53ab76bb4492302e36210fe762ea56feee272eecae7b6eaaee02869bbad419c91b2de7dd93db" & vbCrLf &
                             "cb0944e3b14c7cc54c31cceed1a9406c2f1c1d802199b25d282d77e74b6a84b97c78d41703268bd3cd565bb9e8b3c5bffc2e292b0a48921066eda9a5e77a8e57d7b9116aa4d9675718ff96be342ed117efffec4bba7ce526b83152a735b9356010a4ebb4" & vbCrLf &
                             "6d5126422adb4d1262bfcfe466429149c3803c06aafe44d277e2a9b1687fd1afec859279770b42b18b03c0b06c71226408ed88ccd353b4398b76989547a629eb2db9c13c99ff0ed13e2283b4729b69082c10e60d248b85022e27ce36d5d830e8ff9b3744" & vbCrLf &
                             "6ed586e8941d4341e59e6783e2eaed5e7b0aac5dd48a733e6deb156ed7bdb33f6d13799e01e9976ce498f9a4d8fe0ea87ac416fb4db924afb5b252cc2787d2ea96ee5faaeb5d6eaf8ab4b4aa56c1a5ee53b5f837aae27f0ae1dbc7df3384df3b57f4edd5" & vbCrLf &
                             "62b6b593901a2dfdb7b698b9f537504b030414000200080000002102e9278183ee00000010020000130000005b436f6e74656e745f54797065735d2e786d6cad914d4ec3301085af62795bc54e5920849274012cf959708191334e2ce21fd993aa9c8d05" & vbCrLf &
                             "47e20a4cd382102a48486c2cd9efcdfb66c66f2fafcd66e727b1c55c5c0cad5cab5a0a0c26f62e0cad9cc9561772d3358fcf098b606b28ad1c89d2a5d6c58ce8a1a89830b06263f6407ccd834e609e60407d56d7e7dac44018a8a27d86ec9a6bb4304f24" & vbCrLf &
                             "6e76fc7cc0669c8a145707e39ed54a486972068875bd0dfd374a752428ae5c3c6574a9acd820853e8958a41f091f85f7bc89ec7a140f90e90e3cdb34f198f8f55cabdfc34eb41bad7506fb6866cf256a8959fd097a0b81e7cdff833e867d76a097ffedde" & vbCrLf &
                             "01504b010214001400020008000000210201159325ae000000270100000b00000000000000000000000000000000005f72656c732f2e72656c73504b01021400140002000800000021027f624aeb730000007b0000001c00000000000000000000000000" & vbCrLf &
                             "d70000007468656d652f7468656d652f7468656d654d616e616765722e786d6c504b01021400140002000800000021020a5d705ea60000000c0100002700000000000000000000000000840100007468656d652f7468656d652f5f72656c732f7468656d" & vbCrLf &
                             "654d616e616765722e786d6c2e72656c73504b01021400140002000800000021026d52debf9f050000fd1b000016000000000000000000000000006f0200007468656d652f7468656d652f7468656d65312e786d6c504b01021400140002000800000021" & vbCrLf &
                             "02e9278183ee000000100200001300000000000000000000000000420800005b436f6e74656e745f54797065735d2e786d6c504b050600000000050005005d010000610900000000}{\*\colorschememapping 3c3f786d6c2076657273696f6e3d22312e" & vbCrLf &
                             "302220656e636f64696e673d227574662d38223f3e3c613a636c724d617020786d6c6e733a613d22687474703a2f2f736368656d61732e6f70656e786d6c666f726d6174732e6f72672f64726177696e676d6c2f323030362f6d61696e22206267313d22" & vbCrLf &
                             "6c743122207478313d22646b3122206267323d226c743222207478323d22646b322220616363656e74313d22616363656e74312220616363656e74323d22616363656e74322220616363656e74333d22616363656e74332220616363656e74343d226163" & vbCrLf &
                             "63656e74342220616363656e74353d22616363656e74352220616363656e74363d22616363656e74362220686c696e6b3d22686c696e6b2220666f6c486c696e6b3d22666f6c486c696e6b22202f3e}}"
            ' From here on the defaults repeat the not-found branch value for value, so the two
            ' blank states differ only in their stamp and in how they are reached.
            _OwnerCodeNumber = ""
            ' Run hours start at zero, like the stock counts that follow.
            _RunHours = 0
            _Notes = ""
            _UnitItemStamp = ""
            _LocationItemStamp = ""
            _MinInStock = 0
            _MaxInStock = 0
            _InStock = 0
            ' The expiry date defaults to today's local date, the same as in the not-found branch,
            ' while _IsExpiryDate stays False.
            _ExpiryDate = Date.Today
            _CatalogNumber = ""
            ' The price starts as a Single zero, matching the not-found branch.
            _CatalogPrice = CSng(0.00)
            _CatalogPartDetails = ""
            ' The three computed stock figures are set to zero here instead of calling the methods
            ' the found path uses, so no query runs on this path.
            _RequiredToStock = 0
            _OrderedToStock = 0
            _Transferred = 0
            ' The manufacturer and drawing stamps start empty, and the children below do not use
            ' them.
            _ManufacturerItemStamp = ""
            _DrawingItemStamp = ""
            _Replaced = ""
            _ComponentType = ""
            ' These are the same child defaults as in the not-found branch, so both blank states
            ' start with equivalent objects.
            Unit = New clsMAUnit(_ConnectionString, _VesselsConnectionString)
            ' The location is built from the connection string alone, which may be empty on this
            ' path because nothing checked it.
            Location = New clsMALocation(_ConnectionString)
            ' The manufacturer address is built with the connection string and True, the same
            ' arguments as in the not-found branch.
            Manufacturer = New clsMAAddress(_ConnectionString, True)
            DrawingDefault = New clsMADrawing(_ConnectionString)
            ' The drawing list is created with its parameterless constructor, so it has no
            ' component stamp or connection string at this point.
            Drawings = New clsMADrawingList()

        End If

    End Sub


End Class
