''' <summary>
''' Holds one requisition order header row of the ROHeaders table and moves it between memory, the
''' vessel database and e-mail. The second constructor loads a row by its item stamp, or falls back
''' to a blank record with a fresh GUID; the first always starts blank. UpdateNew, UpdateEdit and
''' UpdateDelete each check whether the row exists before inserting, overwriting or soft-deleting
''' it. Each then records the outcome on ExportLogger together with the sync file name, and returns
''' the affected row count, a negative code, or 0 after an exception. SendFixedOrder stamps the
''' sending status and signer without logging, while SendMailApproved and SendMailMonit e-mail the
''' technical manager a PDF printout and need Vessel to be set first.
''' </summary>
Public Class _clsExRORequisitionOrderHeader
    Implements IDisposable

    ''' <summary>
    ''' Explicit backing field for ApprovedBySignature, initialised to "" at declaration. It is
    ''' therefore "" on the constructor paths that never assign it, which are the not-found and
    ''' empty-stamp branches of the second constructor. It maps to the ROH_ApprovedBySingature
    ''' column.
    ''' </summary>
    Private _ApproverdBySingature As String = ""

    ''' <summary>
    ''' Identifies the export logger entry; the same value is handed to the clsExportLogger created
    ''' in each constructor. Each auto-implemented property here has a hidden backing field named
    ''' with a leading underscore, and the class reads and writes those fields directly rather than
    ''' going through the property.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key of the ROHeaders row, matched as ROH_ItemStamp in every query. New records get a GUID
    ''' string, and the not-found path of the second constructor replaces the caller's stamp with a
    ''' fresh GUID, so after construction it may differ from the argument.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag; UpdateDelete sets it True and writes only this column. UpdateEdit never
    ''' writes ROH_IsDeleted, so a deleted row cannot be restored through it.
    ''' </summary>
    Public Property IsDeleted As Boolean
    Public Property IsUrgent As Boolean
    ''' <summary>
    ''' True for freshly created records but False when a loaded column is NULL. UpdateEdit writes
    ''' it only when it picks one of the Office statements.
    ''' </summary>
    Public Property IsReaded As Boolean
    Public Property IsReadedTechnicalManager As Boolean
    Public Property IsApproved As Boolean
    ''' <summary>
    ''' Persisted as ROH_Count; a NULL column loads as 0.
    ''' </summary>
    Public Property Count As Integer
    Public Property Language As String
    ''' <summary>
    ''' Also used as the PDF file name by both mail methods and as the key for loading order lines
    ''' in SendMailMonit.
    ''' </summary>
    Public Property RequisitionOrderNumber As String
    Public Property RequisitionOrderTitle As String
    Public Property GeneralDepartment As String
    ''' <summary>
    ''' Loaded as "Consumables" when the column is NULL, but new records start with "", so the two
    ''' ways of arriving at an unset component give different values.
    ''' </summary>
    Public Property ComponentNumber As String
    ''' <summary>
    ''' Stored in the ROH_MachineryDescription column. After a load it holds the plain-text remarks
    ''' of the component named by TechnicalDescriptionComponentItemStamp, not the value read from
    ''' that column.
    ''' </summary>
    Public Property TechnicalDescriptionCard As String
    Public Property CreatedBySingature As String
    ''' <summary>
    ''' SendFixedOrder overwrites this with the signature of the current application user before
    ''' writing it to the database.
    ''' </summary>
    Public Property OrderedBySingature As String
    ''' <summary>
    ''' Plain get and set over the field declared at the top of the class; the mail text of
    ''' SendMailApproved reads that field directly.
    ''' </summary>
    Public Property ApprovedBySignature As String
        Get
            Return _ApproverdBySingature
        End Get
        Set(value As String)
            _ApproverdBySingature = value
        End Set
    End Property
    Public Property ReadedByTechnicalManagerSingature As String
    ''' <summary>
    ''' Every date defaults to Date.Today, midnight of the current local day, both for new records
    ''' and for NULL columns. After loading, a NULL in the database therefore looks the same as a
    ''' date set to today.
    ''' </summary>
    Public Property DateIssue As Date
    Public Property DateOrder As Date
    Public Property DateDelivery As Date
    Public Property DateSending As Date
    Public Property DateReceiving As Date
    ''' <summary>
    ''' The properties ending in ItemStamp hold keys of related records as strings, with "" meaning
    ''' none.
    ''' </summary>
    Public Property VendorItemStamp As String
    Public Property DeliveryPlaceItemStamp As String
    Public Property DeliveryConditions As String
    Public Property AgentItemStamp As String
    ''' <summary>
    ''' Key of the technical manager address. Both mail methods return -1 without sending when it is
    ''' "", and the second constructor uses it to load TechnicalManager.
    ''' </summary>
    Public Property TechnicalManagerItemStamp As String
    Public Property InvoicingAddressItemStamp As String
    Public Property Remarks As String
    Public Property OrderStatus As String
    ''' <summary>
    ''' SendFixedOrder sets this to "Sent fixed"; the Update methods write whatever value it holds.
    ''' </summary>
    Public Property SendingStatus As String
    Public Property ReceivingStatus As String
    Public Property TechnicalDescriptionComponentItemStamp As String
    Public Property ManufacturerComponentItemStamp As String
    ''' <summary>
    ''' Flag, date and signer of a reminder; SendMailMonit quotes MonitBySignature in its message
    ''' body, and the signer is stored in ROH_MonitBySingature.
    ''' </summary>
    Public Property IsMonit As Boolean
    Public Property DateMonit As Date
    Public Property MonitBySignature As String
    ''' <summary>
    ''' Connection string of the vessel database holding ROHeaders. When it is "", the second
    ''' constructor loads nothing, and every database method returns -4 without opening a
    ''' connection.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Second connection string, passed on to clsMAComponent when building the description card and
    ''' to the order line list in SendMailMonit; this class never opens it itself.
    ''' </summary>
    Public Property VesselsConnectionString As String
    ''' <summary>
    ''' Address record of the technical manager. Each constructor branch that sets it creates a new
    ''' clsMAAddress, and both mail methods reload it from TechnicalManagerItemStamp before reading
    ''' ContactEmail.
    ''' </summary>
    Public TechnicalManager As clsMAAddress
    ''' <summary>
    ''' Assigned only by the first constructor. The mail methods read the SMTP settings, sender
    ''' address, vessel name and export folder from it, so with the second constructor a caller must
    ''' set this field before calling them.
    ''' </summary>
    Public Vessel As clsVessel

    ''' <summary>
    ''' Receives the outcome of UpdateNew, UpdateEdit and UpdateDelete. Synchronized becomes "Y" or
    ''' "Err", SyncError gets a negative code or an exception message, and SyncFileName gets the
    ''' caller's file name. UpdateEditEntry(False) is called after those fields are set on every
    ''' path.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Builds a blank header for a new requisition order on the given vessel, reading nothing from
    ''' the database. It gets a fresh GUID key, empty strings, False flags apart from IsReaded, and
    ''' Date.Today for every date. Nothing is stored until UpdateNew is called.
    ''' </summary>
    Public Sub New(parVessel As clsVessel, ExportLoggerItemStamp As String, VesselConnectionString As String, VesselsConnectionString As String)
        ' Created first so the logger exists on every path; it is bound to the vessel connection,
        ' not to VesselsConnectionString.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        Me._ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A new GUID makes the key unique without a database round trip, which lets UpdateNew rely
        ' on its existence check to tell a new row from an existing one.
        Me._ItemStamp = System.Guid.NewGuid().ToString()
        Me._ConnectionString = VesselConnectionString
        Me._VesselsConnectionString = VesselsConnectionString
        Me._IsDeleted = False
        Me._IsUrgent = False
        ' New orders start as read, while a loaded row with a NULL column starts as unread.
        Me._IsReaded = True
        Me._IsApproved = False
        Me._Count = 0
        Me._Language = ""
        Me._RequisitionOrderNumber = ""
        Me._RequisitionOrderTitle = ""
        Me._GeneralDepartment = ""
        Me._ComponentNumber = ""
        Me._TechnicalDescriptionCard = ""
        Me._CreatedBySingature = ""
        Me._OrderedBySingature = ""
        Me._ApproverdBySingature = ""
        Me._IsReadedTechnicalManager = False
        Me._ReadedByTechnicalManagerSingature = ""
        Me._DateIssue = Date.Today
        Me._DateOrder = Date.Today
        Me._DateDelivery = Date.Today
        Me._DateSending = Date.Today
        Me._DateReceiving = Date.Today
        Me._VendorItemStamp = ""
        Me._DeliveryPlaceItemStamp = ""
        Me._DeliveryConditions = ""
        Me._AgentItemStamp = ""
        Me._TechnicalManagerItemStamp = ""
        Me._InvoicingAddressItemStamp = ""
        Me._Remarks = ""
        Me._OrderStatus = ""
        Me._SendingStatus = ""
        Me._ReceivingStatus = ""
        Me._TechnicalDescriptionComponentItemStamp = ""
        Me._ManufacturerComponentItemStamp = ""
        Me._IsMonit = False
        Me._DateMonit = Date.Today
        Me._MonitBySignature = ""
        ' Built from the connection string alone, since no technical manager stamp exists yet; the
        ' blank paths of the second constructor make the same call.
        TechnicalManager = New clsMAAddress(Me._ConnectionString, True)
        Me.Vessel = parVessel
    End Sub
    ''' <summary>
    ''' Loads the header whose key is ItemStamp from ROHeaders. An empty ItemStamp gives a blank
    ''' record, and a stamp not found gives a blank record with a new GUID. An empty connection
    ''' string keeps only the two stamps and the connection strings. Every other field is then left
    ''' at its type default (Nothing, False, 0 or the minimum date), and TechnicalManager stays
    ''' unset.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String, VesselsConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        If ItemStamp <> "" Then
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = VesselConnectionString
            Me._VesselsConnectionString = VesselsConnectionString
            If Me._ConnectionString <> "" Then
                Dim connectionString As String = Me._ConnectionString
                ' A new connection is opened for each call; the object keeps no connection between
                ' methods.
                Dim ROHeadersConnection As New SqlClient.SqlConnection(connectionString)
                Dim ROHeadersSQL As String = "SELECT * FROM ROHeaders WHERE ROH_ItemStamp=@ROH_ItemStamp"
                Dim ROHeadersCommand As New SqlClient.SqlCommand(ROHeadersSQL, ROHeadersConnection)
                ROHeadersCommand.Parameters.AddWithValue("@ROH_ItemStamp", Me._ItemStamp)
                ' Any exception from opening, reading or the description lookup is shown in a
                ' message box and not rethrown, so the constructor still returns an object that
                ' may be only partly filled.
                Try
                    ROHeadersConnection.Open()
                    Dim ROHeadersReader As SqlClient.SqlDataReader = ROHeadersCommand.ExecuteReader()
                    ' Read() returns False when no row matches; that case takes the blank-record
                    ' branch below instead of raising an error.
                    If (ROHeadersReader.Read()) Then
                        ' Every column follows the same pattern: NULL becomes a fixed default,
                        ' otherwise the value is taken as is. The defaults are "" for text, False
                        ' for flags, 0 for the count and Date.Today for dates. Flags, the count
                        ' and dates rely on implicit conversion from the reader's Object value, so
                        ' a column of an incompatible type throws and ends in the Catch.
                        If ROHeadersReader("ROH_ItemStamp") Is DBNull.Value Then
                            Me._ItemStamp = ""
                        Else
                            Me._ItemStamp = ROHeadersReader("ROH_ItemStamp").ToString()
                        End If
                        If ROHeadersReader("ROH_IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = ROHeadersReader("ROH_IsDeleted")
                        End If
                        If ROHeadersReader("ROH_IsUrgent") Is DBNull.Value Then
                            Me._IsUrgent = False
                        Else
                            Me._IsUrgent = ROHeadersReader("ROH_IsUrgent")
                        End If
                        If ROHeadersReader("ROH_IsReaded") Is DBNull.Value Then
                            Me._IsReaded = False
                        Else
                            Me._IsReaded = ROHeadersReader("ROH_IsReaded")
                        End If
                        If ROHeadersReader("ROH_IsReadedTechnicalManager") Is DBNull.Value Then
                            Me._IsReadedTechnicalManager = False
                        Else
                            Me._IsReadedTechnicalManager = ROHeadersReader("ROH_IsReadedTechnicalManager")
                        End If
                        If ROHeadersReader("ROH_IsApproved") Is DBNull.Value Then
                            Me._IsApproved = False
                        Else
                            Me._IsApproved = ROHeadersReader("ROH_IsApproved")
                        End If
                        If ROHeadersReader("ROH_Count") Is DBNull.Value Then
                            Me._Count = 0
                        Else
                            Me._Count = ROHeadersReader("ROH_Count")
                        End If
                        If ROHeadersReader("ROH_Language") Is DBNull.Value Then
                            Me._Language = ""
                        Else
                            Me._Language = ROHeadersReader("ROH_Language").ToString()
                        End If
                        If ROHeadersReader("ROH_RequisitionOrderNumber") Is DBNull.Value Then
                            Me._RequisitionOrderNumber = ""
                        Else
                            Me._RequisitionOrderNumber = ROHeadersReader("ROH_RequisitionOrderNumber").ToString()
                        End If
                        If ROHeadersReader("ROH_RequisitionOrderTitle") Is DBNull.Value Then
                            Me._RequisitionOrderTitle = ""
                        Else
                            Me._RequisitionOrderTitle = ROHeadersReader("ROH_RequisitionOrderTitle").ToString()
                        End If
                        If ROHeadersReader("ROH_GeneralDepartment") Is DBNull.Value Then
                            Me._GeneralDepartment = ""
                        Else
                            Me._GeneralDepartment = ROHeadersReader("ROH_GeneralDepartment").ToString()
                        End If
                        ' Unlike every other text column, a NULL component number becomes
                        ' "Consumables" rather than "".
                        If ROHeadersReader("ROH_ComponentNumber") Is DBNull.Value Then
                            Me._ComponentNumber = "Consumables"
                        Else
                            Me._ComponentNumber = ROHeadersReader("ROH_ComponentNumber").ToString()
                        End If
                        ' This value is discarded a few steps later, when the description card is
                        ' rebuilt from the component record.
                        If ROHeadersReader("ROH_MachineryDescription") Is DBNull.Value Then
                            Me._TechnicalDescriptionCard = ""
                        Else
                            Me._TechnicalDescriptionCard = ROHeadersReader("ROH_MachineryDescription").ToString()
                        End If
                        If ROHeadersReader("ROH_CreatedBySingature") Is DBNull.Value Then
                            Me._CreatedBySingature = ""
                        Else
                            Me._CreatedBySingature = ROHeadersReader("ROH_CreatedBySingature").ToString()
                        End If
                        If ROHeadersReader("ROH_OrderedBySingature") Is DBNull.Value Then
                            Me._OrderedBySingature = ""
                        Else
                            Me._OrderedBySingature = ROHeadersReader("ROH_OrderedBySingature").ToString()
                        End If
                        If ROHeadersReader("ROH_ApprovedBySingature") Is DBNull.Value Then
                            Me._ApproverdBySingature = ""
                        Else
                            Me._ApproverdBySingature = ROHeadersReader("ROH_ApprovedBySingature").ToString()
                        End If
                        If ROHeadersReader("ROH_ReadedByTechnicalManagerSingature") Is DBNull.Value Then
                            Me._ReadedByTechnicalManagerSingature = ""
                        Else
                            Me._ReadedByTechnicalManagerSingature = ROHeadersReader("ROH_ReadedByTechnicalManagerSingature").ToString()
                        End If
                        If ROHeadersReader("ROH_DateIssue") Is DBNull.Value Then
                            Me._DateIssue = Date.Today
                        Else
                            Me._DateIssue = ROHeadersReader("ROH_DateIssue")
                        End If
                        If ROHeadersReader("ROH_DateOrder") Is DBNull.Value Then
                            Me._DateOrder = Date.Today
                        Else
                            Me._DateOrder = ROHeadersReader("ROH_DateOrder")
                        End If
                        If ROHeadersReader("ROH_DateDelivery") Is DBNull.Value Then
                            Me._DateDelivery = Date.Today
                        Else
                            Me._DateDelivery = ROHeadersReader("ROH_DateDelivery")
                        End If
                        If ROHeadersReader("ROH_DateSending") Is DBNull.Value Then
                            Me._DateSending = Date.Today
                        Else
                            Me._DateSending = ROHeadersReader("ROH_DateSending")
                        End If
                        If ROHeadersReader("ROH_DateReceiving") Is DBNull.Value Then
                            Me._DateReceiving = Date.Today
                        Else
                            Me._DateReceiving = ROHeadersReader("ROH_DateReceiving")
                        End If
                        If ROHeadersReader("ROH_VendorItemStamp") Is DBNull.Value Then
                            Me._VendorItemStamp = ""
                        Else
                            Me._VendorItemStamp = ROHeadersReader("ROH_VendorItemStamp").ToString()
                        End If
                        If ROHeadersReader("ROH_DeliveryPlaceItemStamp") Is DBNull.Value Then
                            _DeliveryPlaceItemStamp = ""
                        Else
                            _DeliveryPlaceItemStamp = ROHeadersReader("ROH_DeliveryPlaceItemStamp").ToString()
                        End If
                        If ROHeadersReader("ROH_DeliveryConditions") Is DBNull.Value Then
                            _DeliveryConditions = ""
                        Else
                            _DeliveryConditions = ROHeadersReader("ROH_DeliveryConditions").ToString()
                        End If
                        If ROHeadersReader("ROH_AgentItemStamp") Is DBNull.Value Then
                            Me._AgentItemStamp = ""
                        Else
                            Me._AgentItemStamp = ROHeadersReader("ROH_AgentItemStamp").ToString()
                        End If
                        If ROHeadersReader("ROH_TechnicalManagerItemStamp") Is DBNull.Value Then
                            Me._TechnicalManagerItemStamp = ""
                        Else
                            Me._TechnicalManagerItemStamp = ROHeadersReader("ROH_TechnicalManagerItemStamp").ToString()
                        End If
                        If ROHeadersReader("ROH_InvoicingAddressItemStamp") Is DBNull.Value Then
                            Me._InvoicingAddressItemStamp = ""
                        Else
                            Me._InvoicingAddressItemStamp = ROHeadersReader("ROH_InvoicingAddressItemStamp").ToString()
                        End If
                        If ROHeadersReader("ROH_Remarks") Is DBNull.Value Then
                            Me._Remarks = ""
                        Else
                            Me._Remarks = ROHeadersReader("ROH_Remarks").ToString()
                        End If
                        If ROHeadersReader("ROH_OrderStatus") Is DBNull.Value Then
                            Me._OrderStatus = ""
                        Else
                            Me._OrderStatus = ROHeadersReader("ROH_OrderStatus").ToString()
                        End If
                        If ROHeadersReader("ROH_SendingStatus") Is DBNull.Value Then
                            Me._SendingStatus = ""
                        Else
                            Me._SendingStatus = ROHeadersReader("ROH_SendingStatus").ToString()
                        End If
                        If ROHeadersReader("ROH_ReceivingStatus") Is DBNull.Value Then
                            Me._ReceivingStatus = ""
                        Else
                            Me._ReceivingStatus = ROHeadersReader("ROH_ReceivingStatus").ToString()
                        End If
                        If ROHeadersReader("ROH_TechnicalDescriptionComponentItemStamp") Is DBNull.Value Then
                            Me._TechnicalDescriptionComponentItemStamp = ""
                        Else
                            Me._TechnicalDescriptionComponentItemStamp = ROHeadersReader("ROH_TechnicalDescriptionComponentItemStamp").ToString()
                        End If
                        If ROHeadersReader("ROH_ManufacturerComponentItemStamp") Is DBNull.Value Then
                            Me._ManufacturerComponentItemStamp = ""
                        Else
                            Me._ManufacturerComponentItemStamp = ROHeadersReader("ROH_ManufacturerComponentItemStamp").ToString()
                        End If
                        ' Rebuilds the card from the component's remarks, replacing what
                        ' ROH_MachineryDescription held. It must run after Language and both
                        ' connection strings are set, because funGetTechnicalDescriptionCard
                        ' passes them to clsMAComponent. With an empty component stamp the card
                        ' becomes "" even if the column had text.
                        Me._TechnicalDescriptionCard = funGetTechnicalDescriptionCard(Me._TechnicalDescriptionComponentItemStamp)
                        If ROHeadersReader("ROH_IsMonit") Is DBNull.Value Then
                            Me._IsMonit = False
                        Else
                            Me._IsMonit = ROHeadersReader("ROH_IsMonit")
                        End If
                        If ROHeadersReader("ROH_DateMonit") Is DBNull.Value Then
                            Me._DateMonit = Date.Today
                        Else
                            Me._DateMonit = ROHeadersReader("ROH_DateMonit")
                        End If
                        If ROHeadersReader("ROH_MonitBySingature") Is DBNull.Value Then
                            Me._MonitBySignature = ""
                        Else
                            Me._MonitBySignature = ROHeadersReader("ROH_MonitBySingature").ToString()
                        End If
                        ' Loaded with the stamp just read, so TechnicalManager matches the row
                        ' rather than a blank address.
                        TechnicalManager = New clsMAAddress(Me._TechnicalManagerItemStamp, Me._ConnectionString, False)
                    Else
                        ' No row has this key, so the caller's stamp is replaced by a new GUID and
                        ' the object becomes a blank new record; a later UpdateNew inserts it
                        ' under the new key, not under the stamp that was asked for.
                        Me._ItemStamp = System.Guid.NewGuid().ToString()
                        Me._ConnectionString = VesselConnectionString
                        Me._VesselsConnectionString = VesselsConnectionString
                        Me._IsDeleted = False
                        Me._IsUrgent = False
                        Me._IsReaded = True
                        Me._IsApproved = False
                        Me._Count = 0
                        Me._Language = ""
                        Me._RequisitionOrderNumber = ""
                        Me._RequisitionOrderTitle = ""
                        Me._GeneralDepartment = ""
                        Me._ComponentNumber = ""
                        Me._TechnicalDescriptionCard = ""
                        Me._CreatedBySingature = ""
                        Me._OrderedBySingature = ""
                        Me._IsReadedTechnicalManager = False
                        Me._ReadedByTechnicalManagerSingature = ""
                        Me._DateIssue = Date.Today
                        Me._DateOrder = Date.Today
                        Me._DateDelivery = Date.Today
                        Me._DateSending = Date.Today
                        Me._DateReceiving = Date.Today
                        Me._VendorItemStamp = ""
                        Me._DeliveryPlaceItemStamp = ""
                        Me._DeliveryConditions = ""
                        Me._AgentItemStamp = ""
                        Me._TechnicalManagerItemStamp = ""
                        Me._InvoicingAddressItemStamp = ""
                        Me._Remarks = ""
                        Me._OrderStatus = ""
                        Me._SendingStatus = ""
                        Me._ReceivingStatus = ""
                        Me._TechnicalDescriptionComponentItemStamp = ""
                        Me._ManufacturerComponentItemStamp = ""
                        Me._IsMonit = False
                        Me._DateMonit = Date.Today
                        Me._MonitBySignature = ""
                        TechnicalManager = New clsMAAddress(Me._ConnectionString, True)
                    End If
                    ' Closing returns the connection on the success path; the Catch below closes
                    ' it when any step above throws.
                    ROHeadersReader.Close()
                    ROHeadersConnection.Close()
                Catch ex As Exception
                    ROHeadersConnection.Close()
                    ' The caption names the class and the routine, so the message box shows where
                    ' the load failed.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "_clsExRORequisitionOrderHeader_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty ItemStamp skips the database entirely and produces the same blank record as
            ' the first constructor, except that Vessel stays unset.
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = System.Guid.NewGuid().ToString()
            Me._ConnectionString = VesselConnectionString
            Me._VesselsConnectionString = VesselsConnectionString
            Me._IsDeleted = False
            Me._IsUrgent = False
            Me._IsReaded = True
            Me._IsApproved = False
            Me._Count = 0
            Me._Language = ""
            Me._RequisitionOrderNumber = ""
            Me._RequisitionOrderTitle = ""
            Me._GeneralDepartment = ""
            Me._ComponentNumber = ""
            Me._TechnicalDescriptionCard = ""
            Me._CreatedBySingature = ""
            Me._OrderedBySingature = ""
            Me._IsReadedTechnicalManager = False
            Me._ReadedByTechnicalManagerSingature = ""
            Me._DateIssue = Date.Today
            Me._DateOrder = Date.Today
            Me._DateDelivery = Date.Today
            Me._DateSending = Date.Today
            Me._DateReceiving = Date.Today
            Me._VendorItemStamp = ""
            Me._DeliveryPlaceItemStamp = ""
            Me._DeliveryConditions = ""
            Me._AgentItemStamp = ""
            Me._TechnicalManagerItemStamp = ""
            Me._InvoicingAddressItemStamp = ""
            Me._Remarks = ""
            Me._OrderStatus = ""
            Me._SendingStatus = ""
            Me._ReceivingStatus = ""
            Me._TechnicalDescriptionComponentItemStamp = ""
            Me._ManufacturerComponentItemStamp = ""
            Me._IsMonit = False
            Me._DateMonit = Date.Today
            Me._MonitBySignature = ""
            TechnicalManager = New clsMAAddress(Me._ConnectionString, True)
        End If
    End Sub

    ''' <summary>
    ''' Returns the plain text of the Remarks of the component identified by the stamp, or "" when
    ''' the stamp or the remarks are empty. Remarks starting with "{\rtf" are treated as RTF and
    ''' loaded into a RichTextBox, whose Text property gives the content without formatting codes.
    ''' Any other remarks come back unchanged; for example, "abc" is shorter than five characters,
    ''' skips the RTF test and is returned as "abc".
    ''' </summary>
    Private Function funGetTechnicalDescriptionCard(TechnicalDescriptionComponentItemStamp As String) As String
        Dim TechnicalDescriptionCard As String = ""
        If TechnicalDescriptionComponentItemStamp <> "" Then
            ' The component is loaded through both connection strings and the header's Language,
            ' so these fields must already be set when this runs.
            Dim TechnicalDescriptionComponent As New clsMAComponent(TechnicalDescriptionComponentItemStamp, _ConnectionString, _VesselsConnectionString, _Language, False, True)
            ' The RichTextBox serves only as an RTF-to-text converter and is never shown; it is
            ' created even when the remarks are not RTF.
            Dim objRtf As New System.Windows.Forms.RichTextBox()
            If TechnicalDescriptionComponent.Remarks.Length <> 0 Then
                ' The length guard keeps Substring from throwing on remarks shorter than five
                ' characters, and AndAlso ensures Substring runs only when the guard passes.
                If TechnicalDescriptionComponent.Remarks.Length >= 5 AndAlso TechnicalDescriptionComponent.Remarks.Substring(0, 5) = "{\rtf" Then
                    objRtf.Rtf = TechnicalDescriptionComponent.Remarks
                    TechnicalDescriptionCard = objRtf.Text
                Else
                    TechnicalDescriptionCard = TechnicalDescriptionComponent.Remarks
                End If
            Else
                TechnicalDescriptionCard = ""
            End If
        Else
            TechnicalDescriptionCard = ""
        End If
        Return TechnicalDescriptionCard
    End Function
    ''' <summary>
    ''' Marks an existing row as sent and signed by the current user, writing only ROH_SendingStatus
    ''' and ROH_OrderedBySingature. Returns the rows updated, -3 when no row has this key, and -4
    ''' when there is no connection string. After an exception, shown in a message box, execution
    ''' falls off the end and the Integer default 0 is returned. Unlike the Update methods it writes
    ''' nothing to ExportLogger.
    ''' </summary>
    Public Function SendFixedOrder() As Integer
        'funzione che invia l'ordine originale immodificato segnata proponente richiesta per gestione flusso LEAN
        If _ConnectionString <> "" Then
            Dim connectionString As String = _ConnectionString
            Dim ROHeadersConnection As New SqlClient.SqlConnection(connectionString)
            Dim ROHeadersSQL As String = "SELECT * FROM ROHeaders WHERE ROH_ItemStamp=@ROH_ItemStamp"
            Dim ROHeadersCommand As New SqlClient.SqlCommand(ROHeadersSQL, ROHeadersConnection)
            ROHeadersCommand.Parameters.AddWithValue("@ROH_ItemStamp", Me._ItemStamp)
            Try
                ROHeadersConnection.Open()
                Dim ROHeadersReader As SqlClient.SqlDataReader = ROHeadersCommand.ExecuteReader()
                ' The existence check runs on the same connection, so the reader must be closed
                ' before the UPDATE command can execute on it; the Update methods follow the same
                ' order.
                If (ROHeadersReader.Read()) Then
                    ROHeadersReader.Close()

                    ROHeadersSQL = "UPDATE ROHeaders SET ROH_SendingStatus=@ROH_SendingStatus, ROH_OrderedBySingature=@ROH_OrderedBySingature WHERE ROH_ItemStamp=@ROH_ItemStamp"
                    Dim cmd As New SqlClient.SqlCommand(ROHeadersSQL, ROHeadersConnection)
                    ' The in-memory fields are changed before the update runs, so if the update
                    ' then fails the object holds values that were never stored.
                    _SendingStatus = "Sent fixed"
                    ' The signer comes from the application's current user, not from any value
                    ' previously set on this object.
                    _OrderedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
                    cmd.Parameters.AddWithValue("@ROH_ItemStamp", Me._ItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_SendingStatus", Me._SendingStatus)
                    cmd.Parameters.AddWithValue("@ROH_OrderedBySingature", Me._OrderedBySingature)
                    Dim numRows As Integer = cmd.ExecuteNonQuery()
                    ROHeadersConnection.Close()
                    Return numRows
                Else
                    ROHeadersConnection.Close()
                    Return -3
                End If
            Catch ex As Exception
                ROHeadersConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If

    End Function
    ''' <summary>
    ''' Inserts this header as a new ROHeaders row, only when no row already has the same key.
    ''' Returns the rows inserted (1 on success), -1 when the key already exists, -4 with no
    ''' connection string, and 0 after an exception. Each outcome is recorded on ExportLogger with
    ''' SyncFileName, so the export run can report which file produced it.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            Dim connectionString As String = Me._ConnectionString
            Dim ROHeadersConnection As New SqlClient.SqlConnection(connectionString)
            Dim ROHeadersSQL As String = "SELECT * FROM ROHeaders WHERE ROH_ItemStamp=@ROH_ItemStamp"
            Dim ROHeadersCommand As New SqlClient.SqlCommand(ROHeadersSQL, ROHeadersConnection)
            ROHeadersCommand.Parameters.AddWithValue("@ROH_ItemStamp", Me._ItemStamp)
            Try
                ROHeadersConnection.Open()
                Dim ROHeadersReader As SqlClient.SqlDataReader = ROHeadersCommand.ExecuteReader()
                ' Existence test first: a key already present is not inserted again but logged as
                ' error -1.
                If (ROHeadersReader.Read() = False) Then
                    ROHeadersReader.Close()

                    ' The INSERT has no column list, so the VALUES order must match the column
                    ' order of the ROHeaders table exactly; 37 values are supplied. Parameters are
                    ' bound by name, so the order of the AddWithValue calls below need not follow
                    ' the VALUES list.
                    ROHeadersSQL = "INSERT INTO ROHeaders VALUES (@ROH_ItemStamp, @ROH_IsDeleted, @ROH_IsUrgent, @ROH_IsReaded, @ROH_IsReadedTechnicalManager, @ROH_Count, @ROH_Language, @ROH_RequisitionOrderNumber, @ROH_RequisitionOrderTitle, @ROH_GeneralDepartment, @ROH_ComponentNumber, @ROH_MachineryDescription, @ROH_CreatedBySingature, @ROH_OrderedBySingature, @ROH_ReadedByTechnicalManagerSingature, @ROH_DateIssue, @ROH_DateOrder, @ROH_DateDelivery, @ROH_DateSending, @ROH_DateReceiving, @ROH_VendorItemStamp, @ROH_DeliveryPlaceItemStamp, @ROH_DeliveryConditions, @ROH_AgentItemStamp, @ROH_TechnicalManagerItemStamp, @ROH_InvoicingAddressItemStamp, @ROH_TechnicalDescriptionComponentItemStamp, @ROH_ManufacturerComponentItemStamp, @ROH_Remarks, @ROH_OrderStatus, @ROH_SendingStatus, @ROH_ReceivingStatus, @ROH_IsApproved, @ROH_ApprovedBySingature, @ROH_IsMonit, @ROH_DateMonit, @ROH_MonitBySingature)"
                    Dim cmd As New SqlClient.SqlCommand(ROHeadersSQL, ROHeadersConnection)
                    cmd.Parameters.AddWithValue("@ROH_ItemStamp", Me._ItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_IsDeleted", Me._IsDeleted)
                    cmd.Parameters.AddWithValue("@ROH_IsUrgent", Me._IsUrgent)
                    cmd.Parameters.AddWithValue("@ROH_IsReaded", Me._IsReaded)
                    cmd.Parameters.AddWithValue("@ROH_IsReadedTechnicalManager", Me._IsReadedTechnicalManager)
                    cmd.Parameters.AddWithValue("@ROH_IsApproved", Me._IsApproved)
                    cmd.Parameters.AddWithValue("@ROH_Count", Me._Count)
                    cmd.Parameters.AddWithValue("@ROH_Language", Me._Language)
                    cmd.Parameters.AddWithValue("@ROH_RequisitionOrderNumber", Me._RequisitionOrderNumber)
                    cmd.Parameters.AddWithValue("@ROH_RequisitionOrderTitle", Me._RequisitionOrderTitle)
                    cmd.Parameters.AddWithValue("@ROH_GeneralDepartment", Me._GeneralDepartment)
                    cmd.Parameters.AddWithValue("@ROH_ComponentNumber", Me._ComponentNumber)
                    cmd.Parameters.AddWithValue("@ROH_MachineryDescription", Me._TechnicalDescriptionCard)
                    cmd.Parameters.AddWithValue("@ROH_CreatedBySingature", Me._CreatedBySingature)
                    cmd.Parameters.AddWithValue("@ROH_OrderedBySingature", Me._OrderedBySingature)
                    cmd.Parameters.AddWithValue("@ROH_ApprovedBySingature", Me._ApproverdBySingature)
                    cmd.Parameters.AddWithValue("@ROH_ReadedByTechnicalManagerSingature", Me._ReadedByTechnicalManagerSingature)
                    cmd.Parameters.AddWithValue("@ROH_DateIssue", Me._DateIssue)
                    cmd.Parameters.AddWithValue("@ROH_DateOrder", Me._DateOrder)
                    cmd.Parameters.AddWithValue("@ROH_DateDelivery", Me._DateDelivery)
                    cmd.Parameters.AddWithValue("@ROH_DateSending", Me._DateSending)
                    cmd.Parameters.AddWithValue("@ROH_DateReceiving", Me._DateReceiving)
                    cmd.Parameters.AddWithValue("@ROH_VendorItemStamp", Me._VendorItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_DeliveryPlaceItemStamp", Me._DeliveryPlaceItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_DeliveryConditions", Me._DeliveryConditions)
                    cmd.Parameters.AddWithValue("@ROH_AgentItemStamp", Me._AgentItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_TechnicalManagerItemStamp", Me._TechnicalManagerItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_InvoicingAddressItemStamp", Me._InvoicingAddressItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_ManufacturerComponentItemStamp", Me._ManufacturerComponentItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_Remarks", Me._Remarks)
                    cmd.Parameters.AddWithValue("@ROH_OrderStatus", Me._OrderStatus)
                    cmd.Parameters.AddWithValue("@ROH_SendingStatus", Me._SendingStatus)
                    cmd.Parameters.AddWithValue("@ROH_ReceivingStatus", Me._ReceivingStatus)
                    cmd.Parameters.AddWithValue("@ROH_TechnicalDescriptionComponentItemStamp", Me._TechnicalDescriptionComponentItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_IsMonit", Me._IsMonit)
                    cmd.Parameters.AddWithValue("@ROH_DateMonit", Me._DateMonit)
                    cmd.Parameters.AddWithValue("@ROH_MonitBySingature", Me._MonitBySignature)
                    ' ExecuteNonQuery returns the number of rows inserted, normally 1, which
                    ' becomes the return value.
                    Dim numRows As Integer = cmd.ExecuteNonQuery()
                    ROHeadersConnection.Close()

                    ' The logger is updated only after the connection is closed, and
                    ' UpdateEditEntry is called with False on every path of the three Update
                    ' methods.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return numRows
                Else
                    ROHeadersReader.Close()
                    ROHeadersConnection.Close()

                    ' The row already exists: logged as "Err" with code -1, the same value
                    ' returned to the caller.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -1
                End If
            Catch ex As Exception
                ' The message is shown, then stored as SyncError; the function then falls off the
                ' end and returns the Integer default 0, the same value as zero rows affected.
                ROHeadersConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "_clsExRORequisitionOrderHeader_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ' No connection string: nothing is opened, the error is logged with code -4, and -4 is
            ' returned, the code each Update method uses for this case.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites the existing row with this object's fields, only when a row with the key exists.
    ''' Returns the rows updated, -2 when the key is not found, -4 with no connection string, and 0
    ''' after an exception, logging each outcome on ExportLogger. ROH_IsDeleted is never written
    ''' here.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            Dim connectionString As String = Me._ConnectionString
            Dim ROHeadersConnection As New SqlClient.SqlConnection(connectionString)
            Dim ROHeadersSQL As String = "SELECT * FROM ROHeaders WHERE ROH_ItemStamp=@ROH_ItemStamp"
            Dim ROHeadersCommand As New SqlClient.SqlCommand(ROHeadersSQL, ROHeadersConnection)
            ROHeadersCommand.Parameters.AddWithValue("@ROH_ItemStamp", Me._ItemStamp)
            Try
                ROHeadersConnection.Open()
                Dim ROHeadersReader As SqlClient.SqlDataReader = ROHeadersCommand.ExecuteReader()
                If (ROHeadersReader.Read()) Then
                    ROHeadersReader.Close()

                    ' The statement depends on the system the application runs on
                    ' (frmZALVINIA.ZALVINIA.DBSystem) and, on a ship, on the DBSystem recorded by
                    ' the export logger. Only the Ship/Ship case leaves out ROH_IsReaded,
                    ' ROH_IsReadedTechnicalManager and ROH_ReadedByTechnicalManagerSingature, so
                    ' the read markers stored on the ship are kept. Every Office case writes all
                    ' columns except ROH_IsDeleted.
                    Select Case frmZALVINIA.ZALVINIA.DBSystem
                        Case "Ship"
                            Select Case ExportLogger.DBSystem
                                Case "Ship"
                                    ' Setting ROH_ItemStamp to the same value it is matched on
                                    ' leaves the key unchanged.
                                    ROHeadersSQL = "UPDATE ROHeaders SET ROH_ItemStamp=@ROH_ItemStamp, ROH_IsUrgent=@ROH_IsUrgent, ROH_Count=@ROH_Count, ROH_Language=@ROH_Language, ROH_RequisitionOrderNumber=@ROH_RequisitionOrderNumber, ROH_RequisitionOrderTitle=@ROH_RequisitionOrderTitle, ROH_GeneralDepartment=@ROH_GeneralDepartment, ROH_ComponentNumber=@ROH_ComponentNumber, ROH_MachineryDescription=@ROH_MachineryDescription, ROH_CreatedBySingature=@ROH_CreatedBySingature, ROH_OrderedBySingature=@ROH_OrderedBySingature, ROH_DateIssue=@ROH_DateIssue, ROH_DateOrder=@ROH_DateOrder, ROH_DateDelivery=@ROH_DateDelivery, ROH_DateSending=@ROH_DateSending, ROH_DateReceiving=@ROH_DateReceiving, ROH_VendorItemStamp=@ROH_VendorItemStamp, ROH_DeliveryPlaceItemStamp=@ROH_DeliveryPlaceItemStamp, ROH_DeliveryConditions=@ROH_DeliveryConditions, ROH_AgentItemStamp=@ROH_AgentItemStamp, ROH_TechnicalManagerItemStamp=@ROH_TechnicalManagerItemStamp, ROH_InvoicingAddressItemStamp=@ROH_InvoicingAddressItemStamp, ROH_TechnicalDescriptionComponentItemStamp=@ROH_TechnicalDescriptionComponentItemStamp, ROH_ManufacturerComponentItemStamp=@ROH_ManufacturerComponentItemStamp, ROH_Remarks=@ROH_Remarks, ROH_OrderStatus=@ROH_OrderStatus, ROH_SendingStatus=@ROH_SendingStatus, ROH_ReceivingStatus=@ROH_ReceivingStatus, ROH_IsApproved=@ROH_IsApproved, ROH_ApprovedBySingature=@ROH_ApprovedBySingature, ROH_IsMonit=@ROH_IsMonit, ROH_DateMonit=@ROH_DateMonit, ROH_MonitBySingature=@ROH_MonitBySingature WHERE ROH_ItemStamp=@ROH_ItemStamp"
                                Case "Office"
                                    ROHeadersSQL = "UPDATE ROHeaders SET ROH_ItemStamp=@ROH_ItemStamp, ROH_IsUrgent=@ROH_IsUrgent, ROH_IsReaded=@ROH_IsReaded, ROH_IsReadedTechnicalManager=@ROH_IsReadedTechnicalManager, ROH_Count=@ROH_Count, ROH_Language=@ROH_Language, ROH_RequisitionOrderNumber=@ROH_RequisitionOrderNumber, ROH_RequisitionOrderTitle=@ROH_RequisitionOrderTitle, ROH_GeneralDepartment=@ROH_GeneralDepartment, ROH_ComponentNumber=@ROH_ComponentNumber, ROH_MachineryDescription=@ROH_MachineryDescription, ROH_CreatedBySingature=@ROH_CreatedBySingature, ROH_OrderedBySingature=@ROH_OrderedBySingature, ROH_ReadedByTechnicalManagerSingature=@ROH_ReadedByTechnicalManagerSingature, ROH_DateIssue=@ROH_DateIssue, ROH_DateOrder=@ROH_DateOrder, ROH_DateDelivery=@ROH_DateDelivery, ROH_DateSending=@ROH_DateSending, ROH_DateReceiving=@ROH_DateReceiving, ROH_VendorItemStamp=@ROH_VendorItemStamp, ROH_DeliveryPlaceItemStamp=@ROH_DeliveryPlaceItemStamp, ROH_DeliveryConditions=@ROH_DeliveryConditions, ROH_AgentItemStamp=@ROH_AgentItemStamp, ROH_TechnicalManagerItemStamp=@ROH_TechnicalManagerItemStamp, ROH_InvoicingAddressItemStamp=@ROH_InvoicingAddressItemStamp, ROH_TechnicalDescriptionComponentItemStamp=@ROH_TechnicalDescriptionComponentItemStamp, ROH_ManufacturerComponentItemStamp=@ROH_ManufacturerComponentItemStamp, ROH_Remarks=@ROH_Remarks, ROH_OrderStatus=@ROH_OrderStatus, ROH_SendingStatus=@ROH_SendingStatus, ROH_ReceivingStatus=@ROH_ReceivingStatus, ROH_IsApproved=@ROH_IsApproved, ROH_ApprovedBySingature=@ROH_ApprovedBySingature, ROH_IsMonit=@ROH_IsMonit, ROH_DateMonit=@ROH_DateMonit, ROH_MonitBySingature=@ROH_MonitBySingature WHERE ROH_ItemStamp=@ROH_ItemStamp"
                            End Select
                        Case "Office"
                            ROHeadersSQL = "UPDATE ROHeaders SET ROH_ItemStamp=@ROH_ItemStamp, ROH_IsUrgent=@ROH_IsUrgent, ROH_IsReaded=@ROH_IsReaded, ROH_IsReadedTechnicalManager=@ROH_IsReadedTechnicalManager, ROH_Count=@ROH_Count, ROH_Language=@ROH_Language, ROH_RequisitionOrderNumber=@ROH_RequisitionOrderNumber, ROH_RequisitionOrderTitle=@ROH_RequisitionOrderTitle, ROH_GeneralDepartment=@ROH_GeneralDepartment, ROH_ComponentNumber=@ROH_ComponentNumber, ROH_MachineryDescription=@ROH_MachineryDescription, ROH_CreatedBySingature=@ROH_CreatedBySingature, ROH_OrderedBySingature=@ROH_OrderedBySingature, ROH_ReadedByTechnicalManagerSingature=@ROH_ReadedByTechnicalManagerSingature, ROH_DateIssue=@ROH_DateIssue, ROH_DateOrder=@ROH_DateOrder, ROH_DateDelivery=@ROH_DateDelivery, ROH_DateSending=@ROH_DateSending, ROH_DateReceiving=@ROH_DateReceiving, ROH_VendorItemStamp=@ROH_VendorItemStamp, ROH_DeliveryPlaceItemStamp=@ROH_DeliveryPlaceItemStamp, ROH_DeliveryConditions=@ROH_DeliveryConditions, ROH_AgentItemStamp=@ROH_AgentItemStamp, ROH_TechnicalManagerItemStamp=@ROH_TechnicalManagerItemStamp, ROH_InvoicingAddressItemStamp=@ROH_InvoicingAddressItemStamp, ROH_TechnicalDescriptionComponentItemStamp=@ROH_TechnicalDescriptionComponentItemStamp, ROH_ManufacturerComponentItemStamp=@ROH_ManufacturerComponentItemStamp, ROH_Remarks=@ROH_Remarks, ROH_OrderStatus=@ROH_OrderStatus, ROH_SendingStatus=@ROH_SendingStatus, ROH_ReceivingStatus=@ROH_ReceivingStatus, ROH_IsApproved=@ROH_IsApproved, ROH_ApprovedBySingature=@ROH_ApprovedBySingature, ROH_IsMonit=@ROH_IsMonit, ROH_DateMonit=@ROH_DateMonit, ROH_MonitBySingature=@ROH_MonitBySingature WHERE ROH_ItemStamp=@ROH_ItemStamp"
                    End Select

                    ' All 36 parameters are added whichever statement was chosen; the three not
                    ' referenced by the Ship statement simply go unused.
                    Dim cmd As New SqlClient.SqlCommand(ROHeadersSQL, ROHeadersConnection)
                    cmd.Parameters.AddWithValue("@ROH_ItemStamp", Me._ItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_IsUrgent", Me._IsUrgent)
                    cmd.Parameters.AddWithValue("@ROH_IsReaded", Me._IsReaded)
                    cmd.Parameters.AddWithValue("@ROH_IsReadedTechnicalManager", Me._IsReadedTechnicalManager)
                    cmd.Parameters.AddWithValue("@ROH_IsApproved", Me._IsApproved)
                    cmd.Parameters.AddWithValue("@ROH_Count", Me._Count)
                    cmd.Parameters.AddWithValue("@ROH_Language", Me._Language)
                    cmd.Parameters.AddWithValue("@ROH_RequisitionOrderNumber", Me._RequisitionOrderNumber)
                    cmd.Parameters.AddWithValue("@ROH_RequisitionOrderTitle", Me._RequisitionOrderTitle)
                    cmd.Parameters.AddWithValue("@ROH_GeneralDepartment", Me._GeneralDepartment)
                    cmd.Parameters.AddWithValue("@ROH_ComponentNumber", Me._ComponentNumber)
                    cmd.Parameters.AddWithValue("@ROH_MachineryDescription", Me._TechnicalDescriptionCard)
                    cmd.Parameters.AddWithValue("@ROH_CreatedBySingature", Me._CreatedBySingature)
                    cmd.Parameters.AddWithValue("@ROH_OrderedBySingature", Me._OrderedBySingature)
                    cmd.Parameters.AddWithValue("@ROH_ApprovedBySingature", Me._ApproverdBySingature)
                    cmd.Parameters.AddWithValue("@ROH_ReadedByTechnicalManagerSingature", Me._ReadedByTechnicalManagerSingature)
                    cmd.Parameters.AddWithValue("@ROH_DateIssue", Me._DateIssue)
                    cmd.Parameters.AddWithValue("@ROH_DateOrder", Me._DateOrder)
                    cmd.Parameters.AddWithValue("@ROH_DateDelivery", Me._DateDelivery)
                    cmd.Parameters.AddWithValue("@ROH_DateSending", Me._DateSending)
                    cmd.Parameters.AddWithValue("@ROH_DateReceiving", Me._DateReceiving)
                    cmd.Parameters.AddWithValue("@ROH_VendorItemStamp", Me._VendorItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_DeliveryPlaceItemStamp", Me._DeliveryPlaceItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_DeliveryConditions", Me._DeliveryConditions)
                    cmd.Parameters.AddWithValue("@ROH_AgentItemStamp", Me._AgentItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_TechnicalManagerItemStamp", Me._TechnicalManagerItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_InvoicingAddressItemStamp", Me._InvoicingAddressItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_ManufacturerComponentItemStamp", Me._ManufacturerComponentItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_Remarks", Me._Remarks)
                    cmd.Parameters.AddWithValue("@ROH_OrderStatus", Me._OrderStatus)
                    cmd.Parameters.AddWithValue("@ROH_SendingStatus", Me._SendingStatus)
                    cmd.Parameters.AddWithValue("@ROH_ReceivingStatus", Me._ReceivingStatus)
                    cmd.Parameters.AddWithValue("@ROH_TechnicalDescriptionComponentItemStamp", Me._TechnicalDescriptionComponentItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_IsMonit", Me._IsMonit)
                    cmd.Parameters.AddWithValue("@ROH_DateMonit", Me._DateMonit)
                    cmd.Parameters.AddWithValue("@ROH_MonitBySingature", Me._MonitBySignature)
                    Dim numRows As Integer = cmd.ExecuteNonQuery()
                    ROHeadersConnection.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return numRows
                Else
                    ROHeadersReader.Close()
                    ROHeadersConnection.Close()

                    ' Key not found: logged and returned as -2.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                ROHeadersConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "_clsExRORequisitionOrderHeader_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
    ''' Soft-deletes the row by setting only ROH_IsDeleted to True; the row stays in ROHeaders.
    ''' Returns the rows updated, -3 when the key is not found, -4 with no connection string, and 0
    ''' after an exception, logging each outcome on ExportLogger like the other Update methods.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            Dim connectionString As String = Me._ConnectionString
            Dim ROHeadersConnection As New SqlClient.SqlConnection(connectionString)
            Dim ROHeadersSQL As String = "SELECT * FROM ROHeaders WHERE ROH_ItemStamp=@ROH_ItemStamp"
            Dim ROHeadersCommand As New SqlClient.SqlCommand(ROHeadersSQL, ROHeadersConnection)
            ROHeadersCommand.Parameters.AddWithValue("@ROH_ItemStamp", Me._ItemStamp)
            Try
                ROHeadersConnection.Open()
                Dim ROHeadersReader As SqlClient.SqlDataReader = ROHeadersCommand.ExecuteReader()
                If (ROHeadersReader.Read()) Then
                    ROHeadersReader.Close()

                    ROHeadersSQL = "UPDATE ROHeaders SET ROH_IsDeleted=@ROH_IsDeleted WHERE ROH_ItemStamp=@ROH_ItemStamp"
                    Dim cmd As New SqlClient.SqlCommand(ROHeadersSQL, ROHeadersConnection)
                    ' The in-memory flag is set before the update so the parameter below carries
                    ' True; it stays True even if the update then fails.
                    Me._IsDeleted = True
                    cmd.Parameters.AddWithValue("@ROH_ItemStamp", Me._ItemStamp)
                    cmd.Parameters.AddWithValue("@ROH_IsDeleted", Me._IsDeleted)
                    Dim numRows As Integer = cmd.ExecuteNonQuery()
                    ROHeadersConnection.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return numRows
                Else
                    ROHeadersReader.Close()
                    ROHeadersConnection.Close()
                    ' Key not found is -3 here, unlike UpdateNew (-1) and UpdateEdit (-2), so the
                    ' logged SyncError shows which operation failed.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                ROHeadersConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "_clsExRORequisitionOrderHeader_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
    ''' E-mails the technical manager that this order was approved, attaching a PDF of the order
    ''' printout. Returns 0 when sent, -1 with no technical manager stamp, -2 when the manager has
    ''' no e-mail address, and -3 when sending fails. It returns 1 when another exception occurs
    ''' before any of these codes is set, because the outer Catch adds 1 to the initial 0. Needs
    ''' Vessel to be set.
    ''' </summary>
    Function SendMailApproved() As Integer
        Dim ErrorCounter As Integer = 0
        Dim filename As String = ""
        Dim currentRORequisitionOrderHeader As clsRORequisitionOrderHeader
        Dim printRORO As repRequisitionOrderPrintout
        Try
            'test su indirizzo email del technical manager
            If _TechnicalManagerItemStamp <> "" Then
                ' The manager's address is reloaded from the stamp on each call, so a change to
                ' TechnicalManagerItemStamp after construction is picked up here.
                TechnicalManager = New clsMAAddress(_TechnicalManagerItemStamp, _ConnectionString, False)
                If TechnicalManager.ContactEmail <> "" Then

                    ' Port 25 with EnableSsl makes the client switch the connection to TLS after
                    ' connecting; the server, login, password and sender all come from Vessel.
                    Dim smtp As New System.Net.Mail.SmtpClient(Me.Vessel.VoyagerSMTPServer, 25)
                    smtp.Credentials = New System.Net.NetworkCredential(Me.Vessel.VoyagerMailLogin, Me.Vessel.VoyagerMailPassword)
                    smtp.EnableSsl = True
                    Dim mailTo As New System.Net.Mail.MailAddress(TechnicalManager.ContactEmail)
                    Dim mailMessage As New System.Net.Mail.MailMessage
                    mailMessage.From = New System.Net.Mail.MailAddress(Me.Vessel.VoyagerMailAddress)
                    mailMessage.To.Add(mailTo)
                    mailMessage.IsBodyHtml = False
                    ' For a vessel named Alpha and order 12 titled Pumps, the subject reads "Alpha
                    ' - Requisition Order no: 12 - Pumps (approved)".
                    mailMessage.Subject = Me.Vessel.VesselName & " - Requisition Order no: " & _RequisitionOrderNumber & " - " & _RequisitionOrderTitle & " (approved)"
                    ' Lines are separated by bare line feeds (ControlChars.Lf), and the approver
                    ' is quoted from the field behind ApprovedBySignature.
                    mailMessage.Body = "VOYAGER message - do not respond." & ControlChars.Lf & ControlChars.Lf &
                        "Requisition Order no: " & Me._RequisitionOrderNumber & " - " & Me._RequisitionOrderTitle & ControlChars.Lf &
                        "approved by " & _ApproverdBySingature & " - forwarded to realization." & ControlChars.Lf & ControlChars.Lf &
                        "See enclosed file."
                    ' The printout gets its own clsRORequisitionOrderHeader, built from the vessel
                    ' and this key rather than from this object.
                    currentRORequisitionOrderHeader = New clsRORequisitionOrderHeader(Me.Vessel, _ItemStamp, True, False)
                    ' The PDF is named after the order number; for example, order "RO-12" gives
                    ' "RO-12.pdf".
                    filename = Me._RequisitionOrderNumber & ".pdf"
                    printRORO = New repRequisitionOrderPrintout(currentRORequisitionOrderHeader, Me.Vessel, frmZALVINIA.ZALVINIA.StatusSystem)
                    printRORO.CreateDocument()
                    ' The export folder path is joined to the file name by plain concatenation, so
                    ' it has to end with a directory separator for the file to land inside that
                    ' folder.
                    printRORO.ExportToPdf(Me.Vessel.VesselPaths.VesselPathCollection(clsVesselPaths.eVesselPathName.IMPORT_VOYAGER_CREWANDADMIN).Path & filename)
                    ' If the export did not produce the file, the mail is still sent, with a note
                    ' appended to the body in place of the attachment.
                    If IO.File.Exists(Me.Vessel.VesselPaths.VesselPathCollection(clsVesselPaths.eVesselPathName.IMPORT_VOYAGER_CREWANDADMIN).Path & filename) Then
                        Dim mailAttachment As New System.Net.Mail.Attachment(Me.Vessel.VesselPaths.VesselPathCollection(clsVesselPaths.eVesselPathName.IMPORT_VOYAGER_CREWANDADMIN).Path & filename)
                        mailMessage.Attachments.Add(mailAttachment)
                    Else
                        mailMessage.Body = mailMessage.Body & ControlChars.Lf & "Enclosed file not found"
                    End If
                    ' Send errors are caught here, so they map to -3 instead of the outer Catch's
                    ' +1 code.
                    Try
                        smtp.Send(mailMessage)
                        ErrorCounter = 0
                    Catch ex As Exception
                        ErrorCounter = -3
                    End Try
                    ' Disposing the message also disposes its attachments, releasing the PDF file;
                    ' this runs whether or not the send succeeded.
                    mailMessage.Dispose()
                Else
                    ErrorCounter = -2
                End If
            Else
                ErrorCounter = -1

            End If
        Catch ex As Exception
            ' Reached by exceptions outside the inner send, such as an invalid e-mail address or a
            ' failed PDF export; ErrorCounter is still 0 at that point, so the result is 1.
            ErrorCounter += 1
        End Try


        Return ErrorCounter
    End Function
    ''' <summary>
    ''' Sends the technical manager a reminder for this order, listing each line not yet fully
    ''' received with the quantity still outstanding, and attaches the PDF printout. Return codes
    ''' match SendMailApproved: 0 sent, -1 no manager stamp, -2 no e-mail address, -3 send failure,
    ''' and 1 for another exception. Needs Vessel to be set.
    ''' </summary>
    Function SendMailMonit() As Integer
        Dim ErrorCounter As Integer = 0
        Dim filename As String = ""
        ' This initial empty list is replaced once the manager's address has been checked.
        Dim dataSetRoitems As New clsRORequisitionOrderItemList
        Dim printRORO As repRequisitionOrderPrintout
        Dim qty As Integer = 0
        Try
            'test su indirizzo email del technical manager
            If _TechnicalManagerItemStamp <> "" Then
                TechnicalManager = New clsMAAddress(_TechnicalManagerItemStamp, _ConnectionString, False)
                If TechnicalManager.ContactEmail <> "" Then
                    ' Order lines are loaded by order number rather than by header key, using both
                    ' connection strings.
                    dataSetRoitems = New clsRORequisitionOrderItemList(_RequisitionOrderNumber, _ConnectionString, True, _VesselsConnectionString)
                    Dim smtp As New System.Net.Mail.SmtpClient(Me.Vessel.VoyagerSMTPServer, 25)
                    smtp.Credentials = New System.Net.NetworkCredential(Me.Vessel.VoyagerMailLogin, Me.Vessel.VoyagerMailPassword)
                    smtp.EnableSsl = True
                    Dim mailTo As New System.Net.Mail.MailAddress(TechnicalManager.ContactEmail)
                    Dim mailMessage As New System.Net.Mail.MailMessage
                    mailMessage.From = New System.Net.Mail.MailAddress(Me.Vessel.VoyagerMailAddress)
                    mailMessage.To.Add(mailTo)
                    mailMessage.IsBodyHtml = False
                    ' UTF-8 for the subject and body keeps non-ASCII characters in titles and
                    ' component names intact; SendMailApproved does not set these encodings.
                    mailMessage.SubjectEncoding = System.Text.Encoding.UTF8
                    mailMessage.BodyEncoding = System.Text.Encoding.UTF8
                    mailMessage.Subject = Me.Vessel.VesselName & " - Requisition Order no: " & _RequisitionOrderNumber & " - " & _RequisitionOrderTitle & " (monit !)"
                    mailMessage.Body = "VOYAGER message - do not respond." & ControlChars.Lf & ControlChars.Lf &
                    "Requisition Order no: " & Me._RequisitionOrderNumber & " - " & Me._RequisitionOrderTitle & ControlChars.Lf &
                    "monited by " & _MonitBySignature & " - realization required." & ControlChars.Lf
                    mailMessage.Body &= ControlChars.Lf & "Order lines monited:"


                    ' Only lines whose OrderItemStatus is "Not received" or "Partly received" are
                    ' listed. Each listed line adds three text lines: the line count passed
                    ' through modCom.NumExtender with 2, the component number and title, and the
                    ' outstanding quantity with its unit.
                    For i As Integer = 0 To dataSetRoitems.Count - 1
                        If dataSetRoitems(i).OrderItemStatus = "Not received" Or dataSetRoitems(i).OrderItemStatus = "Partly received" Then
                            mailMessage.Body = mailMessage.Body & ControlChars.Lf & modCom.NumExtender(dataSetRoitems(i).Count.ToString, 2) & ControlChars.Lf
                            mailMessage.Body = mailMessage.Body & dataSetRoitems(i).ComponentNumber & " - " & dataSetRoitems(i).ComponentTitle & ControlChars.Lf
                            ' The outstanding quantity is expected minus received; for example, 10
                            ' expected and 4 received gives "6" followed by the unit title. A line
                            ' with more received than expected would show a negative number.
                            qty = dataSetRoitems(i).QuantityExpected - dataSetRoitems(i).QuantityReceived
                            mailMessage.Body = mailMessage.Body & qty.ToString & " " & dataSetRoitems(i).UnitTitle & ControlChars.Lf
                        End If
                    Next
                    mailMessage.Body = mailMessage.Body & ControlChars.Lf & ControlChars.Lf & "See enclosed file for order details."
                    ' Same printout and attachment steps as SendMailApproved, with the same file
                    ' name and folder, so both mails for one order write their PDF to the same
                    ' path.
                    Dim currentRORequisitionOrderHeader As clsRORequisitionOrderHeader = New clsRORequisitionOrderHeader(Me.Vessel, _ItemStamp, True, False)
                    filename = Me._RequisitionOrderNumber & ".pdf"
                    printRORO = New repRequisitionOrderPrintout(currentRORequisitionOrderHeader, Me.Vessel, frmZALVINIA.ZALVINIA.StatusSystem)
                    printRORO.CreateDocument()
                    printRORO.ExportToPdf(Me.Vessel.VesselPaths.VesselPathCollection(clsVesselPaths.eVesselPathName.IMPORT_VOYAGER_CREWANDADMIN).Path & filename)
                    If IO.File.Exists(Me.Vessel.VesselPaths.VesselPathCollection(clsVesselPaths.eVesselPathName.IMPORT_VOYAGER_CREWANDADMIN).Path & filename) Then
                        Dim mailAttachment As New System.Net.Mail.Attachment(Me.Vessel.VesselPaths.VesselPathCollection(clsVesselPaths.eVesselPathName.IMPORT_VOYAGER_CREWANDADMIN).Path & filename)
                        mailMessage.Attachments.Add(mailAttachment)
                    Else
                        mailMessage.Body = mailMessage.Body & ControlChars.Lf & "Enclosed file not found"
                    End If
                    Try
                        smtp.Send(mailMessage)
                        ErrorCounter = 0
                    Catch ex As Exception
                        ErrorCounter = -3
                    End Try
                    mailMessage.Dispose()
                Else
                    ErrorCounter = -2
                End If
            Else
                ErrorCounter = -1

            End If
        Catch ex As Exception
            ' Any exception outside the send, including one while loading the order lines, yields
            ' 1.
            ErrorCounter += 1
        End Try


        Return ErrorCounter
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' Per rilevare chiamate ridondanti

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Dispose releases no resources of its own; the only effect is setting disposedValue,
        ' leaving ExportLogger, TechnicalManager and Vessel as they are.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in Dispose (disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
