' Holds one row of the Documents table in memory, loads that document's non-deleted versions from
' DocumentsSingle into DocumentsVersionsCollection, and writes the row back as an insert, an edit
' or a soft delete. A typical path starts with a constructor or Load, which fills the fields by
' ItemStamp and then loads the versions. AddNewVersion then asks funNewVersion for the next
' version label built from VersionMatrix, copies the source file under a generated name and adds
' the new version object to the collection, and one of the Update methods saves the header row.
' Each database method opens its own SqlConnection from ConnectionString and catches errors from
' opening and querying, showing them in a message box rather than raising them.
' LatestVersionItemStamp is recomputed from the collection after every version load or add, and
' DisposeMe has to be the last call because it drops the collection.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' IDisposable is implemented, but Dispose only sets a flag; the version objects held in
''' DocumentsVersionsCollection are disposed by DisposeMe, not by Dispose.
''' </summary>
Public Class clsDocument
    Implements IDisposable

#Region "Attributes & Properties"

    ''' <summary>
    ''' GUID string that is the row key: every query filters Documents on it, and AddNewVersion
    ''' stores it as OwnerItemStamp on each version so that procLoadVersions can find them again.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property GenerationDateTime As Date
    ''' <summary>
    ''' Version label of the header row itself; AddNewVersion sets the VersionNumber of the new
    ''' version object, not this one, so this value changes only when the caller sets it and then
    ''' saves.
    ''' </summary>
    Public Property VersionNumber As String
    Public Property VersionDate As Date
    ''' <summary>
    ''' Label template in which one unbroken run of '*' marks where the version counter is written.
    ''' With the default "Ver. **", funValidMatrix finds the run at index 5 with length 2, and
    ''' funNewVersion replaces those two characters with the counter.
    ''' </summary>
    Public Property VersionMatrix As String
    Public Property DocumentName As String
    Public Property DocumentDescription As String
    Public Property DocumentGroup As String
    Public Property DocumentGroupPrefix As String
    Public Property Location As String
    Public Property Incharged As String
    Public Property KeyWords As String
    Public Property ModifiedBy As String
    Public Property ModifiedDateTime As Date
    ''' <summary>
    ''' Only a flag that is stored and reloaded; the PercentGone calculation below uses ExpiryDate
    ''' whether or not this flag is set.
    ''' </summary>
    Public Property IsExpiryDate As Boolean
    Public Property ExpiryDate As Date
    Public Property IsUrgent As Boolean
    Public Property IsDeleted As Boolean
    Public Property ReferenceNumber As String
    ''' <summary>
    ''' No Documents column backs this value: it is derived from DocumentsVersionsCollection by
    ''' FindLastVersionItemStamp and is "" when the collection is empty.
    ''' </summary>
    Public Property LatestVersionItemStamp As String
    Public Property IsActiveInDateRange As Boolean
    Public Property ActiveFromDate As Date
    Public Property ActiveToDate As Date
    ''' <summary>
    ''' Computed only at the moment a row is read, from VersionDate, ExpiryDate and today's date. It
    ''' is neither saved nor recalculated when those properties change later, so it goes stale until
    ''' the next read.
    ''' </summary>
    Public Property PercentGone As Integer

    ''' <summary>
    ''' An empty value makes every database method skip its work: the Update methods return -4, and
    ''' loading leaves the fields as they are.
    ''' </summary>
    Public Property ConnectionString As String

    ' 2023-11-06 : DocumentsVersionsCollection.............
    Public DocumentsVersionsCollection As Generic.SortedList(Of String, clsDocumentSingle) = New Generic.SortedList(Of String, clsDocumentSingle)


#End Region

