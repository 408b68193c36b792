' Loads, creates and saves single rows of the MATransfers table through SqlClient, and keeps a
' second instance, MeGhost, so that edits can be written to a change log field by field. A record
' comes from one of the constructors or from LoadByItemStamp. Apart from New(VesselName), these
' paths end by calling GetDataPart, which fetches the transferred part through clsMAComponent and
' copies its number, name and unit into the record. Callers then change properties, may take a
' status from SetStatus, and save with UpdateNew, UpdateEdit or UpdateDelete. Each save first
' selects by ItemStamp and returns a negative code when the row is in the wrong state for that
' operation or no connection string is set. MATransfers is reached through
' VesselsConnectionString, while log and export entries receive ConnectionStringVessel, and
' defaults, user, language and vessel list come from the shared frmZALVINIA.ZALVINIA object.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' One record in MATransfers, together with the part it refers to (PartTransferred) and MeGhost.
''' MeGhost is a second instance whose values UpdateEdit compares against to log changes.
''' </summary>
Public Class clsMATransfer
    Implements IDisposable
    ''' <summary>
    ''' Key matched against TRA_ItemStamp in every query here. New records get a Guid string, a
    ''' loaded record keeps the stamp it was asked for, and every Update method selects by it before
    ''' writing.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' Becomes True only through UpdateDelete or by loading a deleted row. UpdateNew writes it as
    ''' held, UpdateEdit leaves the column untouched, and SetStatus turns True into "Canceled".
    ''' </summary>
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' Stored as given; SetStatus computes a value but never assigns it.
    ''' </summary>
    Public Property Status As String
    ''' <summary>
    ''' Set to "SparePart" by the constructor that takes a part stamp and to "" on the other
    ''' new-record paths. A loaded record keeps the stored text, with NULL read as "".
    ''' </summary>
    Public Property TransferItemType As String
    ''' <summary>
    ''' SetStatus and UpdateEdit recognise only "WithReturn" and "NonReturn".
    ''' </summary>
    Public Property TransferType As String
    ''' <summary>
    ''' Origin vessel. It is the VesselName argument in the first two constructors, the first entry
    ''' of frmZALVINIA.ZALVINIA.Vessels for defaults built by the stamp constructor and
    ''' LoadByItemStamp, or the stored value when a row is read. It is also passed on as the vessel
    ''' name when MeGhost is built.
    ''' </summary>
    Public Property LocationVesselNameFrom As String
    Public Property LocationVesselDepartmentFrom As String
    ''' <summary>
    ''' Destination vessel and department start as "" on every new-record path and change only when
    ''' callers set them or a row is read. UpdateEdit writes them but adds no change-log entry for
    ''' them.
    ''' </summary>
    Public Property LocationVesselNameTo As String
    Public Property LocationVesselDepartmentTo As String
    ''' <summary>
    ''' New records take Date.Today, which has no time part. UpdateEdit compares it with MeGhost
    ''' including the time of day, but its log entry shows only the short date.
    ''' </summary>
    Public Property TransferDate As DateTime
    ''' <summary>
    ''' Written by UpdateNew and UpdateEdit but never compared with MeGhost, so changing it adds no
    ''' change-log entry.
    ''' </summary>
    Public Property IsTransferReturnDate As Boolean
    Public Property ReturnDate As DateTime
    ''' <summary>
    ''' Stamp of the transferred part. GetDataPart sets it to its argument and builds
    ''' PartTransferred from it, so every later part lookup follows this value.
    ''' </summary>
    Public Property TransferItemItemStamp As String
    ''' <summary>
    ''' Filled from PartTransferred.ComponentNumber by GetDataPart rather than by callers. It is
    ''' passed to every change-log entry, so the log names the part by the number it has at save
    ''' time.
    ''' </summary>
    Public Property TransferItemNumber As String
    Public Property TransferItemName As String
    ''' <summary>
    ''' Copied from the part by GetDataPart for every language, while UnitName follows only for
    ''' "Polish" and "English".
    ''' </summary>
    Public Property UnitItemStamp As String
    Public Property UnitName As String
    ''' <summary>
    ''' Together with QuantityReturned this drives SetStatus: equal values close a WithReturn
    ''' transfer.
    ''' </summary>
    Public Property QuantityTransfered As Integer
    ''' <summary>
    ''' Starts at 0 on every new-record path. UpdateEdit logs a change to it as old and new numbers,
    ''' for example "2" to "5".
    ''' </summary>
    Public Property QuantityReturned As Integer
    ''' <summary>
    ''' Taken from frmZALVINIA.ZALVINIA.User.UserSignature when a record is created, or from the
    ''' stored row. Saving does not replace it with the current user.
    ''' </summary>
    Public Property TransferUserSignature As String
    Public Property Remarks As String
    ''' <summary>
    ''' On creation, and when the column is NULL, this is Date.Now without milliseconds. A stored
    ''' value is kept as read until an Update method writes it.
    ''' </summary>
    Public Property DateModified As DateTime
    ''' <summary>
    ''' Connection string for the database that holds MATransfers. Every SELECT, INSERT and UPDATE
    ''' in this class opens a new SqlConnection on it. When it is empty, the loaders fill defaults
    ''' and the Update methods return -4.
    ''' </summary>
    Public Property VesselsConnectionString As String
    ''' <summary>
    ''' Passed on but never opened in this class. clsMAComponent, clsMALogItemItem and
    ''' clsExportLogger all receive it, so log and export entries go where this string points.
    ''' </summary>
    Public Property ConnectionStringVessel As String

    ''' <summary>
    ''' Replaced on every GetDataPart call.
    ''' </summary>
    Public PartTransferred As clsMAComponent
    ''' <summary>
    ''' Assigned by every constructor except New(VesselName) and replaced by LoadByItemStamp. It is
    ''' loaded from the stored row only in the stamp constructor when the row exists and at the end
    ''' of UpdateEdit. Elsewhere it holds defaults and part data.
    ''' </summary>
    Dim MeGhost As clsMATransfer

    ''' <summary>
    ''' A bare record with defaults only: no part lookup, no database access, and MeGhost stays
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal VesselName As String)
        ' ItemStamp is the key used by every query on MATransfers.
        Me.ItemStamp = Guid.NewGuid.ToString
        Me.IsDeleted = False
        Me.Status = "Active"
        Me.TransferItemType = ""
        Me.TransferType = "WithReturn"
        Me.LocationVesselNameFrom = VesselName
        ' Reads frmZALVINIA.ZALVINIA.User, which must be set before any constructor runs.
        Me.LocationVesselDepartmentFrom = frmZALVINIA.ZALVINIA.User.Department
        Me.LocationVesselNameTo = ""
        Me.LocationVesselDepartmentTo = ""
        ' Both dates start at midnight of the current day because Date.Today carries no time.
        Me.TransferDate = Date.Today
        Me.IsTransferReturnDate = True
        Me.ReturnDate = Date.Today
        Me.TransferItemItemStamp = ""
        Me.TransferItemNumber = ""
        Me.TransferItemName = ""
        Me.UnitItemStamp = ""
        Me.UnitName = ""
        Me.QuantityTransfered = 0
        Me.QuantityReturned = 0
        ' Department and signature describe the user logged in when the object is built, not the
        ' one who later saves it.
        Me.TransferUserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        Me.Remarks = ""
        Me.DateModified = Date.Now
        ' Drops the millisecond part of Date.Now; for example, a time with 742 ms gets 0 ms. The
        ' Update methods drop it again before writing, so a value read with milliseconds is also
        ' stored without them.
        Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)
        Me.VesselsConnectionString = ""
        Me.ConnectionStringVessel = ""
    End Sub

    ''' <summary>
    ''' Starts a new spare-part transfer for PartItemStamp and fills in item and unit data from the
    ''' part. Both connection strings are assigned before GetDataPart because it passes them to
    ''' clsMAComponent.
    ''' </summary>
    Public Sub New(ByVal PartItemStamp As String, Language As String, VesselsConnectionString As String, ConnectionStringVessel As String, VesselName As String, IsGhost As Boolean)
        Me.ItemStamp = Guid.NewGuid.ToString
        Me.IsDeleted = False
        Me.Status = "Active"
        ' Only this constructor marks the item as "SparePart". The stamp constructor and
        ' LoadByItemStamp default it to "".
        Me.TransferItemType = "SparePart"
        Me.TransferType = "WithReturn"
        Me.LocationVesselNameFrom = VesselName
        Me.LocationVesselDepartmentFrom = frmZALVINIA.ZALVINIA.User.Department
        Me.LocationVesselNameTo = ""
        Me.LocationVesselDepartmentTo = ""
        Me.TransferDate = Date.Today
        Me.IsTransferReturnDate = True
        Me.ReturnDate = Date.Today
        ' Stored before GetDataPart, which assigns it again and reads the part's number, name and
        ' unit from it.
        Me.TransferItemItemStamp = PartItemStamp
        Me.TransferItemNumber = ""
        Me.TransferItemName = ""
        Me.UnitItemStamp = ""
        Me.UnitName = ""
        Me.QuantityTransfered = 0
        Me.QuantityReturned = 0
        Me.TransferUserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        Me.Remarks = ""
        Me.DateModified = Date.Now
        Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)
        Me.VesselsConnectionString = VesselsConnectionString
        Me.ConnectionStringVessel = ConnectionStringVessel
        ' Language is passed in here rather than read from frmZALVINIA.ZALVINIA.SystemLanguage. A
        ' value other than "Polish" or "English" therefore leaves the item and unit names as "".
        GetDataPart(Me.TransferItemItemStamp, Language)
        ' Only the outer object passes IsGhost False. Its MeGhost is built with IsGhost True, and
        ' that one gets a plain New(VesselName) instance. Construction therefore stops two levels
        ' down instead of recursing without end.
        If IsGhost = False Then
            MeGhost = New clsMATransfer(Me.TransferItemItemStamp, Language, Me.VesselsConnectionString, Me.ConnectionStringVessel, VesselName, True)
        Else
            MeGhost = New clsMATransfer(VesselName)
        End If
    End Sub

    ''' <summary>
    ''' Loads the transfer with the given stamp from the database behind VesselsConnectionString and
    ''' builds a loaded MeGhost for later comparison.
    ''' </summary>
    Public Sub New(ByVal TransferItemStamp As String, VesselsConnectionString As String, ConnectionStringVessel As String)
        ' There are three outcomes. An empty stamp starts a new record under a fresh Guid. An
        ' empty VesselsConnectionString, or a stamp not found in MATransfers, fills in defaults
        ' but keeps the requested stamp, so a later UpdateNew inserts under it.
        If TransferItemStamp <> "" Then
            Me.ItemStamp = TransferItemStamp
            ' Both connection strings are stored before the query so that GetDataPart and the
            ' ghost below can pass them on.
            Me.VesselsConnectionString = VesselsConnectionString
            Me.ConnectionStringVessel = ConnectionStringVessel
            If Me.VesselsConnectionString <> "" Then
                Dim ConnectionString As String = Me.VesselsConnectionString
                ' A fresh connection for this call. It is opened inside the Try and closed on each
                ' way out: found, not found, and the Catch.
                Dim sqlConnection As New SqlConnection(ConnectionString)
                Dim cmd As New SqlCommand
                Dim reader As SqlDataReader
                cmd.CommandText = "SELECT * FROM MATransfers WHERE TRA_ItemStamp=@TRA_ItemStamp"
                cmd.Connection = sqlConnection
                ' The stamp is bound as a parameter, so its text never becomes part of the SQL.
                cmd.Parameters.AddWithValue("@TRA_ItemStamp", Me.ItemStamp)
                Try
                    sqlConnection.Open()
                    reader = cmd.ExecuteReader()
                    ' Only the first matching row is read; any further rows with the same stamp
                    ' are ignored.
                    If reader.Read Then
                        If reader("TRA_ItemStamp") Is DBNull.Value Then
                            Me.ItemStamp = ""
                        Else
                            Me.ItemStamp = reader("TRA_ItemStamp").ToString
                        End If
                        If reader("TRA_IsDeleted") Is DBNull.Value Then
                            Me.IsDeleted = False
                        Else
                            ' The Object is converted to Boolean implicitly. This relies on Option
                            ' Strict Off and on the column holding a value convertible to Boolean.
                            Me.IsDeleted = reader("TRA_IsDeleted")
                        End If
                        If reader("TRA_Status") Is DBNull.Value Then
                            Me.Status = ""
                        Else
                            ' The stored status is taken as it is and is not recomputed through
                            ' SetStatus on load.
                            Me.Status = reader("TRA_Status").ToString
                        End If
                        If reader("TRA_TransferItemType") Is DBNull.Value Then
                            Me.TransferItemType = ""
                        Else
                            Me.TransferItemType = reader("TRA_TransferItemType").ToString
                        End If
                        If reader("TRA_TransferType") Is DBNull.Value Then
                            Me.TransferType = ""
                        Else
                            Me.TransferType = reader("TRA_TransferType").ToString
                        End If
                        If reader("TRA_LocationVesselNameFrom") Is DBNull.Value Then
                            Me.LocationVesselNameFrom = ""
                        Else
                            Me.LocationVesselNameFrom = reader("TRA_LocationVesselNameFrom").ToString
                        End If
                        If reader("TRA_LocationVesselDepartmentFrom") Is DBNull.Value Then
                            Me.LocationVesselDepartmentFrom = ""
                        Else
                            Me.LocationVesselDepartmentFrom = reader("TRA_LocationVesselDepartmentFrom").ToString
                        End If
                        If reader("TRA_LocationVesselNameTo") Is DBNull.Value Then
                            Me.LocationVesselNameTo = ""
                        Else
                            Me.LocationVesselNameTo = reader("TRA_LocationVesselNameTo").ToString
                        End If
                        If reader("TRA_LocationVesselDepartmentTo") Is DBNull.Value Then
                            Me.LocationVesselDepartmentTo = ""
                        Else
                            Me.LocationVesselDepartmentTo = reader("TRA_LocationVesselDepartmentTo").ToString
                        End If
                        ' NULL dates become today's date rather than staying empty.
                        If reader("TRA_TransferDate") Is DBNull.Value Then
                            Me.TransferDate = Date.Today
                        Else
                            ' Implicit conversion of the column value to DateTime. A stored time
                            ' of day is kept, and the TransferDate comparison in UpdateEdit takes
                            ' it into account.
                            Me.TransferDate = reader("TRA_TransferDate")
                        End If
                        ' A NULL flag gives False here, unlike the True given to new records.
                        If reader("TRA_IsTransferReturnDate") Is DBNull.Value Then
                            Me.IsTransferReturnDate = False
                        Else
                            Me.IsTransferReturnDate = reader("TRA_IsTransferReturnDate")
                        End If
                        If reader("TRA_ReturnDate") Is DBNull.Value Then
                            Me.ReturnDate = Date.Today
                        Else
                            Me.ReturnDate = reader("TRA_ReturnDate")
                        End If
                        If reader("TRA_TransferItemItemStamp") Is DBNull.Value Then
                            Me.TransferItemItemStamp = ""
                        Else
                            ' This stored part stamp is the one GetDataPart looks up further down.
                            Me.TransferItemItemStamp = reader("TRA_TransferItemItemStamp").ToString
                        End If
                        If reader("TRA_TransferItemNumber") Is DBNull.Value Then
                            Me.TransferItemNumber = ""
                        Else
                            Me.TransferItemNumber = reader("TRA_TransferItemNumber").ToString
                        End If
                        If reader("TRA_TransferItemName") Is DBNull.Value Then
                            Me.TransferItemName = ""
                        Else
                            Me.TransferItemName = reader("TRA_TransferItemName").ToString
                        End If
                        If reader("TRA_UnitItemStamp") Is DBNull.Value Then
                            Me.UnitItemStamp = ""
                        Else
                            Me.UnitItemStamp = reader("TRA_UnitItemStamp").ToString
                        End If
                        If reader("TRA_QuantityTransfered") Is DBNull.Value Then
                            Me.QuantityTransfered = 0
                        Else
                            ' The implicit conversion to Integer throws on a value outside the
                            ' Int32 range, and the load then ends in the Catch.
                            Me.QuantityTransfered = reader("TRA_QuantityTransfered")
                        End If
                        If reader("TRA_QuantityReturned") Is DBNull.Value Then
                            Me.QuantityReturned = 0
                        Else
                            Me.QuantityReturned = reader("TRA_QuantityReturned")
                        End If
                        If reader("TRA_TransferUserSignature") Is DBNull.Value Then
                            Me.TransferUserSignature = ""
                        Else
                            Me.TransferUserSignature = reader("TRA_TransferUserSignature").ToString
                        End If
                        If reader("TRA_Remarks") Is DBNull.Value Then
                            Me.Remarks = ""
                        Else
                            Me.Remarks = reader("TRA_Remarks").ToString
                        End If
                        If reader("TRA_DateModified") Is DBNull.Value Then
                            Me.DateModified = Date.Now
                            Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)
                        Else
                            Me.DateModified = reader("TRA_DateModified")
                        End If
                        reader.Close()
                        ' The reader and connection are closed before the unit and part lookups
                        ' below, which use objects of their own.
                        sqlConnection.Close()
                        ' 2. Unit
                        Dim Unit As New clsMAUnit(True, Me.UnitItemStamp, Me.VesselsConnectionString)
                        ' UnitName is set only for "Polish" or "English"; for any other language
                        ' it keeps its prior value.
                        Select Case frmZALVINIA.ZALVINIA.SystemLanguage
                            Case "Polish"
                                Me.UnitName = Unit.UnitTitle
                            Case "English"
                                Me.UnitName = Unit.UnitTitleEng
                        End Select

                        ' GetDataPart runs after the row has been read, so values from the current
                        ' part record replace what the transfer row stored. The item number and
                        ' unit stamp are replaced for every language. The item name and unit name
                        ' are replaced only for "Polish" and "English".
                        GetDataPart(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage)
                        ' MeGhost is loaded from the same row, so it holds the stored values.
                        ' UpdateEdit compares against it to decide which change-log entries to
                        ' write.
                        MeGhost = New clsMATransfer(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage, Me.VesselsConnectionString, Me.ConnectionStringVessel, Me.LocationVesselNameFrom, True)
                        ' The ghost's connection strings were set by the constructor on the line
                        ' above, and LoadByItemStamp needs them. Loading also replaces the ghost's
                        ' own MeGhost with a new instance that is not loaded.
                        MeGhost.LoadByItemStamp(Me.ItemStamp)
                    Else
                        reader.Close()
                        sqlConnection.Close()
                        Me.IsDeleted = False
                        Me.Status = "Active"
                        Me.TransferItemType = ""
                        Me.TransferType = "WithReturn"
                        ' ElementAt(0) takes the first vessel in frmZALVINIA.ZALVINIA.Vessels and throws if
                        ' the collection is empty.
                        Me.LocationVesselNameFrom = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0).Value.VesselName
                        ' As on every new-record path, department and signature come from the
                        ' current user.
                        Me.LocationVesselDepartmentFrom = frmZALVINIA.ZALVINIA.User.Department
                        Me.LocationVesselNameTo = ""
                        Me.LocationVesselDepartmentTo = ""
                        Me.TransferDate = Date.Today
                        Me.IsTransferReturnDate = True
                        Me.ReturnDate = Date.Today
                        ' With no part stamp, GetDataPart below still runs with "" and assigns
                        ' PartTransferred. The ghost is built from the same empty stamp without
                        ' reading any row.
                        Me.TransferItemItemStamp = ""
                        Me.TransferItemNumber = ""
                        Me.TransferItemName = ""
                        Me.UnitItemStamp = ""
                        Me.UnitName = ""
                        Me.QuantityTransfered = 0
                        Me.QuantityReturned = 0
                        Me.TransferUserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Me.Remarks = ""
                        Me.DateModified = Date.Now
                        Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)

                        GetDataPart(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage)
                        ' This ghost is not loaded. An UpdateEdit after UpdateNew therefore
                        ' compares with these defaults: a quantity of 5 saved by UpdateNew and
                        ' then saved again unchanged logs a change from "0" to "5".
                        MeGhost = New clsMATransfer(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage, Me.VesselsConnectionString, Me.ConnectionStringVessel, Me.LocationVesselNameFrom, True)
                    End If

                Catch ex As Exception
                    ' After a caught exception, the fields set so far stay and the rest keep their
                    ' type defaults. MeGhost and PartTransferred may still be Nothing.
                    sqlConnection.Close()
                    ' The error is only shown, not rethrown, so the caller still receives the
                    ' object.
                    XtraMessageBox.Show(ex.Message.ToString, "clsMATransfer_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' No connection string: defaults are filled without touching the database and the
                ' requested stamp is kept. GetDataPart and the ghost still receive the empty
                ' VesselsConnectionString.
                Me.IsDeleted = False
                Me.Status = "Active"
                Me.TransferItemType = ""
                Me.TransferType = "WithReturn"
                Me.LocationVesselNameFrom = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0).Value.VesselName
                Me.LocationVesselDepartmentFrom = frmZALVINIA.ZALVINIA.User.Department
                Me.LocationVesselNameTo = ""
                Me.LocationVesselDepartmentTo = ""
                Me.TransferDate = Date.Today
                Me.IsTransferReturnDate = True
                Me.ReturnDate = Date.Today
                Me.TransferItemItemStamp = ""
                Me.TransferItemNumber = ""
                Me.TransferItemName = ""
                Me.UnitItemStamp = ""
                Me.UnitName = ""
                Me.QuantityTransfered = 0
                Me.QuantityReturned = 0
                Me.TransferUserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                Me.Remarks = ""
                Me.DateModified = Date.Now
                Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)

                GetDataPart(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage)
                MeGhost = New clsMATransfer(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage, Me.VesselsConnectionString, Me.ConnectionStringVessel, Me.LocationVesselNameFrom, True)
            End If
        Else
            ' An empty stamp gets a fresh Guid, the same as in the other two constructors.
            Me.ItemStamp = Guid.NewGuid.ToString
            Me.IsDeleted = False
            Me.Status = "Active"
            Me.TransferItemType = ""
            Me.TransferType = "WithReturn"
            Me.LocationVesselNameFrom = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0).Value.VesselName
            Me.LocationVesselDepartmentFrom = frmZALVINIA.ZALVINIA.User.Department
            Me.LocationVesselNameTo = ""
            Me.LocationVesselDepartmentTo = ""
            Me.TransferDate = Date.Today
            Me.IsTransferReturnDate = True
            Me.ReturnDate = Date.Today
            Me.TransferItemItemStamp = ""
            Me.TransferItemNumber = ""
            Me.TransferItemName = ""
            Me.UnitItemStamp = ""
            Me.UnitName = ""
            Me.QuantityTransfered = 0
            Me.QuantityReturned = 0
            Me.TransferUserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
            Me.Remarks = ""
            Me.DateModified = Date.Now
            Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)
            ' In this branch the connection strings are stored only after the defaults, but still
            ' before GetDataPart needs them.
            Me.VesselsConnectionString = VesselsConnectionString
            Me.ConnectionStringVessel = ConnectionStringVessel
            GetDataPart(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage)
            MeGhost = New clsMATransfer(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage, Me.VesselsConnectionString, Me.ConnectionStringVessel, Me.LocationVesselNameFrom, True)
        End If
    End Sub

    ''' <summary>
    ''' Fills this object from the row with the given stamp, using the same defaults as the
    ''' constructor taking a stamp. It does not assign either connection string, so both must
    ''' already be set on this object.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal TransactionItemStamp As String)
        ' Follows the stamp constructor branch for branch, so a change to how a column is read or
        ' defaulted belongs in both.
        If TransactionItemStamp <> "" Then
            Me.ItemStamp = TransactionItemStamp
            ' VesselsConnectionString is read from this object. On an instance built by
            ' New(VesselName), where it is "", this method only fills defaults.
            If Me.VesselsConnectionString <> "" Then
                Dim ConnectionString As String = Me.VesselsConnectionString
                Dim sqlConnection As New SqlConnection(ConnectionString)
                Dim cmd As New SqlCommand
                Dim reader As SqlDataReader
                cmd.CommandText = "SELECT * FROM MATransfers WHERE TRA_ItemStamp=@TRA_ItemStamp"
                cmd.Connection = sqlConnection

                cmd.Parameters.AddWithValue("@TRA_ItemStamp", Me.ItemStamp)

                Try
                    sqlConnection.Open()
                    reader = cmd.ExecuteReader()
                    If reader.Read Then
                        If reader("TRA_ItemStamp") Is DBNull.Value Then
                            Me.ItemStamp = ""
                        Else
                            Me.ItemStamp = reader("TRA_ItemStamp").ToString
                        End If
                        If reader("TRA_IsDeleted") Is DBNull.Value Then
                            Me.IsDeleted = False
                        Else
                            Me.IsDeleted = reader("TRA_IsDeleted")
                        End If
                        If reader("TRA_Status") Is DBNull.Value Then
                            Me.Status = ""
                        Else
                            Me.Status = reader("TRA_Status").ToString
                        End If
                        If reader("TRA_TransferItemType") Is DBNull.Value Then
                            Me.TransferItemType = ""
                        Else
                            Me.TransferItemType = reader("TRA_TransferItemType").ToString
                        End If
                        If reader("TRA_TransferType") Is DBNull.Value Then
                            Me.TransferType = ""
                        Else
                            Me.TransferType = reader("TRA_TransferType").ToString
                        End If
                        If reader("TRA_LocationVesselNameFrom") Is DBNull.Value Then
                            Me.LocationVesselNameFrom = ""
                        Else
                            Me.LocationVesselNameFrom = reader("TRA_LocationVesselNameFrom").ToString
                        End If
                        If reader("TRA_LocationVesselDepartmentFrom") Is DBNull.Value Then
                            Me.LocationVesselDepartmentFrom = ""
                        Else
                            Me.LocationVesselDepartmentFrom = reader("TRA_LocationVesselDepartmentFrom").ToString
                        End If
                        If reader("TRA_LocationVesselNameTo") Is DBNull.Value Then
                            Me.LocationVesselNameTo = ""
                        Else
                            Me.LocationVesselNameTo = reader("TRA_LocationVesselNameTo").ToString
                        End If
                        If reader("TRA_LocationVesselDepartmentTo") Is DBNull.Value Then
                            Me.LocationVesselDepartmentTo = ""
                        Else
                            Me.LocationVesselDepartmentTo = reader("TRA_LocationVesselDepartmentTo").ToString
                        End If
                        If reader("TRA_TransferDate") Is DBNull.Value Then
                            Me.TransferDate = Date.Today
                        Else
                            Me.TransferDate = reader("TRA_TransferDate")
                        End If
                        If reader("TRA_IsTransferReturnDate") Is DBNull.Value Then
                            Me.IsTransferReturnDate = False
                        Else
                            Me.IsTransferReturnDate = reader("TRA_IsTransferReturnDate")
                        End If
                        If reader("TRA_ReturnDate") Is DBNull.Value Then
                            Me.ReturnDate = Date.Today
                        Else
                            Me.ReturnDate = reader("TRA_ReturnDate")
                        End If
                        If reader("TRA_TransferItemItemStamp") Is DBNull.Value Then
                            Me.TransferItemItemStamp = ""
                        Else
                            Me.TransferItemItemStamp = reader("TRA_TransferItemItemStamp").ToString
                        End If
                        ' TRA_TransferItemNumber is not read here. TransferItemNumber is set by
                        ' GetDataPart below from the part.
                        If reader("TRA_TransferItemName") Is DBNull.Value Then
                            Me.TransferItemName = ""
                        Else
                            Me.TransferItemName = reader("TRA_TransferItemName").ToString
                        End If
                        If reader("TRA_UnitItemStamp") Is DBNull.Value Then
                            Me.UnitItemStamp = ""
                        Else
                            Me.UnitItemStamp = reader("TRA_UnitItemStamp").ToString
                        End If
                        If reader("TRA_QuantityTransfered") Is DBNull.Value Then
                            Me.QuantityTransfered = 0
                        Else
                            Me.QuantityTransfered = reader("TRA_QuantityTransfered")
                        End If
                        If reader("TRA_QuantityReturned") Is DBNull.Value Then
                            Me.QuantityReturned = 0
                        Else
                            Me.QuantityReturned = reader("TRA_QuantityReturned")
                        End If
                        If reader("TRA_TransferUserSignature") Is DBNull.Value Then
                            Me.TransferUserSignature = ""
                        Else
                            Me.TransferUserSignature = reader("TRA_TransferUserSignature").ToString
                        End If
                        If reader("TRA_Remarks") Is DBNull.Value Then
                            Me.Remarks = ""
                        Else
                            Me.Remarks = reader("TRA_Remarks").ToString
                        End If
                        If reader("TRA_DateModified") Is DBNull.Value Then
                            Me.DateModified = Date.Now
                            Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)
                        Else
                            Me.DateModified = reader("TRA_DateModified")
                        End If
                        reader.Close()
                        sqlConnection.Close()
                        ' 2. Unit
                        Dim Unit As New clsMAUnit(True, Me.UnitItemStamp, Me.VesselsConnectionString)
                        Select Case frmZALVINIA.ZALVINIA.SystemLanguage
                            Case "Polish"
                                Me.UnitName = Unit.UnitTitle
                            Case "English"
                                Me.UnitName = Unit.UnitTitleEng
                        End Select

                        GetDataPart(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage)
                        ' The MeGhost built here is not loaded from the row. After this method it
                        ' holds part data and defaults rather than the stored values, unless the
                        ' caller reloads it as UpdateEdit does.
                        MeGhost = New clsMATransfer(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage, Me.VesselsConnectionString, Me.ConnectionStringVessel, Me.LocationVesselNameFrom, True)
                    Else
                        reader.Close()
                        sqlConnection.Close()
                        Me.IsDeleted = False
                        Me.Status = "Active"
                        Me.TransferItemType = ""
                        Me.TransferType = "WithReturn"
                        Me.LocationVesselNameFrom = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0).Value.VesselName
                        Me.LocationVesselDepartmentFrom = frmZALVINIA.ZALVINIA.User.Department
                        Me.LocationVesselNameTo = ""
                        Me.LocationVesselDepartmentTo = ""
                        Me.TransferDate = Date.Today
                        Me.IsTransferReturnDate = True
                        Me.ReturnDate = Date.Today
                        Me.TransferItemItemStamp = ""
                        Me.TransferItemNumber = ""
                        Me.TransferItemName = ""
                        Me.UnitItemStamp = ""
                        Me.UnitName = ""
                        Me.QuantityTransfered = 0
                        Me.QuantityReturned = 0
                        Me.TransferUserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Me.Remarks = ""
                        Me.DateModified = Date.Now
                        Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)

                        GetDataPart(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage)
                        MeGhost = New clsMATransfer(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage, Me.VesselsConnectionString, Me.ConnectionStringVessel, Me.LocationVesselNameFrom, True)
                    End If

                Catch ex As Exception
                    sqlConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "clsMATransfer_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Without a connection string the object is reset to defaults, but ItemStamp keeps
                ' the stamp that was passed in.
                Me.IsDeleted = False
                Me.Status = "Active"
                Me.TransferItemType = ""
                Me.TransferType = "WithReturn"
                Me.LocationVesselNameFrom = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0).Value.VesselName
                Me.LocationVesselDepartmentFrom = frmZALVINIA.ZALVINIA.User.Department
                Me.LocationVesselNameTo = ""
                Me.LocationVesselDepartmentTo = ""
                Me.TransferDate = Date.Today
                Me.IsTransferReturnDate = True
                Me.ReturnDate = Date.Today
                Me.TransferItemItemStamp = ""
                Me.TransferItemNumber = ""
                Me.TransferItemName = ""
                Me.UnitItemStamp = ""
                Me.UnitName = ""
                Me.QuantityTransfered = 0
                Me.QuantityReturned = 0
                Me.TransferUserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                Me.Remarks = ""
                Me.DateModified = Date.Now
                Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)

                GetDataPart(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage)
                MeGhost = New clsMATransfer(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage, Me.VesselsConnectionString, Me.ConnectionStringVessel, Me.LocationVesselNameFrom, True)
            End If
        Else
            ' An empty stamp gives this object a new identity: ItemStamp becomes a fresh Guid and
            ' every other field is reset.
            Me.ItemStamp = Guid.NewGuid.ToString
            Me.IsDeleted = False
            Me.Status = "Active"
            Me.TransferItemType = ""
            Me.TransferType = "WithReturn"
            Me.LocationVesselNameFrom = frmZALVINIA.ZALVINIA.Vessels.ElementAt(0).Value.VesselName
            Me.LocationVesselDepartmentFrom = frmZALVINIA.ZALVINIA.User.Department
            Me.LocationVesselNameTo = ""
            Me.LocationVesselDepartmentTo = ""
            Me.TransferDate = Date.Today
            Me.IsTransferReturnDate = True
            Me.ReturnDate = Date.Today
            Me.TransferItemItemStamp = ""
            Me.TransferItemNumber = ""
            Me.TransferItemName = ""
            Me.UnitItemStamp = ""
            Me.UnitName = ""
            Me.QuantityTransfered = 0
            Me.QuantityReturned = 0
            Me.TransferUserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
            Me.Remarks = ""
            Me.DateModified = Date.Now
            Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)

            GetDataPart(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage)
            MeGhost = New clsMATransfer(Me.TransferItemItemStamp, frmZALVINIA.ZALVINIA.SystemLanguage, Me.VesselsConnectionString, Me.ConnectionStringVessel, Me.LocationVesselNameFrom, True)
        End If
    End Sub

    ''' <summary>
    ''' Replaces PartTransferred and copies its number and unit stamp for every language. Item name
    ''' and unit name are set only for "Polish" and "English"; any other value leaves them as they
    ''' were.
    ''' </summary>
    Public Sub GetDataPart(ByVal PartItemStamp As String, Language As String)
        ' Each call builds a new clsMAComponent from this object's two connection strings, so they
        ' must be assigned before the call. The previous PartTransferred is dropped.
        PartTransferred = New clsMAComponent(PartItemStamp, Me.ConnectionStringVessel, Me.VesselsConnectionString, Language, True, True)
        Me.TransferItemItemStamp = PartItemStamp
        Me.TransferItemNumber = PartTransferred.ComponentNumber
        Me.UnitItemStamp = PartTransferred.UnitItemStamp
        'Language
        Select Case Language
            Case "Polish"
                ' The title fields follow the language. For example, with "English" the item name
                ' comes from ComponentTitleEng and the unit name from the unit's UnitTitleEng.
                Me.TransferItemName = PartTransferred.ComponentTitleUni
                Me.UnitName = PartTransferred.Unit.UnitTitle
            Case "English"
                Me.TransferItemName = PartTransferred.ComponentTitleEng
                Me.UnitName = PartTransferred.Unit.UnitTitleEng
        End Select
    End Sub
    ''' <summary>
    ''' Works out the status without storing it; the caller assigns the result to Status. A
    ''' non-empty ForceStatus is returned unchanged before any other rule is checked.
    ''' </summary>
    Public Function SetStatus(Optional ForceStatus As String = "") As String
        Dim ForceSTatusL As String = ""
        ' For example, SetStatus("Canceled") returns "Canceled" even for a WithReturn record whose
        ' quantities differ.
        If ForceStatus <> "" Then
            ForceSTatusL = ForceStatus
            Return ForceSTatusL
        End If
        ' Cancellation outranks the quantity check, so a deleted record is "Canceled" whatever its
        ' quantities.
        If Me.IsDeleted = True Then
            ForceSTatusL = "Canceled"
            Return ForceSTatusL
        End If

        Select Case Me.TransferType
            Case "WithReturn"
                ' Examples: 5 transferred and 5 returned gives "Filed"; 5 and 3 gives "Active". A
                ' fresh record with 0 and 0 is already "Filed". Any inequality, including more
                ' returned than transferred, stays "Active".
                If Me.QuantityTransfered = Me.QuantityReturned Then
                    ForceSTatusL = "Filed"
                Else
                    ForceSTatusL = "Active"
                End If
            ' NonReturn ignores both quantities: 5 transferred and 0 returned gives "Filed".
            Case "NonReturn"
                ForceSTatusL = "Filed"
        End Select
        ' A TransferType other than WithReturn or NonReturn matches no case and returns "".
        Return ForceSTatusL
    End Function
    ''' <summary>
    ''' Returns the number of inserted rows, -1 when a row with this ItemStamp already exists, and
    ''' -4 when VesselsConnectionString is empty. When an exception is caught no Return runs, so the
    ''' function yields the Integer default 0.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' All three Update methods use -4 for an empty VesselsConnectionString.
        If Me.VesselsConnectionString <> "" Then
            Dim ConnectionString As String = Me.VesselsConnectionString
            Dim sqlConnection As New SqlConnection(ConnectionString)
            Dim cmd As New SqlCommand
            Dim reader As SqlDataReader
            ' SELECT * serves only to test for a row; no column is read from it.
            cmd.CommandText = "SELECT * FROM MATransfers WHERE TRA_ItemStamp=@TRA_ItemStamp"
            cmd.Connection = sqlConnection
            cmd.Parameters.AddWithValue("@TRA_ItemStamp", Me.ItemStamp)
            Try
                sqlConnection.Open()
                reader = cmd.ExecuteReader()
                ' The SELECT only checks whether the stamp exists. The insert runs only when it
                ' does not; otherwise nothing is logged or exported.
                If reader.Read = False Then
                    reader.Close()
                    ' The new command starts with an empty parameter list, while the connection
                    ' stays open and is reused.
                    cmd = New SqlCommand
                    ' The INSERT lists no columns, so these 21 values must match the column order
                    ' of MATransfers exactly. Adding or reordering a table column changes what
                    ' lands where.
                    cmd.CommandText = "INSERT INTO MATransfers VALUES (@TRA_ItemStamp, @TRA_IsDeleted, @TRA_Status, @TRA_TransferItemType, @TRA_TransferType, @TRA_LocationVesselNameFrom, @TRA_LocationVesselDepartmentFrom, @TRA_LocationVesselNameTo, @TRA_LocationVesselDepartmentTo, @TRA_TransferDate, @TRA_IsTransferReturnDate, @TRA_ReturnDate, @TRA_TransferItemItemStamp, @TRA_TransferItemNumber, @TRA_TransferItemName, @TRA_UnitItemStamp, @TRA_QuantityTransfered, @TRA_QuantityReturned, @TRA_TransferUserSignature, @TRA_Remarks, @TRA_DateModified)"
                    cmd.Connection = sqlConnection
                    cmd.Parameters.AddWithValue("@TRA_ItemStamp", Me.ItemStamp)
                    cmd.Parameters.AddWithValue("@TRA_IsDeleted", Me.IsDeleted)
                    ' Status is written as held, because SetStatus is not called here. A caller
                    ' that wants a computed value assigns it to Status before saving.
                    cmd.Parameters.AddWithValue("@TRA_Status", Me.Status)
                    cmd.Parameters.AddWithValue("@TRA_TransferItemType", Me.TransferItemType)
                    cmd.Parameters.AddWithValue("@TRA_TransferType", Me.TransferType)
                    cmd.Parameters.AddWithValue("@TRA_LocationVesselNameFrom", Me.LocationVesselNameFrom)
                    cmd.Parameters.AddWithValue("@TRA_LocationVesselDepartmentFrom", Me.LocationVesselDepartmentFrom)
                    cmd.Parameters.AddWithValue("@TRA_LocationVesselNameTo", Me.LocationVesselNameTo)
                    cmd.Parameters.AddWithValue("@TRA_LocationVesselDepartmentTo", Me.LocationVesselDepartmentTo)
                    cmd.Parameters.AddWithValue("@TRA_TransferDate", Me.TransferDate)
                    cmd.Parameters.AddWithValue("@TRA_IsTransferReturnDate", Me.IsTransferReturnDate)
                    cmd.Parameters.AddWithValue("@TRA_ReturnDate", Me.ReturnDate)
                    cmd.Parameters.AddWithValue("@TRA_TransferItemItemStamp", Me.TransferItemItemStamp)
                    cmd.Parameters.AddWithValue("@TRA_TransferItemNumber", Me.TransferItemNumber)
                    cmd.Parameters.AddWithValue("@TRA_TransferItemName", Me.TransferItemName)
                    cmd.Parameters.AddWithValue("@TRA_UnitItemStamp", Me.UnitItemStamp)
                    cmd.Parameters.AddWithValue("@TRA_QuantityTransfered", Me.QuantityTransfered)
                    cmd.Parameters.AddWithValue("@TRA_QuantityReturned", Me.QuantityReturned)
                    cmd.Parameters.AddWithValue("@TRA_TransferUserSignature", Me.TransferUserSignature)
                    cmd.Parameters.AddWithValue("@TRA_Remarks", Me.Remarks)
                    ' DateModified is written as it stands, apart from the dropped milliseconds.
                    ' It is not set to the current time here, so the caller must update it before
                    ' saving. The same applies in UpdateEdit and UpdateDelete.
                    Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)
                    cmd.Parameters.AddWithValue("@TRA_DateModified", Me.DateModified)
                    ' Rows affected by the INSERT, 1 for a single new row; this becomes the return
                    ' value.
                    Dim i As Integer = cmd.ExecuteNonQuery
                    ' Closed before logging and export, which receive ConnectionStringVessel
                    ' rather than this connection.
                    sqlConnection.Close()
                    'UpdateLogItem
                    Dim LogItem As New clsMALogItemItem(Me.ItemStamp, "Transfer", Me.TransferItemNumber, Me.TransferItemName, "New", "", "", "", frmZALVINIA.ZALVINIA.DongleNumber, Me.ConnectionStringVessel)
                    LogItem.UpdateNew(False, "")
                    'Export
                    If Me.TransferType = "NonReturn" Then
                        Dim Export As New clsExportLogger("_clsExMATransfer", Me.ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionStringVessel, "Transfer", SyncFileName, "")
                        Export.UpdateNewEntry(IsFromExport)
                    Else
                        Dim Export As New clsExportLogger("_clsExMATransfer", Me.ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionStringVessel, "", SyncFileName, "")
                        Export.UpdateNewEntry(IsFromExport)
                    End If
                    Return i
                Else
                    ' The row already exists, so nothing is written, logged or exported.
                    reader.Close()
                    sqlConnection.Close()
                    Return -1
                End If

            Catch ex As Exception
                ' An exception after the INSERT, for example while logging, still gives 0 even
                ' though the row may already be stored.
                sqlConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMATransfer_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Returns rows updated, -2 when no row has this ItemStamp, and -4 without a connection string.
    ''' After a caught exception it returns the default 0. The export and log entries are written
    ''' only after the UPDATE has run.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If Me.VesselsConnectionString <> "" Then
            Dim ConnectionString As String = Me.VesselsConnectionString
            Dim sqlConnection As New SqlConnection(ConnectionString)
            Dim cmd As New SqlCommand
            Dim reader As SqlDataReader
            cmd.CommandText = "SELECT * FROM MATransfers WHERE TRA_ItemStamp=@TRA_ItemStamp"
            cmd.Connection = sqlConnection
            cmd.Parameters.AddWithValue("@TRA_ItemStamp", Me.ItemStamp)
            Try
                sqlConnection.Open()
                reader = cmd.ExecuteReader()
                ' The row must exist. Unlike UpdateNew, a missing row is not inserted and gives
                ' -2.
                If reader.Read = True Then
                    reader.Close()
                    cmd = New SqlCommand
                    ' TRA_IsDeleted is not among the columns written here, so an edit never
                    ' cancels or restores a record. UpdateDelete is the only method in this class
                    ' that writes it.
                    cmd.CommandText = "UPDATE MATransfers SET TRA_ItemStamp=@TRA_ItemStamp, TRA_Status=@TRA_Status, TRA_TransferItemType=@TRA_TransferItemType, TRA_TransferType=@TRA_TransferType, TRA_LocationVesselNameFrom=@TRA_LocationVesselNameFrom, TRA_LocationVesselDepartmentFrom=@TRA_LocationVesselDepartmentFrom, TRA_LocationVesselNameTo=@TRA_LocationVesselNameTo, TRA_LocationVesselDepartmentTo=@TRA_LocationVesselDepartmentTo, TRA_TransferDate=@TRA_TransferDate, TRA_IsTransferReturnDate=@TRA_IsTransferReturnDate, TRA_ReturnDate=@TRA_ReturnDate, TRA_TransferItemItemStamp=@TRA_TransferItemItemStamp, TRA_TransferItemNumber=@TRA_TransferItemNumber, TRA_TransferItemName=@TRA_TransferItemName, TRA_UnitItemStamp=@TRA_UnitItemStamp, TRA_QuantityTransfered=@TRA_QuantityTransfered, TRA_QuantityReturned=@TRA_QuantityReturned, TRA_TransferUserSignature=@TRA_TransferUserSignature, TRA_Remarks=@TRA_Remarks, TRA_DateModified=@TRA_DateModified WHERE TRA_ItemStamp=@TRA_ItemStamp"
                    cmd.Connection = sqlConnection
                    ' TRA_ItemStamp is set to the same value it is matched on, so the key does not
                    ' change.
                    cmd.Parameters.AddWithValue("@TRA_ItemStamp", Me.ItemStamp)
                    ' Written as held. If the caller assigns SetStatus() to Status first, the
                    ' Status comparison below logs the change, for example "Active" to "Filed".
                    cmd.Parameters.AddWithValue("@TRA_Status", Me.Status)
                    cmd.Parameters.AddWithValue("@TRA_TransferItemType", Me.TransferItemType)
                    cmd.Parameters.AddWithValue("@TRA_TransferType", Me.TransferType)
                    cmd.Parameters.AddWithValue("@TRA_LocationVesselNameFrom", Me.LocationVesselNameFrom)
                    cmd.Parameters.AddWithValue("@TRA_LocationVesselDepartmentFrom", Me.LocationVesselDepartmentFrom)
                    cmd.Parameters.AddWithValue("@TRA_LocationVesselNameTo", Me.LocationVesselNameTo)
                    cmd.Parameters.AddWithValue("@TRA_LocationVesselDepartmentTo", Me.LocationVesselDepartmentTo)
                    cmd.Parameters.AddWithValue("@TRA_TransferDate", Me.TransferDate)
                    cmd.Parameters.AddWithValue("@TRA_IsTransferReturnDate", Me.IsTransferReturnDate)
                    cmd.Parameters.AddWithValue("@TRA_ReturnDate", Me.ReturnDate)
                    cmd.Parameters.AddWithValue("@TRA_TransferItemItemStamp", Me.TransferItemItemStamp)
                    cmd.Parameters.AddWithValue("@TRA_TransferItemNumber", Me.TransferItemNumber)
                    cmd.Parameters.AddWithValue("@TRA_TransferItemName", Me.TransferItemName)
                    cmd.Parameters.AddWithValue("@TRA_UnitItemStamp", Me.UnitItemStamp)
                    cmd.Parameters.AddWithValue("@TRA_QuantityTransfered", Me.QuantityTransfered)
                    cmd.Parameters.AddWithValue("@TRA_QuantityReturned", Me.QuantityReturned)
                    cmd.Parameters.AddWithValue("@TRA_TransferUserSignature", Me.TransferUserSignature)
                    cmd.Parameters.AddWithValue("@TRA_Remarks", Me.Remarks)
                    Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)
                    cmd.Parameters.AddWithValue("@TRA_DateModified", Me.DateModified)
                    ' Rows affected by the UPDATE, 1 when the stamp occurs once.
                    Dim i As Integer = cmd.ExecuteNonQuery
                    sqlConnection.Close()
                    'Export
                    Dim ExportNotExchange As New clsExportLogger("_clsExMATransfer", Me.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionStringVessel, "", SyncFileName, "")
                    ' The export entry is written before the change-log entries, with code "E".
                    ' UpdateNew passes "N" and UpdateDelete passes "D".
                    ExportNotExchange.UpdateNewEntry(IsFromExport)
                    'Updating LogItmes
                    If Me.TransferType <> MeGhost.TransferType Then
                        Select Case Me.TransferType
                            ' Labels run from old to new: a change to WithReturn logs "Transfer"
                            ' to "Return", and a change to NonReturn logs the reverse. Any other
                            ' TransferType value logs nothing.
                            Case "WithReturn"
                                Dim LogItem As New clsMALogItemItem(Me.ItemStamp, "Transfer", Me.TransferItemNumber, Me.TransferItemName, "Edit", "Transfer type", "Transfer", "Return", frmZALVINIA.ZALVINIA.DongleNumber, Me.ConnectionStringVessel)
                                LogItem.UpdateNew(False, "")
                            Case "NonReturn"
                                Dim LogItem As New clsMALogItemItem(Me.ItemStamp, "Transfer", Me.TransferItemNumber, Me.TransferItemName, "Edit", "Transfer type", "Return", "Transfer", frmZALVINIA.ZALVINIA.DongleNumber, Me.ConnectionStringVessel)
                                LogItem.UpdateNew(False, "")
                        End Select
                    End If
                    ' The comparison includes the time of day. A change that only moves the time
                    ' is logged with the same short date as both old and new value.
                    If Me.TransferDate <> MeGhost.TransferDate Then
                        Dim LogItem As New clsMALogItemItem(Me.ItemStamp, "Transfer", Me.TransferItemNumber, Me.TransferItemName, "Edit", "Transfer date", MeGhost.TransferDate.ToShortDateString, Me.TransferDate.ToShortDateString, frmZALVINIA.ZALVINIA.DongleNumber, Me.ConnectionStringVessel)
                        LogItem.UpdateNew(False, "")
                    End If
                    ' Follows the same rule as TransferDate: time counts for the comparison, but
                    ' only the short date is logged.
                    If Me.ReturnDate <> MeGhost.ReturnDate Then
                        Dim LogItem As New clsMALogItemItem(Me.ItemStamp, "Transfer", Me.TransferItemNumber, Me.TransferItemName, "Edit", "Return date", MeGhost.ReturnDate.ToShortDateString, Me.ReturnDate.ToShortDateString, frmZALVINIA.ZALVINIA.DongleNumber, Me.ConnectionStringVessel)
                        LogItem.UpdateNew(False, "")
                    End If
                    ' For example, with 5 in MeGhost and 7 now, this logs "5" as the old value and
                    ' "7" as the new one.
                    If Me.QuantityTransfered <> MeGhost.QuantityTransfered Then
                        Dim LogItem As New clsMALogItemItem(Me.ItemStamp, "Transfer", Me.TransferItemNumber, Me.TransferItemName, "Edit", "Transfer quantity", MeGhost.QuantityTransfered.ToString, Me.QuantityTransfered.ToString, frmZALVINIA.ZALVINIA.DongleNumber, Me.ConnectionStringVessel)
                        LogItem.UpdateNew(False, "")
                    End If
                    If Me.QuantityReturned <> MeGhost.QuantityReturned Then
                        Dim LogItem As New clsMALogItemItem(Me.ItemStamp, "Transfer", Me.TransferItemNumber, Me.TransferItemName, "Edit", "Returned quantity", MeGhost.QuantityReturned.ToString, Me.QuantityReturned.ToString, frmZALVINIA.ZALVINIA.DongleNumber, Me.ConnectionStringVessel)
                        LogItem.UpdateNew(False, "")
                    End If
                    ' For example, changing Remarks from "" to "OK" logs an entry whose old value
                    ' is "".
                    If Me.Remarks <> MeGhost.Remarks Then
                        Dim LogItem As New clsMALogItemItem(Me.ItemStamp, "Transfer", Me.TransferItemNumber, Me.TransferItemName, "Edit", "Remarks", MeGhost.Remarks, Me.Remarks, frmZALVINIA.ZALVINIA.DongleNumber, Me.ConnectionStringVessel)
                        LogItem.UpdateNew(False, "")
                    End If
                    ' Only the seven fields compared above and here produce change-log entries.
                    ' Locations, departments, item, unit, return flag and signature are saved
                    ' without one.
                    If Me.Status <> MeGhost.Status Then
                        Dim LogItem As New clsMALogItemItem(Me.ItemStamp, "Transfer", Me.TransferItemNumber, Me.TransferItemName, "Edit", "Status", MeGhost.Status, Me.Status, frmZALVINIA.ZALVINIA.DongleNumber, Me.ConnectionStringVessel)
                        LogItem.UpdateNew(False, "")
                    End If
                    ' Reloading the ghost from the row just written makes the next UpdateEdit
                    ' compare against these saved values, so an unchanged field is not logged
                    ' again.
                    MeGhost.LoadByItemStamp(Me.ItemStamp)
                    Return i
                Else
                    ' The row is missing, so nothing is written, and -2 tells this case apart from
                    ' UpdateNew's -1 and UpdateDelete's -3.
                    reader.Close()
                    sqlConnection.Close()
                    Return -2
                End If

            Catch ex As Exception
                ' As in UpdateNew, an exception after the UPDATE still gives 0 even though the row
                ' may already be changed.
                sqlConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMATransfer_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft delete: the row stays, and only TRA_IsDeleted and TRA_DateModified change. Status is
    ''' not written, but SetStatus reports "Canceled" once IsDeleted is True. Returns rows updated,
    ''' -3 if the row is missing, -4 without a connection string, and 0 after a caught exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If Me.VesselsConnectionString <> "" Then
            Dim ConnectionString As String = Me.VesselsConnectionString
            Dim sqlConnection As New SqlConnection(ConnectionString)
            Dim cmd As New SqlCommand
            Dim reader As SqlDataReader
            ' Only the row's existence is checked, not its stored IsDeleted. Deleting an already
            ' deleted record therefore writes it again and logs another "Delete" entry.
            cmd.CommandText = "SELECT * FROM MATransfers WHERE TRA_ItemStamp=@TRA_ItemStamp"
            cmd.Connection = sqlConnection
            cmd.Parameters.AddWithValue("@TRA_ItemStamp", Me.ItemStamp)
            Try
                sqlConnection.Open()
                reader = cmd.ExecuteReader()
                If reader.Read = True Then
                    reader.Close()
                    cmd = New SqlCommand
                    cmd.CommandText = "UPDATE MATransfers SET TRA_IsDeleted=@TRA_IsDeleted, TRA_DateModified=@TRA_DateModified WHERE TRA_ItemStamp=@TRA_ItemStamp"
                    cmd.Connection = sqlConnection
                    ' Set on the object before the parameter is added, so the row receives True.
                    Me.IsDeleted = True
                    cmd.Parameters.AddWithValue("@TRA_ItemStamp", Me.ItemStamp)
                    cmd.Parameters.AddWithValue("@TRA_IsDeleted", Me.IsDeleted)
                    Me.DateModified = Me.DateModified.AddMilliseconds(-Me.DateModified.Millisecond)
                    cmd.Parameters.AddWithValue("@TRA_DateModified", Me.DateModified)
                    ' Rows affected, 1 when the stamp occurs once; this becomes the return value.
                    Dim i As Integer = cmd.ExecuteNonQuery
                    sqlConnection.Close()
                    ' The export entry uses code "D" and, like UpdateEdit, passes "" for the
                    ' argument where UpdateNew may pass "Transfer".
                    Dim ExportNotExchange As New clsExportLogger("_clsExMATransfer", Me.ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionStringVessel, "", SyncFileName, "")
                    ExportNotExchange.UpdateNewEntry(IsFromExport)
                    ' Here the log entry follows the export entry, the reverse of the order in
                    ' UpdateNew.
                    Dim LogItem As New clsMALogItemItem(Me.ItemStamp, "Transfer", Me.TransferItemNumber, Me.TransferItemName, "Delete", "", "", "", frmZALVINIA.ZALVINIA.DongleNumber, Me.ConnectionStringVessel)
                    LogItem.UpdateNew(False, "")
                    ' Returned only after both the export entry and the log entry have been
                    ' written.
                    Return i
                Else
                    reader.Close()
                    sqlConnection.Close()
                    ' -3 marks a missing row for a delete, distinct from -2 in UpdateEdit.
                    Return -3
                End If

            Catch ex As Exception
                sqlConnection.Close()
                ' The caption names the table rather than the class, unlike the captions in the
                ' other Update methods.
                XtraMessageBox.Show(ex.Message.ToString, "MATransfers_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call; later calls find it True and do nothing more.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only the flag changes. The connections used by this class are opened and closed inside
        ' each method, and PartTransferred and MeGhost are left as they are.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ''' <summary>
    ''' Calls Dispose(True) and then GC.SuppressFinalize. The latter has an effect only if a
    ''' subclass adds a finalizer, since this class declares none.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
