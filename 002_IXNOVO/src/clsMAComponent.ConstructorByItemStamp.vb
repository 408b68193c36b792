' Builds a component object from one row of the MAComponents table, keyed by its item stamp, or
' sets up a blank component when there is no stamp or no matching row. With a stamp and a
' connection string, the constructor runs one parameterized query and copies the columns into
' backing fields. Depending on UploadData and UploadQuantities, it then fills the three stock
' quantities and builds the Unit, Location, Manufacturer and drawing members from the stamps it
' just read. When no row is found, or no stamp is given, every field gets a fixed default,
' including an RTF remarks template, and the related members are built with their short
' constructors. A new stamp is generated only in the no-stamp case, and _IsFound is True only when
' a row was read. Database errors are shown in a message box and not rethrown.
Partial Public Class clsMAComponent
    Implements IDisposable

    ''' <summary>
    ''' There are three outcomes. A non-empty stamp whose row exists loads from the database. A
    ''' non-empty stamp with no row gets defaults but keeps the requested stamp. An empty stamp gets
    ''' a new GUID and defaults. UploadData and UploadQuantities only matter in the first case.
    ''' UploadQuantities is read only when UploadData is True, so passing UploadData False zeroes
    ''' the quantities whatever UploadQuantities says. Language is stored unchanged in every branch
    ''' that reaches a result.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, ByVal VesselsConnectionString As String, ByVal Language As String, Optional ByVal UploadData As Boolean = True, Optional UploadQuantities As Boolean = True)

        ' In Visual Basic, comparing a Nothing string with "" gives True, so a Nothing stamp takes
        ' the same new-component branch as an empty one.
        If ItemStamp <> "" Then
            ' The stamp and both connection strings are set before the connection check. If
            ' VesselConnectionString is empty, these three assignments are the only ones made, and
            ' every other field keeps its type default, with Unit, Location and the other members
            ' left as Nothing.
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            _VesselsConnectionString = VesselsConnectionString

            ' The whole database path, including the not-found defaults, depends on this check. An
            ' empty or Nothing connection string skips it entirely.
            If _ConnectionString <> "" Then
                Dim myConnectionString As String = _ConnectionString
                Dim myConnection As New SqlClient.SqlConnection(myConnectionString)
                ' The stamp is compared for equality only. If several rows shared a stamp, the
                ' single Read below would take whichever row the server returns first and ignore
                ' the rest.
                Dim mySQLText As String = "SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
                Dim myCommand As New SqlClient.SqlCommand(mySQLText, myConnection)

                ' The stamp is sent as a parameter and not concatenated into the SQL text.
                ' AddWithValue infers the parameter type from the .NET String value.
                myCommand.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)

                Try
                    myConnection.Open()
                    Dim myReader As SqlClient.SqlDataReader = myCommand.ExecuteReader()

                    ' A single Read decides between the loaded branch and the not-found branch.
                    ' Exactly one row is consumed.
                    If myReader.Read Then
                        ' These flag columns are assigned to Boolean fields through Visual Basic's
                        ' late conversion from Object. A DBNull value in any of them raises
                        ' InvalidCastException, which jumps to the Catch and leaves the later
                        ' fields unset.
                        _IsDeleted = myReader("MAC_IsDeleted")
                        _IsLocked = myReader("MAC_IsLocked")
                        _IsPart = myReader("MAC_IsPart")
                        _IsRunHours = myReader("MAC_IsRunHours")
                        _IsExpiryDate = myReader("MAC_IsExpiryDate")
                        _IsCriticalEquipment = myReader("MAC_IsCriticalEquipment")
                        ' This line assigns through the IsUsed property, while the other branches
                        ' write the _IsUsed backing field directly. Any logic in that property's
                        ' setter therefore runs only when a row is loaded.
                        IsUsed = myReader("MAC_IsUsed")
                        _IsReportRequired = myReader("MAC_IsReportRequired")
                        ' ToString turns a DBNull column into an empty string, so text columns
                        ' never fail on NULL the way the flag and numeric columns do.
                        _ComponentNumber = myReader("MAC_ComponentNumber").ToString
                        _ComponentNumberOwner = myReader("MAC_ComponentNumberOwner").ToString
                        _ComponentTreeNumber = myReader("MAC_ComponentTreeNumber").ToString
                        ' GetIsSpareComponent and HaveComponentParts are called at this point,
                        ' after the flags and the three number fields are assigned but before the
                        ' titles, stock and catalog fields below. They run while myReader is still
                        ' open.
                        _IsSpareComponent = GetIsSpareComponent()
                        _HaveParts = HaveComponentParts()
                        ' _IsFound is set True only in this branch. It is False both for a missing
                        ' row and for a brand-new component, which separates a loaded component
                        ' from the other two cases.
                        _IsFound = True
                        ' These values do not come from the table. A freshly loaded component
                        ' always starts unsearched, with an empty default number, whatever was
                        ' stored.
                        _IsSearched = False
                        _ComponentNumberDefault = ""
                        _Language = Language
                        ' Both title columns are read, and Language is stored beside them for
                        ' later use. No choice between the two titles is made in this constructor.
                        _ComponentTitleUni = myReader("MAC_ComponentTitleUni").ToString
                        _ComponentTitleEng = myReader("MAC_ComponentTitleEng").ToString
                        _DeviceTitle = myReader("MAC_DeviceTitle").ToString
                        _Remarks = myReader("MAC_Remarks").ToString
                        _OwnerCodeNumber = myReader("MAC_OwnerCodeNumber").ToString
                        _CodeNumber = myReader("MAC_CodeNumber").ToString
                        ' The run-hours and stock counts are assigned without ToString, so a NULL
                        ' in MAC_RunHours, MAC_MinInStock, MAC_MaxInStock or MAC_InStock throws
                        ' and ends loading in the Catch.
                        _RunHours = myReader("MAC_RunHours")
                        _Notes = myReader("MAC_Notes").ToString
                        ' These stamps are kept as strings. When UploadData is True they are
                        ' passed to the related objects' constructors below, and an empty stamp
                        ' from a NULL column is passed on unchanged.
                        _UnitItemStamp = myReader("MAC_UnitItemStamp").ToString
                        _LocationItemStamp = myReader("MAC_LocationItemStamp").ToString
                        _MinInStock = myReader("MAC_MinInStock")
                        _MaxInStock = myReader("MAC_MaxInStock")
                        _InStock = myReader("MAC_InStock")

                        ' A NULL expiry date cannot convert to Date, so it throws. The other two
                        ' branches use Date.Today instead, which is today's date with a midnight
                        ' time part.
                        _ExpiryDate = myReader("MAC_ExpiryDate")
                        _CatalogNumber = myReader("MAC_CatalogNumber").ToString
                        ' The catalog price goes through the same implicit numeric conversion as
                        ' the stock counts, so NULL fails here as well.
                        _CatalogPrice = myReader("MAC_CatalogPrice")
                        _CatalogPartDetails = myReader("MAC_CatalogPartDetails").ToString
                        _ManufacturerItemStamp = myReader("MAC_ManufacturerItemStamp").ToString
                        _DrawingItemStamp = myReader("MAC_DrawingItemStamp").ToString
                        ' MAC_Replaced and MAC_ComponentType are read with ToString, so NULL
                        ' becomes an empty string, the same value the default branches assign.
                        _Replaced = myReader("MAC_Replaced").ToString
                        _ComponentType = myReader("MAC_ComponentType").ToString

                        ' UploadData chooses between filling the related members from the stamps
                        ' read above and creating them with their short constructors. Either way,
                        ' all five members and the three quantities are assigned before the reader
                        ' is closed.
                        If UploadData Then
                            'Load MAJobs quantities to this component
                            If UploadQuantities Then
                                ' The three quantity getters are called only when both flags are
                                ' True. Otherwise the quantities are fixed at 0 without touching
                                ' the database again.
                                _RequiredToStock = GetRequiredToStockNumber()
                                _OrderedToStock = GetOrderedToStockNumber()
                                _Transferred = GetTransfersStockNumber()
                            Else
                                _RequiredToStock = 0
                                _OrderedToStock = 0
                                _Transferred = 0
                            End If
                            ' Each related object gets the stamp just read from the row.
                            ' DrawingDefault also gets this component's stamp, and Drawings gets
                            ' only the component stamp. The trailing False is passed to each of
                            ' the first four constructors.
                            Unit = New clsMAUnit(_UnitItemStamp, _ConnectionString, _VesselsConnectionString, False)
                            Location = New clsMALocation(_LocationItemStamp, _ConnectionString, False)
                            Manufacturer = New clsMAAddress(_ManufacturerItemStamp, _ConnectionString, False)
                            DrawingDefault = New clsMADrawing(_DrawingItemStamp, _ItemStamp, _ConnectionString, False)
                            ' The drawing list is built from this component's own stamp and the
                            ' vessel connection string, not from _DrawingItemStamp.
                            Drawings = New clsMADrawingList(_ItemStamp, _ConnectionString)
                        Else
                            ' With UploadData False, the quantities and related members match the
                            ' not-found and new-component defaults, but the scalar fields above
                            ' still hold the row's values and _IsFound stays True.
                            _RequiredToStock = 0
                            _OrderedToStock = 0
                            _Transferred = 0
                            ' Unit is the only related member built with the second connection
                            ' string. The others take only the vessel connection string.
                            Unit = New clsMAUnit(_ConnectionString, _VesselsConnectionString)
                            Location = New clsMALocation(_ConnectionString)
                            Manufacturer = New clsMAAddress(_ConnectionString, True)
                            DrawingDefault = New clsMADrawing(_ConnectionString)
                            Drawings = New clsMADrawingList()
                        End If
                    Else
                        ' ItemStamp is not found!
                        _ConnectionString = VesselConnectionString
                        ' Both connection strings are assigned again here, with the same values
                        ' already stored at the top of the constructor. _ItemStamp keeps the
                        ' requested stamp, so a missing row leaves an object that has the caller's
                        ' stamp but _IsFound False.
                        _VesselsConnectionString = VesselsConnectionString
                        _IsDeleted = False
                        _IsLocked = False
                        _IsPart = False
                        _IsRunHours = False
                        _IsExpiryDate = False
                        _IsCriticalEquipment = False
                        ' Unlike the loaded branch, this writes the _IsUsed backing field directly
                        ' and bypasses the IsUsed property.
                        _IsUsed = False
                        _IsReportRequired = False
                        _IsSpareComponent = False
                        _HaveParts = False
                        _IsFound = False
                        _IsSearched = False
                        _ComponentTreeNumber = ""
                        _ComponentNumberOwner = ""
                        _ComponentNumberDefault = ""
                        _ComponentNumber = ""
                        _CodeNumber = ""
                        _ComponentTitleUni = ""
                        _ComponentTitleEng = ""
                        _DeviceTitle = ""
                        ' _Remarks starts as an RTF document with empty labelled lines for
                        ' Manufacturer, Model, Serial no, Year of production, Spare parts supplier
                        ' and Additional details. The same literal appears in the new-component
                        ' branch, so any change to the template has to be made in both places to
                        ' keep them identical.
                        _Remarks = "{\rtf1\deff0 \stshfdbch3\stshfloch2\stshfhich2\stshfbi1{\fonttbl{\f0\fcharset238 Calibri;}{\fbiminor\f1\fcharset238 Times New Roman;}{\fhiminor\f2\fcharset238 Calibri;}" &
                        "{\fdbminor\f3\fcharset238 Times New Roman;}{\f4\fcharset238 Times New Roman;}{\f5\fcharset238 Arial;}}{\colortbl ;\red0\green0\blue0 ;\red0\green0\blue255 ;}" &
                        "{\*\defchp \fcs1\f1\fcs1\f1\hich\af2\loch\af2\dbch\af3\cgrid1\fs24}{\*\defpap \widctlpar}" &
                        "{\stylesheet {\ql\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs24\cf1 Normal;}{\*\cs1\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs16 Default Paragraph Font;}" &
                        "{\*\cs2\sbasedon1\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs16\cf1 Line Number;}{\*\cs3\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs24\ul\cf2 Hyperlink;}" &
                        "{\*\ts4\tsrowd\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs24\ql\tscellpaddfl3\tscellpaddl108\tscellpaddfb3\tscellpaddfr3\tscellpaddr108\tscellpaddft3\tsvertalt\cltxlrtb Normal Table;}" &
                        "{\*\ts5\tsrowd\sbasedon4\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs24\ql\trbrdrt\brdrs\brdrw10\trbrdrl\brdrs\brdrw10\trbrdrb\brdrs\brdrw10\trbrdrr\brdrs\brdrw10\trbrdrh\brdrs\brdrw10\trbrdrv\brdrs\brdrw10\tscellpaddfl3\tscellpaddl108\tscellpaddfr3\tscellpaddr108\tsvertalt\cltxlrtb Table Simple 1;}}" &
                        "{\*\listoverridetable}{\info{\creatim\yr2024\mo2\dy24\hr23\min20}{\version1}}\nouicompat\htmautsp\splytwnine\sectd" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Manufacturer: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Model: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Serial no: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Year of production: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Spare parts supplier: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Additional details: }\fcs1\af1\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs16\par{\*\themedata " & vbCrLf &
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

                        ' From here on, the numbers are zero, the strings are empty, and the
                        ' expiry date is today. This is the same set of values the new-component
                        ' branch assigns.
                        _OwnerCodeNumber = ""
                        _RunHours = 0
                        _Notes = ""
                        _UnitItemStamp = ""
                        _LocationItemStamp = ""
                        _MinInStock = 0
                        _MaxInStock = 0
                        _InStock = 0
                        ' Date.Today gives today's date with the time part at midnight, so a
                        ' not-found component reports today as its expiry date instead of leaving
                        ' it unset.
                        _ExpiryDate = Date.Today
                        _CatalogNumber = ""
                        _CatalogPrice = 0
                        _CatalogPartDetails = ""
                        ' The quantities are zeroed here without calling the quantity getters,
                        ' because there is no stored row to total against.
                        _RequiredToStock = 0
                        _OrderedToStock = 0
                        _Transferred = 0
                        _ManufacturerItemStamp = ""
                        _DrawingItemStamp = ""
                        _Replaced = ""
                        _ComponentType = ""
                        ' Language is stored in this branch as well, so it is set in all three
                        ' outcomes whenever the database path or the new-component path runs.
                        _Language = Language
                        ' These are the same short constructor calls used when UploadData is
                        ' False, so a missing row and an unloaded row end up with identical
                        ' related members.
                        Unit = New clsMAUnit(_ConnectionString, _VesselsConnectionString)
                        Location = New clsMALocation(_ConnectionString)
                        Manufacturer = New clsMAAddress(_ConnectionString, True)
                        DrawingDefault = New clsMADrawing(_ConnectionString)
                        Drawings = New clsMADrawingList()
                    End If
                    ' The reader is closed before its connection. After an exception the Catch
                    ' closes the connection.
                    myReader.Close()
                    ' This close is reached only when everything in the Try succeeds. The reader
                    ' and connection are closed explicitly; neither is wrapped in Using.
                    myConnection.Close()
                Catch exc As Exception
                    ' The exception is swallowed after the message box. The constructor still
                    ' returns normally, fields assigned before the failing line keep their values,
                    ' and later fields stay at their type defaults, including the related members
                    ' if the failure came before them.
                    myConnection.Close()
                    ' The message box uses DevExpress XtraMessageBox with the exception text and a
                    ' fixed caption, so any constructor failure shows a modal dialog on the
                    ' calling thread.
                    DevExpress.XtraEditors.XtraMessageBox.Show(exc.Message.ToString, "clsMAComponent_New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

            End If
        Else
            ' Creating ItemStamp for new defined component
            _ItemStamp = Guid.NewGuid.ToString

            ' A new component keeps both connection strings so later calls on the object can reach
            ' the database, even though nothing is read here.
            _ConnectionString = VesselConnectionString
            _VesselsConnectionString = VesselsConnectionString
            ' These defaults match the not-found branch value for value, including _IsFound False.
            ' The only difference is that _ItemStamp is the newly generated GUID string in its
            ' default hyphenated 36-character form.
            _IsDeleted = False
            _IsLocked = False
            _IsPart = False
            _IsRunHours = False
            _IsExpiryDate = False
            _IsCriticalEquipment = False
            ' As in the not-found branch, the backing field is written directly instead of through
            ' the IsUsed property.
            _IsUsed = False
            _IsReportRequired = False
            _IsSpareComponent = False
            _HaveParts = False
            _IsFound = False
            _IsSearched = False
            _ComponentNumber = ""
            _ComponentTreeNumber = ""
            _ComponentNumberOwner = ""
            _ComponentNumberDefault = ""
            _CodeNumber = ""
            _ComponentTitleUni = ""
            _ComponentTitleEng = ""
            _DeviceTitle = ""
            ' This is the same RTF remarks template as the not-found branch, with empty labelled
            ' lines ready for the user to fill in.
            _Remarks = "{\rtf1\deff0 \stshfdbch3\stshfloch2\stshfhich2\stshfbi1{\fonttbl{\f0\fcharset238 Calibri;}{\fbiminor\f1\fcharset238 Times New Roman;}{\fhiminor\f2\fcharset238 Calibri;}" &
                        "{\fdbminor\f3\fcharset238 Times New Roman;}{\f4\fcharset238 Times New Roman;}{\f5\fcharset238 Arial;}}{\colortbl ;\red0\green0\blue0 ;\red0\green0\blue255 ;}" &
                        "{\*\defchp \fcs1\f1\fcs1\f1\hich\af2\loch\af2\dbch\af3\cgrid1\fs24}{\*\defpap \widctlpar}" &
                        "{\stylesheet {\ql\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs24\cf1 Normal;}{\*\cs1\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs16 Default Paragraph Font;}" &
                        "{\*\cs2\sbasedon1\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs16\cf1 Line Number;}{\*\cs3\fcs1\af4\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs24\ul\cf2 Hyperlink;}" &
                        "{\*\ts4\tsrowd\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs24\ql\tscellpaddfl3\tscellpaddl108\tscellpaddfb3\tscellpaddfr3\tscellpaddr108\tscellpaddft3\tsvertalt\cltxlrtb Normal Table;}" &
                        "{\*\ts5\tsrowd\sbasedon4\fcs1\af1\ltrch\fcs0\hich\af2\dbch\af3\loch\f2\fs24\ql\trbrdrt\brdrs\brdrw10\trbrdrl\brdrs\brdrw10\trbrdrb\brdrs\brdrw10\trbrdrr\brdrs\brdrw10\trbrdrh\brdrs\brdrw10\trbrdrv\brdrs\brdrw10\tscellpaddfl3\tscellpaddl108\tscellpaddfr3\tscellpaddr108\tsvertalt\cltxlrtb Table Simple 1;}}" &
                        "{\*\listoverridetable}{\info{\creatim\yr2024\mo2\dy24\hr23\min20}{\version1}}\nouicompat\htmautsp\splytwnine\sectd" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Manufacturer: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Model: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Serial no: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Year of production: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Spare parts supplier: }\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\par" &
                        "\pard\plain\ql{\fcs1\af5\ltrch\fcs0\hich\af5\dbch\af3\loch\f5\fs16\cf1 Additional details: }\fcs1\af1\ltrch\fcs0\hich\af4\dbch\af3\loch\f4\fs16\par{\*\themedata " & vbCrLf &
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

            ' The numeric fields start at 0 and the strings start empty, so a new component has no
            ' stock, price or run hours until they are set elsewhere.
            _OwnerCodeNumber = ""
            _RunHours = 0
            _Notes = ""
            _UnitItemStamp = ""
            _LocationItemStamp = ""
            _MinInStock = 0
            _MaxInStock = 0
            _InStock = 0
            ' The expiry date defaults to today at midnight, matching the not-found branch.
            _ExpiryDate = Date.Today
            _CatalogNumber = ""
            _CatalogPrice = 0
            _CatalogPartDetails = ""
            ' The stock quantities are zeroed directly. UploadData and UploadQuantities have no
            ' effect on a new component.
            _RequiredToStock = 0
            _OrderedToStock = 0
            _Transferred = 0
            _ManufacturerItemStamp = ""
            _DrawingItemStamp = ""
            _Replaced = ""
            _ComponentType = ""
            _Language = Language
            ' The related members are built with the same short constructors as in the not-found
            ' branch, so they carry the connection strings but no stamps from this component.
            Unit = New clsMAUnit(_ConnectionString, _VesselsConnectionString)
            Location = New clsMALocation(_ConnectionString)
            Manufacturer = New clsMAAddress(_ConnectionString, True)
            DrawingDefault = New clsMADrawing(_ConnectionString)
            ' Drawings is created with its parameterless constructor in every branch except a
            ' loaded row with UploadData True, which is the only case that passes the component
            ' stamp to it.
            Drawings = New clsMADrawingList()
        End If

    End Sub

End Class