#Region "NEW INSTANCE"
    ''' <summary>
    ''' Creates a new, unsaved document with a fresh GUID. GenerationDateTime is set to the current
    ''' date and time.
    ''' </summary>
    Public Sub New(nDocumentName As String, nUserName As String, VesselConnectionString As String)

        ' Nothing is written here; the GUID exists only in memory until UpdateNew inserts the row.
        ' This path stamps VersionDate with the current time of day, whereas the other
        ' blank-record paths use Date.Today.
        Me._ItemStamp = System.Guid.NewGuid.ToString
        Me._GenerationDateTime = Date.Now
        Me._VersionNumber = "Ver. 01"
        Me._VersionDate = Date.Now
        ' The default matrix is valid for funValidMatrix, so the first version of a new document
        ' is numbered from counter 1 at the two '*' positions.
        Me._VersionMatrix = "Ver. **"
        Me._DocumentName = nDocumentName
        Me._DocumentDescription = ""
        Me._DocumentGroup = ""
        Me._DocumentGroupPrefix = ""
        Me._Location = ""
        Me._Incharged = ""
        Me._KeyWords = ""
        ' Only this constructor records a user; the ItemStamp constructor and Load leave
        ' ModifiedBy empty when they build a blank record.
        Me._ModifiedBy = nUserName
        Me._ModifiedDateTime = Date.Now
        Me._IsExpiryDate = False
        Me._ExpiryDate = Date.Today
        Me._IsUrgent = False
        Me._IsDeleted = False
        Me._ReferenceNumber = ""
        Me._LatestVersionItemStamp = ""
        Me._IsActiveInDateRange = False
        Me._ActiveFromDate = Date.Today
        Me._ActiveToDate = Date.Today
        Me._PercentGone = 0

        ' Kept for later calls, and passed on to each clsDocumentSingle created by AddNewVersion
        ' and procLoadVersions.
        Me._ConnectionString = VesselConnectionString

        ' 2023-11-06 : DocumentsVersionsCollection.............
        Me.DocumentsVersionsCollection.Clear()

    End Sub

    ''' <summary>
    ''' Reads the Documents row with this ItemStamp and then, unless IsFromExport is True, its
    ''' versions. There are three outcomes: a row is found, no row exists (defaults, but the
    ''' requested stamp is kept), or the stamp is empty (a brand-new GUID).
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)

        ' An empty stamp takes the Else branch at the bottom: a new GUID and defaults, with no
        ' database read and no version load.
        If ItemStamp <> "" Then
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = VesselConnectionString

            ' With an empty connection string only ItemStamp and ConnectionString are set; every
            ' other property keeps its type default (Nothing for strings, Date.MinValue, False,
            ' 0), and procLoadVersions below returns at once for the same reason.
            If Me.ConnectionString <> "" Then
                ' Read from Database
                '----------------------------------------------------------------' ;Read from Table
                Dim StringConnection As String = Me._ConnectionString
                Dim sqlConn As New SqlConnection(StringConnection)
                Dim sqlSTR As String
                Dim sqlCmd As SqlCommand
                Dim sqlRd As SqlDataReader

                ' Parameterised on the key; only the first returned row is read, so the stamp is
                ' expected to be unique in Documents.
                sqlSTR = "SELECT * FROM Documents WHERE ItemStamp = @ItemStamp"
                sqlCmd = New SqlCommand(sqlSTR, sqlConn)
                sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)

                Try
                    sqlConn.Open()
                    sqlRd = sqlCmd.ExecuteReader
                    If sqlRd.Read Then
                        ' Every column is tested for DBNull before it is assigned, because
                        ' assigning DBNull.Value to a String, Date or Boolean field would throw.
                        ' The non-null Object values are converted implicitly to the field's type.
                        If sqlRd.Item("GenerationDateTime") Is System.DBNull.Value Then
                            Me._GenerationDateTime = Date.Now
                        Else
                            Me._GenerationDateTime = sqlRd.Item("GenerationDateTime")
                        End If

                        If sqlRd.Item("VersionNumber") Is System.DBNull.Value Then
                            Me._VersionNumber = "Ver. 01"
                        Else
                            Me._VersionNumber = sqlRd.Item("VersionNumber").ToString
                        End If


                        If sqlRd.Item("VersionDate") Is System.DBNull.Value Then
                            Me._VersionDate = Date.Today
                        Else
                            Me._VersionDate = sqlRd.Item("VersionDate")
                        End If

                        If sqlRd.Item("VersionMatrix") Is System.DBNull.Value Then
                            Me._VersionMatrix = "Ver. **"
                        Else
                            Me._VersionMatrix = sqlRd.Item("VersionMatrix").ToString
                        End If

                        If sqlRd.Item("DocumentName") Is System.DBNull.Value Then
                            Me._DocumentName = ""
                        Else
                            Me._DocumentName = sqlRd.Item("DocumentName").ToString
                        End If

                        If sqlRd.Item("DocumentDescription") Is System.DBNull.Value Then
                            Me._DocumentDescription = ""
                        Else
                            Me._DocumentDescription = sqlRd.Item("DocumentDescription").ToString
                        End If

                        If sqlRd.Item("DocumentGroup") Is System.DBNull.Value Then
                            Me._DocumentGroup = ""
                        Else
                            Me._DocumentGroup = sqlRd.Item("DocumentGroup").ToString
                        End If

                        If sqlRd.Item("DocumentGroupPrefix") Is System.DBNull.Value Then
                            Me._DocumentGroupPrefix = ""
                        Else
                            Me._DocumentGroupPrefix = sqlRd.Item("DocumentGroupPrefix").ToString
                        End If

                        If sqlRd.Item("Location") Is System.DBNull.Value Then
                            Me._Location = ""
                        Else
                            Me._Location = sqlRd.Item("Location").ToString
                        End If

                        If sqlRd.Item("Incharged") Is System.DBNull.Value Then
                            Me._Incharged = ""
                        Else
                            Me._Incharged = sqlRd.Item("Incharged").ToString
                        End If

                        If sqlRd.Item("KeyWords") Is System.DBNull.Value Then
                            Me._KeyWords = ""
                        Else
                            Me._KeyWords = sqlRd.Item("KeyWords").ToString
                        End If

                        If sqlRd.Item("ModifiedBy") Is System.DBNull.Value Then
                            Me._ModifiedBy = ""
                        Else
                            Me._ModifiedBy = sqlRd.Item("ModifiedBy").ToString
                        End If

                        If sqlRd.Item("ModifiedDateTime") Is System.DBNull.Value Then
                            Me._ModifiedDateTime = Date.Now
                        Else
                            Me._ModifiedDateTime = sqlRd.Item("ModifiedDateTime")
                        End If

                        If sqlRd.Item("IsExpiryDate") Is System.DBNull.Value Then
                            Me._IsExpiryDate = False
                        Else
                            Me._IsExpiryDate = sqlRd.Item("IsExpiryDate")
                        End If

                        ' A null ExpiryDate falls back to Date.Now, which carries a time of day,
                        ' while the not-found and blank branches use Date.Today; a day-based
                        ' DateDiff ignores the difference.
                        If sqlRd.Item("ExpiryDate") Is System.DBNull.Value Then
                            Me._ExpiryDate = Date.Now
                        Else
                            Me._ExpiryDate = sqlRd.Item("ExpiryDate")
                        End If

                        If sqlRd.Item("IsUrgent") Is System.DBNull.Value Then
                            Me._IsUrgent = False
                        Else
                            Me._IsUrgent = sqlRd.Item("IsUrgent")
                        End If

                        If sqlRd.Item("IsDeleted") Is System.DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = sqlRd.Item("IsDeleted")
                        End If

                        If sqlRd.Item("ReferenceNumber") Is System.DBNull.Value Then
                            Me._ReferenceNumber = ""
                        Else
                            Me._ReferenceNumber = sqlRd.Item("ReferenceNumber").ToString
                        End If

                        If sqlRd.Item("IsActiveInDateRange") Is System.DBNull.Value Then
                            Me._IsActiveInDateRange = False
                        Else
                            Me._IsActiveInDateRange = sqlRd.Item("IsActiveInDateRange")
                        End If

                        If sqlRd.Item("ActiveFromDate") Is System.DBNull.Value Then
                            Me._ActiveFromDate = Date.Today
                        Else
                            Me._ActiveFromDate = sqlRd.Item("ActiveFromDate")
                        End If

                        If sqlRd.Item("ActiveToDate") Is System.DBNull.Value Then
                            Me._ActiveToDate = Date.Today
                        Else
                            Me._ActiveToDate = sqlRd.Item("ActiveToDate")
                        End If


                        ' Share of the span from VersionDate to ExpiryDate that has passed by
                        ' today, counted in days. Example: expiry 200 days after the version date
                        ' and today 50 days after it gives 50 / 200 * 100 = 25. A date past expiry
                        ' gives more than 100, a date before the version date gives a negative
                        ' value, and CInt rounds half to even. A zero-day span goes to the Else
                        ' branch and reports 100, because the Double quotient would be infinite or
                        ' NaN and CInt would throw on it.
                        If DateDiff(DateInterval.Day, Me._VersionDate, Me._ExpiryDate) <> 0 Then
                            Me._PercentGone = CInt((DateDiff(DateInterval.Day, Me._VersionDate, Date.Today) / DateDiff(DateInterval.Day, Me._VersionDate, Me._ExpiryDate)) * 100)
                        Else
                            Me._PercentGone = 100
                        End If
                    Else
                        ' nothing to show
                        Me._GenerationDateTime = Date.Now
                        ' No row matches: every field is reset, but ItemStamp keeps the requested
                        ' value, so a later UpdateNew inserts the row under that same stamp.
                        Me._VersionNumber = "Ver. 01"
                        Me._VersionDate = Date.Today
                        Me._VersionMatrix = "Ver. **"
                        Me._DocumentName = ""
                        Me._DocumentDescription = ""
                        Me._DocumentGroup = ""
                        Me._DocumentGroupPrefix = ""
                        Me._Location = ""
                        Me._Incharged = ""
                        Me._KeyWords = ""
                        Me._ModifiedBy = ""
                        Me._ModifiedDateTime = Date.Now
                        Me._IsExpiryDate = False
                        Me._ExpiryDate = Date.Today
                        Me._IsUrgent = False
                        Me._IsDeleted = False
                        Me._ReferenceNumber = ""
                        Me._LatestVersionItemStamp = ""
                        Me._IsActiveInDateRange = False
                        Me._ActiveFromDate = Date.Today
                        Me._ActiveToDate = Date.Today
                        Me._PercentGone = 0

                        Me._ConnectionString = VesselConnectionString
                    End If
                    ' The reader is closed before the connection. If an exception skips these
                    ' lines, the Finally still disposes the connection, which also closes it.
                    sqlRd.Close()
                    sqlConn.Close()

                Catch ex As Exception
                    ' The constructor does not rethrow. Fields read before the failure keep their
                    ' values, the rest stay at type defaults, and the version load below still
                    ' runs.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConn.Dispose()
                End Try
            End If

            ' When IsFromExport is True the collection stays empty and LatestVersionItemStamp
            ' keeps its default. As a result funNewVersion and FindLastVersionItemStamp behave as
            ' if the document had no versions until Load is called.
            If IsFromExport = False Then
                'Sub Load Versions Document
                Call procLoadVersions()
            End If

        Else
            ' Blank record with a new GUID, as in the first constructor, but with an empty
            ' ModifiedBy and VersionDate set to today at midnight.
            Me._ItemStamp = System.Guid.NewGuid.ToString
            Me._GenerationDateTime = Date.Now
            Me._VersionNumber = "Ver. 01"
            Me._VersionDate = Date.Today
            Me._VersionMatrix = "Ver. **"
            Me._DocumentName = ""
            Me._DocumentDescription = ""
            Me._DocumentGroup = ""
            Me._DocumentGroupPrefix = ""
            Me._Location = ""
            Me._Incharged = ""
            Me._KeyWords = ""
            Me._ModifiedBy = ""
            Me._ModifiedDateTime = Date.Now
            Me._IsExpiryDate = False
            Me._ExpiryDate = Date.Today
            Me._IsUrgent = False
            Me._IsDeleted = False
            Me._ReferenceNumber = ""
            Me._LatestVersionItemStamp = ""
            Me._IsActiveInDateRange = False
            Me._ActiveFromDate = Date.Today
            Me._ActiveToDate = Date.Today
            Me._PercentGone = 0

            Me._ConnectionString = VesselConnectionString

        End If

    End Sub

#End Region

#Region "MEMORY DISPOSAL"

    ''' <summary>
    ''' Disposes every version object, then sets the collection to Nothing and calls Dispose. After
    ''' this call AddNewVersion, funNewVersion, FindLastVersionItemStamp, procLoadVersions and the
    ''' cascade in UpdateDelete would all hit a null collection, so no method that touches versions
    ''' may run afterwards.
    ''' </summary>
    Public Sub DisposeMe()

        ' Each entry is reached through ElementAt on the SortedList, from the highest index down
        ' to 0. Entries are disposed but not removed; the whole list is dropped on the next line.
        For j = Me.DocumentsVersionsCollection.Count - 1 To 0 Step -1
            Me.DocumentsVersionsCollection.ElementAt(j).Value.Dispose()
        Next

        Me.DocumentsVersionsCollection = Nothing

        Me.Dispose()

    End Sub


#End Region

#Region "NEW VERSION"
    ''' <summary>
    ''' Creates the next version from a source file. CopyResult is 1 when the file was copied and
    ''' the version added, 0 when the copy failed and nothing changed, and -1 on any other
    ''' exception. In the 1 and -1 cases VersionItemStamp carries the new version's stamp. This
    ''' method writes nothing to the database; it only copies the file and adds the object to the
    ''' in-memory collection.
    ''' </summary>
    Public Function AddNewVersion(nAddedBy As String, nVersionDate As Date, nDocDescription As String, nDocPath As String,
                                  nBaseDocFilePath As String, nIsExpiryDate As Boolean, nExpiryDate As Date) As modCom.structAddNewVersionResult

        Dim nDocSingle As clsDocumentSingle
        Dim retVer As modCom.structNewVersionResult

        ' The version object is created before the Try so that the outer Catch can still return
        ' its ItemStamp.
        nDocSingle = New clsDocumentSingle(Me._ConnectionString)
        Dim retAddNewVersionResult As modCom.structAddNewVersionResult

        Try
            ' copy the Document file and add new entry into DATABASE
            Dim DocFileInfo As IO.FileInfo = New IO.FileInfo(nBaseDocFilePath)


            With nDocSingle
                .AddedBy = nAddedBy
                .OwnerItemStamp = Me._ItemStamp
                ' Called before the new object is added, so the counter is derived only from the
                ' versions that already exist. It can also reset Me._VersionMatrix to "Ver. **"
                ' when the stored matrix is invalid.
                retVer = Me.funNewVersion()
                .VersionDate = nVersionDate
                .VersionNumber = retVer.NewVersionNumber
                .VersionCount = retVer.NewVersionCount
                .DocumentPath = nDocPath
                ' The name comes from the group prefix, the new counter, a fresh GUID and the
                ' source file's extension; see GenerateFileName for an example.
                .DocumentFile = GenerateFileName(nBaseDocFilePath, Me._DocumentGroupPrefix, retVer.NewVersionCount)
                ' Joined with a literal "\", so nDocPath is expected without a trailing separator.
                .DocumentFilePath = .DocumentPath & "\" & .DocumentFile
                .DocumentDescription = nDocDescription
                .IsExpiryDate = nIsExpiryDate
                .ExpiryDate = nExpiryDate
                Try
                    ' FileInfo.CopyTo without overwrite throws if the target already exists, which
                    ' the GUID in the name makes unlikely. On any copy failure the method returns
                    ' 0 with an empty stamp before the object is added, so the collection and
                    ' LatestVersionItemStamp stay unchanged.
                    DocFileInfo.CopyTo(.DocumentFilePath)
                Catch ex As Exception
                    retAddNewVersionResult.CopyResult = 0
                    retAddNewVersionResult.VersionItemStamp = ""
                    Return retAddNewVersionResult
                End Try
                retAddNewVersionResult.CopyResult = 1
                retAddNewVersionResult.VersionItemStamp = nDocSingle.ItemStamp

                ' SortedList.Add throws ArgumentException on a duplicate key. That exception
                ' reaches the outer Catch and gives -1 even though the file has already been
                ' copied.
                Me.DocumentsVersionsCollection.Add(nDocSingle.ItemStamp, nDocSingle)

            End With

            ' Recomputed after the add, so the new version becomes the latest whenever its
            ' VersionCount compares greater than the others.
            Me._LatestVersionItemStamp = Me.FindLastVersionItemStamp()

            Return retAddNewVersionResult

        Catch ex As Exception
            ' The stamp is that of the in-memory object, which may or may not have been added to
            ' the collection, depending on where the exception arose.
            retAddNewVersionResult.CopyResult = -1
            retAddNewVersionResult.VersionItemStamp = nDocSingle.ItemStamp
            Return retAddNewVersionResult
        End Try

    End Function

    ''' <summary>
    ''' Brings FileName into DocumentsPath. A file already in that folder is used as it is; any
    ''' other file is copied in under a generated name. CopyResult reports whether the target file
    ''' is in place.
    ''' </summary>
    Public Function EncloseFile(FileName As String, DocumentsPath As String, VersionCount As String) As modCom.structEncloseFileResult

        Dim retEncloseFileResult As modCom.structEncloseFileResult


        Dim xDocFileInfo As New IO.FileInfo(FileName)
        ' DirectoryName carries no trailing separator, so one is appended. The equality test below
        ' is a plain string comparison, so it matches only when DocumentsPath ends with "\" and
        ' agrees in case and spelling; any other form counts as a different folder and leads to a
        ' copy.
        Dim xPath As String = xDocFileInfo.DirectoryName & "\"

        If xPath = DocumentsPath Then

            ' Same folder: no copy is made, the existing file name is kept, and success is
            ' reported.
            retEncloseFileResult.EncloseFileName = xDocFileInfo.Name
            retEncloseFileResult.EncloseFilePath = DocumentsPath & "\" & retEncloseFileResult.EncloseFileName
            retEncloseFileResult.EnclosePath = DocumentsPath

            retEncloseFileResult.CopyResult = True

            Return retEncloseFileResult

        ElseIf xPath <> DocumentsPath Then

            ' copy the Document file and add new entry into DATABASE
            retEncloseFileResult.EncloseFileName = Me.GenerateFileName(FileName, Me._DocumentGroupPrefix, VersionCount)
            ' VersionCount is used only as the middle part of the generated name; it is not
            ' checked against the collection here.
            retEncloseFileResult.EncloseFilePath = DocumentsPath & "\" & retEncloseFileResult.EncloseFileName
            retEncloseFileResult.EnclosePath = DocumentsPath

            Try
                ' On failure the name and path fields stay filled although no file exists there,
                ' so callers must check CopyResult before using them.
                xDocFileInfo.CopyTo(retEncloseFileResult.EncloseFilePath)
            Catch ex As Exception
                retEncloseFileResult.CopyResult = False
                Return retEncloseFileResult
            End Try

            retEncloseFileResult.CopyResult = True
            Return retEncloseFileResult

        End If

    End Function

#End Region

#Region "LOAD"
    ''' <summary>
    ''' Refills an existing instance by ItemStamp with the same column mapping as the ItemStamp
    ''' constructor, and then always reloads the versions. When a column is added, both readers must
    ''' be changed together.
    ''' </summary>
    Public Sub Load(ItemStamp As String, VesselConnectionString As String)

        If ItemStamp <> "" Then
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = VesselConnectionString

            ' With an empty connection string the fields keep whatever they held before, not
            ' defaults, and procLoadVersions returns without touching the collection.
            If Me.ConnectionString <> "" Then
                ' Read from Database
                '----------------------------------------------------------------' ;Read from Table
                Dim StringConnection As String = Me._ConnectionString
                Dim sqlConn As New SqlConnection(StringConnection)
                Dim sqlSTR As String
                Dim sqlCmd As SqlCommand
                Dim sqlRd As SqlDataReader

                sqlSTR = "SELECT * FROM Documents WHERE ItemStamp = @ItemStamp"
                sqlCmd = New SqlCommand(sqlSTR, sqlConn)
                sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)

                Try
                    sqlConn.Open()
                    sqlRd = sqlCmd.ExecuteReader
                    If sqlRd.Read Then
                        ' Same DBNull fallbacks as the constructor, value for value.
                        If sqlRd.Item("GenerationDateTime") Is System.DBNull.Value Then
                            Me._GenerationDateTime = Date.Now
                        Else
                            Me._GenerationDateTime = sqlRd.Item("GenerationDateTime")
                        End If

                        If sqlRd.Item("VersionNumber") Is System.DBNull.Value Then
                            Me._VersionNumber = "Ver. 01"
                        Else
                            Me._VersionNumber = sqlRd.Item("VersionNumber").ToString
                        End If


                        If sqlRd.Item("VersionDate") Is System.DBNull.Value Then
                            Me._VersionDate = Date.Today
                        Else
                            Me._VersionDate = sqlRd.Item("VersionDate")
                        End If

                        If sqlRd.Item("VersionMatrix") Is System.DBNull.Value Then
                            Me._VersionMatrix = "Ver. **"
                        Else
                            Me._VersionMatrix = sqlRd.Item("VersionMatrix").ToString
                        End If

                        If sqlRd.Item("DocumentName") Is System.DBNull.Value Then
                            Me._DocumentName = ""
                        Else
                            Me._DocumentName = sqlRd.Item("DocumentName").ToString
                        End If

                        If sqlRd.Item("DocumentDescription") Is System.DBNull.Value Then
                            Me._DocumentDescription = ""
                        Else
                            Me._DocumentDescription = sqlRd.Item("DocumentDescription").ToString
                        End If

                        If sqlRd.Item("DocumentGroup") Is System.DBNull.Value Then
                            Me._DocumentGroup = ""
                        Else
                            Me._DocumentGroup = sqlRd.Item("DocumentGroup").ToString
                        End If

                        If sqlRd.Item("DocumentGroupPrefix") Is System.DBNull.Value Then
                            Me._DocumentGroupPrefix = ""
                        Else
                            Me._DocumentGroupPrefix = sqlRd.Item("DocumentGroupPrefix").ToString
                        End If

                        If sqlRd.Item("Location") Is System.DBNull.Value Then
                            Me._Location = ""
                        Else
                            Me._Location = sqlRd.Item("Location").ToString
                        End If

                        If sqlRd.Item("Incharged") Is System.DBNull.Value Then
                            Me._Incharged = ""
                        Else
                            Me._Incharged = sqlRd.Item("Incharged").ToString
                        End If

                        If sqlRd.Item("KeyWords") Is System.DBNull.Value Then
                            Me._KeyWords = ""
                        Else
                            Me._KeyWords = sqlRd.Item("KeyWords").ToString
                        End If

                        If sqlRd.Item("ModifiedBy") Is System.DBNull.Value Then
                            Me._ModifiedBy = ""
                        Else
                            Me._ModifiedBy = sqlRd.Item("ModifiedBy").ToString
                        End If

                        If sqlRd.Item("ModifiedDateTime") Is System.DBNull.Value Then
                            Me._ModifiedDateTime = Date.Now
                        Else
                            Me._ModifiedDateTime = sqlRd.Item("ModifiedDateTime")
                        End If

                        If sqlRd.Item("IsExpiryDate") Is System.DBNull.Value Then
                            Me._IsExpiryDate = False
                        Else
                            Me._IsExpiryDate = sqlRd.Item("IsExpiryDate")
                        End If

                        If sqlRd.Item("ExpiryDate") Is System.DBNull.Value Then
                            Me._ExpiryDate = Date.Now
                        Else
                            Me._ExpiryDate = sqlRd.Item("ExpiryDate")
                        End If

                        If sqlRd.Item("IsUrgent") Is System.DBNull.Value Then
                            Me._IsUrgent = False
                        Else
                            Me._IsUrgent = sqlRd.Item("IsUrgent")
                        End If

                        If sqlRd.Item("IsDeleted") Is System.DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = sqlRd.Item("IsDeleted")
                        End If

                        If sqlRd.Item("ReferenceNumber") Is System.DBNull.Value Then
                            Me._ReferenceNumber = ""
                        Else
                            Me._ReferenceNumber = sqlRd.Item("ReferenceNumber").ToString
                        End If

                        If sqlRd.Item("IsActiveInDateRange") Is System.DBNull.Value Then
                            Me._IsActiveInDateRange = False
                        Else
                            Me._IsActiveInDateRange = sqlRd.Item("IsActiveInDateRange")
                        End If

                        If sqlRd.Item("ActiveFromDate") Is System.DBNull.Value Then
                            Me._ActiveFromDate = Date.Today
                        Else
                            Me._ActiveFromDate = sqlRd.Item("ActiveFromDate")
                        End If

                        If sqlRd.Item("ActiveToDate") Is System.DBNull.Value Then
                            Me._ActiveToDate = Date.Today
                        Else
                            Me._ActiveToDate = sqlRd.Item("ActiveToDate")
                        End If


                        ' Same PercentGone calculation as the constructor; for example, 30 days
                        ' elapsed of a 60-day span gives 50.
                        If DateDiff(DateInterval.Day, Me._VersionDate, Me._ExpiryDate) <> 0 Then
                            Me._PercentGone = CInt((DateDiff(DateInterval.Day, Me._VersionDate, Date.Today) / DateDiff(DateInterval.Day, Me._VersionDate, Me._ExpiryDate)) * 100)
                        Else
                            Me._PercentGone = 100
                        End If
                    Else
                        ' nothing to show
                        Me._GenerationDateTime = Date.Now
                        Me._VersionNumber = "Ver. 01"
                        Me._VersionDate = Date.Today
                        Me._VersionMatrix = "Ver. **"
                        Me._DocumentName = ""
                        Me._DocumentDescription = ""
                        Me._DocumentGroup = ""
                        Me._DocumentGroupPrefix = ""
                        Me._Location = ""
                        Me._Incharged = ""
                        Me._KeyWords = ""
                        Me._ModifiedBy = ""
                        Me._ModifiedDateTime = Date.Now
                        Me._IsExpiryDate = False
                        Me._ExpiryDate = Date.Today
                        Me._IsUrgent = False
                        Me._IsDeleted = False
                        Me._ReferenceNumber = ""
                        ' Cleared here, and procLoadVersions then recomputes it from whatever
                        ' versions it finds.
                        Me._LatestVersionItemStamp = ""
                        Me._IsActiveInDateRange = False
                        Me._ActiveFromDate = Date.Today
                        Me._ActiveToDate = Date.Today
                        Me._PercentGone = 0

                        Me._ConnectionString = VesselConnectionString
                    End If
                    sqlRd.Close()
                    sqlConn.Close()

                Catch ex As Exception
                    ' As in the constructor, the error is only shown; the version reload that
                    ' follows still runs.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConn.Dispose()
                End Try
            End If

            'Sub Load Versions Document
            Call procLoadVersions()

        Else
            ' An empty stamp gives a fresh GUID and default fields, but the collection is neither
            ' cleared nor reloaded, so versions of a previously loaded document can remain in it.
            Me._ItemStamp = System.Guid.NewGuid.ToString
            Me._GenerationDateTime = Date.Now
            Me._VersionNumber = "Ver. 01"
            Me._VersionDate = Date.Today
            Me._VersionMatrix = "Ver. **"
            Me._DocumentName = ""
            Me._DocumentDescription = ""
            Me._DocumentGroup = ""
            Me._DocumentGroupPrefix = ""
            Me._Location = ""
            Me._Incharged = ""
            Me._KeyWords = ""
            Me._ModifiedBy = ""
            Me._ModifiedDateTime = Date.Now
            Me._IsExpiryDate = False
            Me._ExpiryDate = Date.Today
            Me._IsUrgent = False
            Me._IsDeleted = False
            Me._ReferenceNumber = ""
            Me._LatestVersionItemStamp = ""
            Me._IsActiveInDateRange = False
            Me._ActiveFromDate = Date.Today
            Me._ActiveToDate = Date.Today
            Me._PercentGone = 0

            Me._ConnectionString = VesselConnectionString

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds DocumentsVersionsCollection from DocumentsSingle rows owned by this ItemStamp, one
    ''' clsDocumentSingle per row keyed by its ItemStamp, and then refreshes LatestVersionItemStamp.
    ''' </summary>
    Private Sub procLoadVersions()

        ' 2023-11-06 : DocumentsVersionsCollection.............
        If Me._ConnectionString <> "" Then
            Dim StringConnection As String = Me._ConnectionString
            Dim sqlConn As New SqlConnection(StringConnection)
            Dim sqlSTR As String
            Dim sqlCmd As SqlCommand
            Dim sqlRd As SqlDataReader

            ' 2023-11-06 : DocumentsVersionsCollection.............
            sqlSTR = "SELECT * FROM DocumentsSingle WHERE OwnerItemStamp=@ItemStamp AND IsDeleted = 'False' ORDER BY VersionNumber DESC"

            ' SQL Server converts the string 'False' to 0 when it compares it with a bit column,
            ' so only rows not flagged as deleted are returned. The ORDER BY does not carry into
            ' the collection, because the SortedList orders its entries by the ItemStamp key.
            sqlCmd = New SqlCommand(sqlSTR, sqlConn)
            sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)

            Try
                sqlConn.Open()
                sqlRd = sqlCmd.ExecuteReader
                ' The first Read happens before Clear, but Clear runs whether or not a row came
                ' back, so zero rows leave an empty collection.
                Dim Tmp As Boolean = sqlRd.Read
                Me.DocumentsVersionsCollection.Clear()
                If Tmp Then
                    ' A duplicate ItemStamp makes Add throw. The Catch then shows the message, and
                    ' the collection keeps the entries added up to that point.
                    Me.DocumentsVersionsCollection.Add(sqlRd.Item("ItemStamp").ToString, New clsDocumentSingle(sqlRd.Item("ItemStamp").ToString, Me._ConnectionString, False))
                    Do While sqlRd.Read
                        Me.DocumentsVersionsCollection.Add(sqlRd.Item("ItemStamp").ToString, New clsDocumentSingle(sqlRd.Item("ItemStamp").ToString, Me._ConnectionString, False))
                    Loop
                    sqlRd.Close()
                    sqlConn.Close()
                Else
                    sqlRd.Close()
                    sqlConn.Close()
                End If
                ' Runs for the zero-row case as well, where it yields "".
                Me._LatestVersionItemStamp = Me.FindLastVersionItemStamp()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConn.Dispose()
            End Try
        End If

    End Sub

#End Region

#Region "UPDATE NEW"
    ''' <summary>
    ''' Inserts the row only when no Documents row has this ItemStamp. It returns the number of rows
    ''' affected by the INSERT, -1 if the row already exists, -4 without a connection string, and
    ''' the Integer default 0 when an exception was caught and shown.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If Me.ConnectionString <> "" Then

            Dim StringConnection As String = Me.ConnectionString
            Dim sqlConn As New SqlConnection(StringConnection)
            Dim sqlSTR As String
            Dim sqlCmd As SqlCommand
            Dim sqlRd As SqlDataReader

            sqlSTR = "SELECT * FROM Documents WHERE ItemStamp=@ItemStamp"

            sqlCmd = New SqlCommand(sqlSTR, sqlConn)
            sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)

            Try
                Dim RowEffected As Integer

                sqlConn.Open()
                sqlRd = sqlCmd.ExecuteReader
                Dim Tmp As Boolean = sqlRd.Read
                If Not Tmp Then
                    ' The reader must be closed before another command runs on the same
                    ' SqlConnection, which allows only one open reader unless multiple active
                    ' result sets are enabled.
                    sqlRd.Close()

                    ' The INSERT has no column list, so its 22 values must match the Documents
                    ' columns in count and order; a column added to or reordered in the table
                    ' changes what this statement writes or makes it fail. LatestVersionItemStamp
                    ' and PercentGone are not stored.
                    sqlSTR = "INSERT INTO Documents VALUES (@ItemStamp, @GenerationDateTime, @VersionNumber, @VersionDate, @VersionMatrix, @DocumentName, @DocumentDescription, @DocumentGroup, @DocumentGroupPrefix, @Location, @Incharged, @KeyWords, @ModifiedBy, @ModifiedDateTime, @IsExpiryDate, @ExpiryDate, @IsUrgent, @IsDeleted, @ReferenceNumber, @IsActiveInDateRange, @ActiveFromDate, @ActiveToDate)"
                    sqlCmd = New SqlCommand(sqlSTR, sqlConn)

                    sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    sqlCmd.Parameters.AddWithValue("@GenerationDateTime", Me._GenerationDateTime)
                    sqlCmd.Parameters.AddWithValue("@VersionNumber", Me._VersionNumber)
                    sqlCmd.Parameters.AddWithValue("@VersionDate", Me._VersionDate)
                    sqlCmd.Parameters.AddWithValue("@VersionMatrix", Me._VersionMatrix)
                    sqlCmd.Parameters.AddWithValue("@DocumentName", Me._DocumentName)
                    sqlCmd.Parameters.AddWithValue("@DocumentDescription", Me._DocumentDescription)
                    sqlCmd.Parameters.AddWithValue("@DocumentGroup", Me._DocumentGroup)
                    sqlCmd.Parameters.AddWithValue("@DocumentGroupPrefix", Me._DocumentGroupPrefix)
                    sqlCmd.Parameters.AddWithValue("@Location", Me._Location)
                    sqlCmd.Parameters.AddWithValue("@Incharged", Me._Incharged)
                    sqlCmd.Parameters.AddWithValue("@KeyWords", Me._KeyWords)
                    sqlCmd.Parameters.AddWithValue("@ModifiedBy", Me._ModifiedBy)
                    sqlCmd.Parameters.AddWithValue("@ModifiedDateTime", Me._ModifiedDateTime)
                    sqlCmd.Parameters.AddWithValue("@IsExpiryDate", Me._IsExpiryDate)
                    sqlCmd.Parameters.AddWithValue("@ExpiryDate", Me._ExpiryDate)
                    sqlCmd.Parameters.AddWithValue("@IsUrgent", Me._IsUrgent)
                    sqlCmd.Parameters.AddWithValue("@IsDeleted", Me._IsDeleted)
                    sqlCmd.Parameters.AddWithValue("@ReferenceNumber", Me._ReferenceNumber)
                    sqlCmd.Parameters.AddWithValue("@IsActiveInDateRange", Me._IsActiveInDateRange)
                    sqlCmd.Parameters.AddWithValue("@ActiveFromDate", Me._ActiveFromDate)
                    sqlCmd.Parameters.AddWithValue("@ActiveToDate", Me._ActiveToDate)

                    RowEffected = sqlCmd.ExecuteNonQuery()
                    ' The log entry is created only after the insert has run, with action code
                    ' "N"; IsFromExport and SyncFileName are passed through to the logger
                    ' unchanged.
                    sqlConn.Close()

                    ' insert entry to ExportLogger
                    Dim clsEx As New clsExportLogger("_clsExDocument", Me._ItemStamp, "N", My.Forms.frmZALVINIA.ZALVINIA.DBSystem,
                                                     Me.ConnectionString, "", SyncFileName, "")
                    clsEx.UpdateNewEntry(IsFromExport)

                    Return RowEffected
                Else
                    sqlRd.Close()
                    sqlConn.Close()
                    ' The existing row is left untouched; UpdateEdit is the path for changing it.
                    Return -1       ' Row have existed
                End If
            Catch ex As Exception
                ' No value is returned after the message, so the function yields 0.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConn.Dispose()
            End Try
        Else
            Return -4           ' CONNECTION STRING is not defined !
        End If

    End Function
#End Region

#Region "UPDATE EDIT"
    ''' <summary>
    ''' Overwrites the existing row with every field except IsDeleted and records an export-log
    ''' entry with action code "E". It returns the rows affected, -2 if the row is missing, -4
    ''' without a connection string, and 0 after a caught exception.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If Me.ConnectionString <> "" Then

            Dim StringConnection As String = Me.ConnectionString
            Dim sqlConn As New SqlConnection(StringConnection)
            Dim sqlSTR As String
            Dim sqlCmd As SqlCommand
            Dim sqlRd As SqlDataReader

            sqlSTR = "SELECT * FROM Documents WHERE ItemStamp = @ItemStamp"

            sqlCmd = New SqlCommand(sqlSTR, sqlConn)
            sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)

            Try
                Dim RowEffected As Integer

                sqlConn.Open()
                sqlRd = sqlCmd.ExecuteReader
                Dim Tmp As Boolean = sqlRd.Read
                ' Requires the row to exist already; a document that has never been saved must go
                ' through UpdateNew first.
                If Tmp Then
                    sqlRd.Close()

                    ' IsDeleted is not in the SET list, so an edit never changes the deletion
                    ' state; only UpdateDelete sets it. ItemStamp is set to its own value, which
                    ' leaves the key unchanged.
                    sqlSTR = "UPDATE Documents SET ItemStamp=@ItemStamp, GenerationDateTime=@GenerationDateTime, " &
                             "VersionNumber=@VersionNumber, VersionDate=@VersionDate, VersionMatrix=@VersionMatrix, " &
                             "DocumentName=@DocumentName, DocumentDescription=@DocumentDescription, " &
                             "DocumentGroup=@DocumentGroup, DocumentGroupPrefix=@DocumentGroupPrefix, " &
                             "Location=@Location, Incharged=@Incharged, KeyWords=@KeyWords, " &
                             "ModifiedBy=@ModifiedBy, ModifiedDateTime=@ModifiedDateTime, " &
                             "IsExpiryDate=@IsExpiryDate, ExpiryDate=@ExpiryDate, IsUrgent=@IsUrgent, " &
                             "ReferenceNumber=@ReferenceNumber, " &
                             "IsActiveInDateRange=@IsActiveInDateRange, ActiveFromDate=@ActiveFromDate, ActiveToDate=@ActiveToDate " &
                             "WHERE ItemStamp=@ItemStamp"


                    sqlCmd = New SqlCommand(sqlSTR, sqlConn)
                    sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    sqlCmd.Parameters.AddWithValue("@GenerationDateTime", Me._GenerationDateTime)
                    sqlCmd.Parameters.AddWithValue("@VersionNumber", Me._VersionNumber)
                    sqlCmd.Parameters.AddWithValue("@VersionDate", Me._VersionDate)
                    sqlCmd.Parameters.AddWithValue("@VersionMatrix", Me._VersionMatrix)
                    sqlCmd.Parameters.AddWithValue("@DocumentName", Me._DocumentName)
                    sqlCmd.Parameters.AddWithValue("@DocumentDescription", Me._DocumentDescription)
                    sqlCmd.Parameters.AddWithValue("@DocumentGroup", Me._DocumentGroup)
                    sqlCmd.Parameters.AddWithValue("@DocumentGroupPrefix", Me._DocumentGroupPrefix)
                    sqlCmd.Parameters.AddWithValue("@Location", Me._Location)
                    sqlCmd.Parameters.AddWithValue("@Incharged", Me._Incharged)
                    sqlCmd.Parameters.AddWithValue("@KeyWords", Me._KeyWords)
                    sqlCmd.Parameters.AddWithValue("@ModifiedBy", Me._ModifiedBy)
                    sqlCmd.Parameters.AddWithValue("@ModifiedDateTime", Me._ModifiedDateTime)
                    sqlCmd.Parameters.AddWithValue("@IsExpiryDate", Me._IsExpiryDate)
                    sqlCmd.Parameters.AddWithValue("@ExpiryDate", Me._ExpiryDate)
                    sqlCmd.Parameters.AddWithValue("@IsUrgent", Me._IsUrgent)
                    sqlCmd.Parameters.AddWithValue("@ReferenceNumber", Me._ReferenceNumber)
                    sqlCmd.Parameters.AddWithValue("@IsActiveInDateRange", Me._IsActiveInDateRange)
                    sqlCmd.Parameters.AddWithValue("@ActiveFromDate", Me._ActiveFromDate)
                    sqlCmd.Parameters.AddWithValue("@ActiveToDate", Me._ActiveToDate)

                    ' The logger entry below is created only after this UPDATE, whatever row count
                    ' it reports.
                    RowEffected = sqlCmd.ExecuteNonQuery()
                    sqlConn.Close()

                    ' insert entry to ExportLogger
                    Dim clsEx As New clsExportLogger("_clsExDocument", Me._ItemStamp, "E", My.Forms.frmZALVINIA.ZALVINIA.DBSystem,
                                                     Me.ConnectionString, "", SyncFileName, "")
                    clsEx.UpdateNewEntry(IsFromExport)

                    Return RowEffected
                Else
                    sqlRd.Close()
                    sqlConn.Close()
                    Return -2       ' Row don't exist
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConn.Dispose()
            End Try
        Else
            Return -4           ' CONNECTION STRING is not defined !
        End If

    End Function

    ''' <summary>
    ''' Writes the same columns as UpdateEdit and returns the same codes, but creates no export-log
    ''' entry. Its SET list must be kept in step with UpdateEdit.
    ''' </summary>
    Public Function UpdateEditNoExport(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If Me.ConnectionString <> "" Then

            Dim StringConnection As String = Me.ConnectionString
            Dim sqlConn As New SqlConnection(StringConnection)
            Dim sqlSTR As String
            Dim sqlCmd As SqlCommand
            Dim sqlRd As SqlDataReader

            sqlSTR = "SELECT * FROM Documents WHERE ItemStamp = @ItemStamp"

            sqlCmd = New SqlCommand(sqlSTR, sqlConn)
            sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)

            Try
                Dim RowEffected As Integer

                sqlConn.Open()
                sqlRd = sqlCmd.ExecuteReader
                Dim Tmp As Boolean = sqlRd.Read
                If Tmp Then
                    sqlRd.Close()

                    sqlSTR = "UPDATE Documents SET ItemStamp=@ItemStamp, GenerationDateTime=@GenerationDateTime, " &
                             "VersionNumber=@VersionNumber, VersionDate=@VersionDate, VersionMatrix=@VersionMatrix, " &
                             "DocumentName=@DocumentName, DocumentDescription=@DocumentDescription, " &
                             "DocumentGroup=@DocumentGroup, DocumentGroupPrefix=@DocumentGroupPrefix, " &
                             "Location=@Location, Incharged=@Incharged, KeyWords=@KeyWords, " &
                             "ModifiedBy=@ModifiedBy, ModifiedDateTime=@ModifiedDateTime, " &
                             "IsExpiryDate=@IsExpiryDate, ExpiryDate=@ExpiryDate, IsUrgent=@IsUrgent, " &
                             "ReferenceNumber=@ReferenceNumber, " &
                             "IsActiveInDateRange=@IsActiveInDateRange, ActiveFromDate=@ActiveFromDate, ActiveToDate=@ActiveToDate " &
                             "WHERE ItemStamp=@ItemStamp"


                    sqlCmd = New SqlCommand(sqlSTR, sqlConn)
                    sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    sqlCmd.Parameters.AddWithValue("@GenerationDateTime", Me._GenerationDateTime)
                    sqlCmd.Parameters.AddWithValue("@VersionNumber", Me._VersionNumber)
                    sqlCmd.Parameters.AddWithValue("@VersionDate", Me._VersionDate)
                    sqlCmd.Parameters.AddWithValue("@VersionMatrix", Me._VersionMatrix)
                    sqlCmd.Parameters.AddWithValue("@DocumentName", Me._DocumentName)
                    sqlCmd.Parameters.AddWithValue("@DocumentDescription", Me._DocumentDescription)
                    sqlCmd.Parameters.AddWithValue("@DocumentGroup", Me._DocumentGroup)
                    sqlCmd.Parameters.AddWithValue("@DocumentGroupPrefix", Me._DocumentGroupPrefix)
                    sqlCmd.Parameters.AddWithValue("@Location", Me._Location)
                    sqlCmd.Parameters.AddWithValue("@Incharged", Me._Incharged)
                    sqlCmd.Parameters.AddWithValue("@KeyWords", Me._KeyWords)
                    sqlCmd.Parameters.AddWithValue("@ModifiedBy", Me._ModifiedBy)
                    sqlCmd.Parameters.AddWithValue("@ModifiedDateTime", Me._ModifiedDateTime)
                    sqlCmd.Parameters.AddWithValue("@IsExpiryDate", Me._IsExpiryDate)
                    sqlCmd.Parameters.AddWithValue("@ExpiryDate", Me._ExpiryDate)
                    sqlCmd.Parameters.AddWithValue("@IsUrgent", Me._IsUrgent)
                    sqlCmd.Parameters.AddWithValue("@ReferenceNumber", Me._ReferenceNumber)
                    sqlCmd.Parameters.AddWithValue("@IsActiveInDateRange", Me._IsActiveInDateRange)
                    sqlCmd.Parameters.AddWithValue("@ActiveFromDate", Me._ActiveFromDate)
                    sqlCmd.Parameters.AddWithValue("@ActiveToDate", Me._ActiveToDate)

                    RowEffected = sqlCmd.ExecuteNonQuery()
                    sqlConn.Close()

                    Return RowEffected
                Else
                    sqlRd.Close()
                    sqlConn.Close()
                    Return -2       ' Row don't exist
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConn.Dispose()
            End Try
        Else
            Return -4           ' CONNECTION STRING is not defined !
        End If

    End Function
#End Region

#Region "UPDATE DELETE"
    ''' <summary>
    ''' Soft delete: sets IsDeleted on the Documents row, cascades the delete to each loaded version
    ''' unless IsFromExport is True, and logs action code "D". It returns the rows affected, -3 if
    ''' the row is missing, -4 without a connection string, and 0 after a caught exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If Me.ConnectionString <> "" Then

            Dim StringConnection As String = Me.ConnectionString
            Dim sqlConn As New SqlConnection(StringConnection)
            Dim sqlSTR As String
            Dim sqlCmd As SqlCommand
            Dim sqlRd As SqlDataReader

            sqlSTR = "SELECT * FROM Documents WHERE ItemStamp=@ItemStamp"

            sqlCmd = New SqlCommand(sqlSTR, sqlConn)
            sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)

            Try
                Dim RowEffected As Integer

                sqlConn.Open()
                sqlRd = sqlCmd.ExecuteReader
                Dim Tmp As Boolean = sqlRd.Read
                If Tmp Then
                    sqlRd.Close()

                    sqlSTR = "UPDATE Documents SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"

                    sqlCmd = New SqlCommand(sqlSTR, sqlConn)

                    ' The parameter carries True, and the object is marked only once the update
                    ' has run.
                    sqlCmd.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    sqlCmd.Parameters.AddWithValue("@IsDeleted", True)


                    RowEffected = sqlCmd.ExecuteNonQuery()
                    Me._IsDeleted = True
                    sqlConn.Close()

                    '---------------------------------------------------------------------------------
                    ' (c)   DOCUMENTS VERSIONS
                    ''---------------------------------------------------------------------------------


                    ' 2023-11-06 : DocumentsVersionsCollection.............
                    If Not IsFromExport Then
                        ' The cascade reaches only the versions currently in the collection. After
                        ' a constructor call with IsFromExport True, or after DisposeMe, nothing
                        ' is there, and versions are not removed from the collection after
                        ' deletion.
                        If Me.DocumentsVersionsCollection.Count <> 0 Then
                            For j = 0 To Me.DocumentsVersionsCollection.Count - 1
                                ' Each version object carries out its own UpdateDelete with
                                ' IsFromExport False and no sync file name, whatever this call
                                ' received.
                                Me.DocumentsVersionsCollection(Me.DocumentsVersionsCollection.ElementAt(j).Key).UpdateDelete(False, "")
                            Next
                        End If
                    End If


                    ' insert entry to ExportLogger
                    Dim clsEx As New clsExportLogger("_clsExDocument", Me._ItemStamp, "D", My.Forms.frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "", SyncFileName, "")
                    ' Logged after the header row and the cascade have run, with the caller's
                    ' IsFromExport and SyncFileName.
                    clsEx.UpdateNewEntry(IsFromExport)

                    Return RowEffected
                Else
                    sqlRd.Close()
                    sqlConn.Close()
                    Return -3       ' Row don't exist
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConn.Dispose()
            End Try
        Else
            Return -4           ' CONNECTION STRING is not defined !
        End If

    End Function
#End Region

#Region "FUNCTIONS"

    ''' <summary>
    ''' Builds a randomised file name that keeps only the extension of the source. Example: prefix
    ''' "SOP", count "03" and source "manual.pdf" give "SOP_03_&lt;new GUID&gt;.pdf". An empty
    ''' prefix gives a name that starts with "_", and a source with no extension gives a name with
    ''' none.
    ''' </summary>
    Private Function GenerateFileName(nBaseDocFilePath As String,
                                      nDocGroupPrefix As String, nDocVersionCount As String) As String

        Dim xFileInfo As New IO.FileInfo(nBaseDocFilePath)

        Dim FileExtension As String = xFileInfo.Extension

        'randomize the name
        Return nDocGroupPrefix & "_" & nDocVersionCount & "_" & System.Guid.NewGuid.ToString & FileExtension

    End Function

    ''' <summary>
    ''' Computes the next version label and counter from VersionMatrix and the versions in the
    ''' collection. An invalid matrix gives "Ver. 01"/"01". An empty collection gives counter 1.
    ''' Otherwise the counter is one more than the highest numeric VersionCount among the loaded
    ''' versions, written into the '*' positions of the matrix.
    ''' </summary>
    Public Function funNewVersion() As modCom.structNewVersionResult

        Dim validMatrixResult As structValidMatrixResult = funValidMatrix(Me._VersionMatrix)

        Dim initRev As Integer
        Dim startVer, midVer, endVer As String
        Dim retNewVersionResult As modCom.structNewVersionResult

        retNewVersionResult.NewVersionCount = "01"
        retNewVersionResult.NewVersionNumber = "Ver. 01"

        With validMatrixResult

            Select Case .validMatrix
                Case True
                    ' No versions are loaded yet, so the counter starts at 1.
                    If Me.DocumentsVersionsCollection.Count = 0 Then
                        Try
                            initRev = 1
                            ' Text before the first '*'; "Ver. " for the default matrix, and ""
                            ' when the run starts at index 0.
                            If .startMatrix > 0 Then startVer = Me._VersionMatrix.Substring(0, .startMatrix) Else startVer = ""
                            midVer = modCom.NumExtender(initRev.ToString, .lenghtMatrix)
                            ' Text after the last '*'. With "Ver. **" the start is 5 and the
                            ' length 2, so Substring(7, 0) gives "" and the label is "Ver. "
                            ' followed by NumExtender's rendering of the counter at width 2.
                            endVer = Me._VersionMatrix.Substring(.startMatrix + .lenghtMatrix, Me._VersionMatrix.Length - (.startMatrix + .lenghtMatrix))
                            retNewVersionResult.NewVersionNumber = startVer & midVer & endVer
                            retNewVersionResult.NewVersionCount = midVer
                            Return retNewVersionResult
                        Catch ex As Exception

                            ' The Catch repeats the same Substring calls as the Try, so an
                            ' exception from them escapes to the caller. With an empty collection
                            ' the loop body does not run.
                            For j = 0 To Me.DocumentsVersionsCollection.Count - 1
                                If CInt(Me.DocumentsVersionsCollection(Me.DocumentsVersionsCollection.ElementAt(j).Key).VersionCount) > initRev Then
                                    initRev = CInt(Me.DocumentsVersionsCollection(Me.DocumentsVersionsCollection.ElementAt(j).Key).VersionCount)
                                End If
                            Next
                            initRev += 1
                            If .startMatrix > 0 Then startVer = Me._VersionMatrix.Substring(0, .startMatrix) Else startVer = ""
                            midVer = modCom.NumExtender(initRev.ToString, .lenghtMatrix)
                            endVer = Me._VersionMatrix.Substring(.startMatrix + .lenghtMatrix, Me._VersionMatrix.Length - (.startMatrix + .lenghtMatrix))
                            retNewVersionResult.NewVersionNumber = startVer & midVer & endVer
                            retNewVersionResult.NewVersionCount = midVer
                            Return retNewVersionResult

                        End Try
                    Else
                        Try
                            ' validMatrix is True only when these positions hold '*', so CInt
                            ' raises here and control goes to the Catch, which derives the counter
                            ' from the loaded versions.
                            initRev = CInt(Me._VersionMatrix.Substring(.startMatrix, .lenghtMatrix)) + 1

                            If .startMatrix > 0 Then startVer = Me._VersionMatrix.Substring(0, .startMatrix) Else startVer = ""
                            midVer = modCom.NumExtender(initRev.ToString, .lenghtMatrix)
                            endVer = Me._VersionMatrix.Substring(.startMatrix + .lenghtMatrix, Me._VersionMatrix.Length - (.startMatrix + .lenghtMatrix))
                            retNewVersionResult.NewVersionNumber = startVer & midVer & endVer
                            retNewVersionResult.NewVersionCount = midVer
                            Return retNewVersionResult
                        Catch ex As Exception

                            ' initRev is still 0 here because the assignment in the Try failed.
                            ' Example: versions with VersionCount "01", "02" and "03" raise it to
                            ' 3, and the increment below makes it 4. A VersionCount that is not
                            ' numeric makes CInt throw out of the Catch; called from
                            ' AddNewVersion, that gives CopyResult -1.
                            For j = 0 To Me.DocumentsVersionsCollection.Count - 1
                                If CInt(Me.DocumentsVersionsCollection(Me.DocumentsVersionsCollection.ElementAt(j).Key).VersionCount) > initRev Then
                                    initRev = CInt(Me.DocumentsVersionsCollection(Me.DocumentsVersionsCollection.ElementAt(j).Key).VersionCount)
                                End If
                            Next
                            initRev += 1
                            If .startMatrix > 0 Then startVer = Me._VersionMatrix.Substring(0, .startMatrix) Else startVer = ""
                            midVer = modCom.NumExtender(initRev.ToString, .lenghtMatrix)
                            endVer = Me._VersionMatrix.Substring(.startMatrix + .lenghtMatrix, Me._VersionMatrix.Length - (.startMatrix + .lenghtMatrix))
                            retNewVersionResult.NewVersionNumber = startVer & midVer & endVer
                            retNewVersionResult.NewVersionCount = midVer
                            Return retNewVersionResult

                        End Try
                    End If


                ' The matrix is reset in memory only, and the result is "Ver. 01"/"01" however
                ' many versions exist; the reset reaches the database only through a later
                ' UpdateEdit.
                Case False
                    Me._VersionMatrix = "Ver. **"
                    retNewVersionResult.NewVersionNumber = "Ver. 01"
                    retNewVersionResult.NewVersionCount = "01"
                    Return retNewVersionResult

            End Select
        End With

    End Function

    ''' <summary>
    ''' Locates the counter field in a matrix as the span from its first '*' to its last '*'. The
    ''' matrix is valid only when that span is non-empty and consists of '*' only. Examples: "Ver.
    ''' **" gives start 5, length 2, valid; "V*-*" gives start 1, length 3, invalid because of the
    ''' '-'.
    ''' </summary>
    Private Function funValidMatrix(strMatrix As String) As structValidMatrixResult

        Dim j, k As Integer
        Dim xStr As String = ""
        Dim passChar As Boolean = True
        Dim validMatrixResult As structValidMatrixResult

        validMatrixResult.validMatrix = False
        validMatrixResult.startMatrix = 0
        validMatrixResult.lenghtMatrix = 0

        ' A Nothing argument would throw on .Length, so callers must pass a string; an empty
        ' string is reported invalid.
        If strMatrix.Length > 0 Then

            For j = 0 To strMatrix.ToString.Length - 1
                If strMatrix.Substring(j, 1) = "*" Then
                    validMatrixResult.startMatrix = j
                    Exit For
                End If
            Next

            ' Scanning from the end finds the last '*'; the length counts both ends, so stars at
            ' indexes 5 and 6 give 6 + 1 - 5 = 2.
            For j = strMatrix.ToString.Length - 1 To 0 Step -1
                If strMatrix.Substring(j, 1) = "*" Then
                    validMatrixResult.lenghtMatrix = j + 1 - validMatrixResult.startMatrix
                    Exit For
                End If
            Next

            ' When there is no '*' both values remain 0, so the substring is "" and the matrix is
            ' reported invalid.
            xStr = strMatrix.Substring(validMatrixResult.startMatrix, validMatrixResult.lenghtMatrix)

            If xStr = "" Then
                passChar = False
            Else
                For k = 0 To xStr.Length - 1
                    ' Any character other than '*' inside the span clears passChar; later matches
                    ' cannot set it back.
                    If xStr.Substring(k, 1) <> "*" Then passChar = False
                Next
            End If

            If passChar Then
                validMatrixResult.validMatrix = True
            Else
                validMatrixResult.validMatrix = False
            End If

            Return validMatrixResult

        Else

            validMatrixResult.validMatrix = False
            validMatrixResult.startMatrix = 0
            validMatrixResult.lenghtMatrix = 0
            Return validMatrixResult

        End If

    End Function

    ''' <summary>
    ''' Returns the ItemStamp of the loaded version whose VersionCount compares greatest, or "" when
    ''' no versions are loaded. Because the SortedList is ordered by ItemStamp rather than by
    ''' version, every entry is scanned.
    ''' </summary>
    Public Function FindLastVersionItemStamp() As String

        Dim vCount As String = ""
        Dim newItemStamp As String = ""

        If Me.DocumentsVersionsCollection.Count = 0 Then
            Return ""
        Else
            For j = 0 To Me.DocumentsVersionsCollection.Count - 1
                ' vCount starts as "", so the first entry with a non-empty count is taken, and
                ' later entries replace it only when their count compares strictly greater; on
                ' ties the first entry in key order wins.
                If Me.DocumentsVersionsCollection(Me.DocumentsVersionsCollection.ElementAt(j).Key).VersionCount > vCount Then
                    vCount = Me.DocumentsVersionsCollection(Me.DocumentsVersionsCollection.ElementAt(j).Key).VersionCount
                    newItemStamp = Me.DocumentsVersionsCollection(Me.DocumentsVersionsCollection.ElementAt(j).Key).ItemStamp
                End If
            Next

            Return newItemStamp
        End If

    End Function

#End Region

#Region "TYPE STRUCTURE"
    ''' <summary>
    ''' Result of funValidMatrix: startMatrix is the index of the first '*' and lenghtMatrix the
    ''' length of the span up to the last '*'; both are 0 when the matrix is empty or contains no
    ''' '*'.
    ''' </summary>
    Private Structure structValidMatrixResult
        Dim validMatrix As Boolean
        Dim startMatrix As Integer
        Dim lenghtMatrix As Integer
    End Structure
#End Region

#Region "MEMORY DISPOSAL"

    ''' <summary>
    ''' Set by the first Dispose call; it records that Dispose has run but releases nothing.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The block is empty, so a call with either argument only sets the flag; resources held by
        ' the versions are released in DisposeMe.
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' GC.SuppressFinalize(Me) tells the runtime not to run a finalizer for this object, which
        ' is the standard ending of the Dispose pattern.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
