''' <summary>
''' Keeps a set of settings (date range, passage and Tm limits, averaging counts, vessel list,
''' comments) stored as one row of the OPTSettings table in SQL Server. The constructor that takes a
''' connection string loads the first row returned. It uses a default for each null column, or
''' defaults throughout when no row exists, and rebuilds VesselsOptimized from the Vessels text.
''' UpdateNew writes the current values back by deleting and inserting in one transaction; unless
''' told otherwise, it first turns VesselsOptimized into the Vessels text. Read and write errors are
''' shown in a DevExpress message box rather than thrown.
''' </summary>
Public Class clsOPTISettings
    Implements IDisposable

#Region " Private Members"

    Private disposedValue As Boolean = False        ' To detect redundant calls

#End Region


#Region " Public Members"

    ''' <summary>
    ''' Vessel entries held in memory. On save, each entry's ToString is joined into Vessels; on
    ''' load, the entries come back as Strings.
    ''' </summary>
    Public VesselsOptimized As New System.Collections.ArrayList


#End Region


#Region " Constructors"

    Public Sub New()

        ' Each default object gets its own new GUID stamp.
        _ItemStamp = System.Guid.NewGuid.ToString

        _DateCreated = System.DateTime.Today
        ' DateFrom defaults to today minus 100 years and DateTo to today, both at midnight, since
        ' DateTime.Today carries no time of day.
        _DateFrom = System.DateTime.Today.AddYears(-100)
        _DateTo = System.DateTime.Today
        _MinPassageHours = 6
        _MaxWeatherFactor = 0

        _MinTm = 0
        _DraftToAverage = 20
        _TrimToAverage = 20
        _IsTimetable = False
        _SinglePassages = 0
        _AveragedPassages = 0

        _Comments = ""

        _ConnectionString = ""        'vessel connection string
        _Vessels = ""

        ' IsEmpty stays True until a row is loaded or saved.
        _IsEmpty = True

        VesselsOptimized.Clear()
    End Sub

    ''' <summary>
    ''' Columns are read by name, so their order in the table does not matter for loading.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String)

        If VesselConnectionString <> "" Then
            _ConnectionString = VesselConnectionString

            Dim ConnectionString As String = _ConnectionString
            Dim sqlCon As New System.Data.SqlClient.SqlConnection(ConnectionString)
            Dim commandStringGet As String = "SELECT * FROM OPTSettings"
            Dim commandGet As New System.Data.SqlClient.SqlCommand(commandStringGet, sqlCon)
            Try
                sqlCon.Open()
                Dim myResult As System.Data.SqlClient.SqlDataReader
                myResult = commandGet.ExecuteReader

                If myResult.Read Then

                    ' A null column takes the same default as the parameterless constructor,
                    ' except that a null stamp becomes an empty string instead of a new GUID.
                    If myResult.Item("OPS_ItemStamp") Is DBNull.Value Then : _ItemStamp = ""
                    Else : _ItemStamp = myResult.Item("OPS_ItemStamp").ToString : End If

                    If myResult.Item("OPS_DateCreated") Is DBNull.Value Then : _DateCreated = System.DateTime.Today
                    Else : _DateCreated = myResult.Item("OPS_DateCreated") : End If

                    If myResult.Item("OPS_DateFrom") Is DBNull.Value Then : _DateFrom = System.DateTime.Today.AddYears(-100)
                    Else : _DateFrom = myResult.Item("OPS_DateFrom") : End If

                    If myResult.Item("OPS_DateTo") Is DBNull.Value Then : _DateTo = System.DateTime.Today
                    Else : _DateTo = myResult.Item("OPS_DateTo") : End If

                    If myResult.Item("OPS_MinPassageHours") Is DBNull.Value Then : _MinPassageHours = 6
                    Else : _MinPassageHours = CInt(myResult.Item("OPS_MinPassageHours")) : End If

                    If myResult.Item("OPS_MaxWeatherFactor") Is DBNull.Value Then : _MaxWeatherFactor = 0.0
                    Else : _MaxWeatherFactor = CSng(myResult.Item("OPS_MaxWeatherFactor")) : End If

                    If myResult.Item("OPS_MinTm") Is DBNull.Value Then : _MinTm = 0.0
                    Else : _MinTm = CSng(myResult.Item("OPS_MinTm")) : End If

                    If myResult.Item("OPS_DraftToAverage") Is DBNull.Value Then : _DraftToAverage = 20
                    Else : _DraftToAverage = CInt(myResult.Item("OPS_DraftToAverage")) : End If

                    If myResult.Item("OPS_TrimToAverage") Is DBNull.Value Then : _TrimToAverage = 20
                    Else : _TrimToAverage = CInt(myResult.Item("OPS_TrimToAverage")) : End If

                    If myResult.Item("OPS_IsTimetable") Is DBNull.Value Then : _IsTimetable = False
                    Else : _IsTimetable = CBool(myResult.Item("OPS_IsTimetable")) : End If

                    If myResult.Item("OPS_SinglePassages") Is DBNull.Value Then : _SinglePassages = 0
                    Else : _SinglePassages = CInt(myResult.Item("OPS_SinglePassages")) : End If

                    If myResult.Item("OPS_AveragedPassages") Is DBNull.Value Then : _AveragedPassages = 0
                    Else : _AveragedPassages = CInt(myResult.Item("OPS_AveragedPassages")) : End If

                    If myResult.Item("OPS_Comments") Is DBNull.Value Then : _Comments = ""
                    Else : _Comments = myResult.Item("OPS_Comments").ToString : End If

                    If myResult.Item("OPS_Vessels") Is DBNull.Value Then : _Vessels = ""
                    Else : _Vessels = myResult.Item("OPS_Vessels").ToString : End If

                    ' This call must follow the read of OPS_Vessels, because it parses _Vessels
                    ' into VesselsOptimized.
                    procRestoreVessels()        'restore the selected vessels

                    _IsEmpty = False

                Else

                    ' With no stored row, the defaults match the parameterless constructor, but
                    ' ConnectionString keeps the value passed in.
                    _ItemStamp = System.Guid.NewGuid.ToString

                    _DateCreated = System.DateTime.Today
                    _DateFrom = System.DateTime.Today.AddYears(-100)
                    _DateTo = System.DateTime.Today
                    _MinPassageHours = 6
                    _MaxWeatherFactor = 0

                    _MinTm = 0
                    _DraftToAverage = 20
                    _TrimToAverage = 20
                    _IsTimetable = False
                    _SinglePassages = 0
                    _AveragedPassages = 0

                    _Vessels = ""
                    _Comments = ""

                    _IsEmpty = True

                    VesselsOptimized.Clear()

                End If

                myResult.Close()
                sqlCon.Close()

            Catch ex As Exception
                sqlCon.Close()
                _IsEmpty = True
                ' The failure is shown, not thrown, so the caller can tell it apart from a
                ' successful load only through IsEmpty.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else

            ' An empty connection string skips the database and gives the defaults, with IsEmpty
            ' True.
            _ItemStamp = System.Guid.NewGuid.ToString

            _DateCreated = System.DateTime.Today
            _DateFrom = System.DateTime.Today.AddYears(-100)
            _DateTo = System.DateTime.Today
            _MinPassageHours = 6
            _MaxWeatherFactor = 0

            _MinTm = 0
            _DraftToAverage = 20
            _TrimToAverage = 20
            _IsTimetable = False
            _SinglePassages = 0
            _AveragedPassages = 0

            _Vessels = ""
            _Comments = ""
            _ConnectionString = ""

            _IsEmpty = True

            VesselsOptimized.Clear()

        End If
    End Sub

#End Region


#Region " Functions"

    ''' <summary>
    ''' Replaces the stored settings by deleting every row and inserting this one, both in one
    ''' transaction. Returns the number of rows inserted. Returns -1 if a row is still there after
    ''' the delete, and -4 for an empty connection string. After an error the message box is shown,
    ''' the stored row stays and the function falls through to the Integer default of 0.
    ''' </summary>
    Public Function UpdateNew(ByVal VesselConnectionString As String, ByVal IsFormExport As Boolean) As Integer

        If VesselConnectionString <> "" Then
            Dim Result As Integer
            ' The passed string replaces ConnectionString even when the save then fails.
            _ConnectionString = VesselConnectionString

            Dim ConnectionString As String = _ConnectionString
            Dim sqlCon As New System.Data.SqlClient.SqlConnection(ConnectionString)
            Dim commandStringDel As String = "DELETE FROM OPTSettings"
            Dim commandDel As New System.Data.SqlClient.SqlCommand(commandStringDel, sqlCon)
            Dim commandString As String
            Dim command As System.Data.SqlClient.SqlCommand
            ' The transaction stays Nothing if Open fails; the commands below then run without
            ' one, and their read fails on the closed connection, which the second Catch reports.
            Dim transaction As System.Data.SqlClient.SqlTransaction = Nothing
            Try
                sqlCon.Open()
                ' The delete takes effect only with the insert below, at Commit. Closing the
                ' connection before that rolls it back. A delete error closes it here, and the read
                ' below then fails.
                transaction = sqlCon.BeginTransaction()
                commandDel.Transaction = transaction
                commandDel.ExecuteReader.Close()
            Catch ex As Exception
                sqlCon.Close()
            End Try

            ' A re-read inside the same transaction sees the delete, so an empty result shows the
            ' table is clear before the insert.
            commandString = "SELECT * FROM OPTSettings"
            command = New System.Data.SqlClient.SqlCommand(commandString, sqlCon, transaction)

            Try
                Dim myResult As System.Data.SqlClient.SqlDataReader

                myResult = command.ExecuteReader
                If Not myResult.Read Then
                    myResult.Close()

                    ' The INSERT names no columns, so the fourteen values bind by position and the
                    ' table must have exactly these columns in this order.
                    commandString = "INSERT INTO OPTSettings VALUES (@OPS_ItemStamp, @OPS_DateCreated, @OPS_DateFrom, @OPS_DateTo, @OPS_MinPassageHours, @OPS_MaxWeatherFactor" &
                    ", @OPS_MinTm, @OPS_DraftToAverage, @OPS_TrimToAverage" &
                    ", @OPS_IsTimetable, @OPS_SinglePassages, @OPS_AveragedPassages, @OPS_Vessels, @OPS_Comments)"

                    command = New System.Data.SqlClient.SqlCommand(commandString, sqlCon, transaction)

                    command.Parameters.AddWithValue("@OPS_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@OPS_DateCreated", _DateCreated)
                    command.Parameters.AddWithValue("@OPS_DateFrom", _DateFrom)
                    command.Parameters.AddWithValue("@OPS_DateTo", _DateTo)
                    command.Parameters.AddWithValue("@OPS_MinPassageHours", _MinPassageHours)
                    command.Parameters.AddWithValue("@OPS_MaxWeatherFactor", _MaxWeatherFactor)
                    command.Parameters.AddWithValue("@OPS_MinTm", _MinTm)
                    command.Parameters.AddWithValue("@OPS_DraftToAverage", _DraftToAverage)
                    command.Parameters.AddWithValue("@OPS_TrimToAverage", _TrimToAverage)
                    command.Parameters.AddWithValue("@OPS_IsTimetable", _IsTimetable)
                    command.Parameters.AddWithValue("@OPS_SinglePassages", _SinglePassages)
                    command.Parameters.AddWithValue("@OPS_AveragedPassages", _AveragedPassages)
                    ' With IsFormExport True, the Vessels text is saved as it stands, for example
                    ' as set through the Vessels property, instead of being rebuilt from
                    ' VesselsOptimized.
                    If Not IsFormExport Then procStoreVessels()
                    command.Parameters.AddWithValue("@OPS_Vessels", _Vessels)
                    command.Parameters.AddWithValue("@OPS_Comments", _Comments)

                    Result = command.ExecuteNonQuery()
                    transaction.Commit()

                    sqlCon.Close()
                    ' IsEmpty becomes False only after a successful commit.
                    _IsEmpty = False
                    Return Result
                Else

                    sqlCon.Close()
                    Return -1

                End If

            Catch Ex As Exception
                sqlCon.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else

            Return -4

        End If

    End Function

#End Region

#Region " Private"

    ''' <summary>
    ''' Appends Chr(166) after every entry, the last one included: entries A and B become A,
    ''' separator, B, separator. An empty list gives an empty string, and an entry that itself
    ''' contains Chr(166) becomes two entries on restore.
    ''' </summary>
    Private Sub procStoreVessels()

        _Vessels = ""           'Vessels + vessel char separator

        For row = 0 To VesselsOptimized.Count - 1

            _Vessels &= VesselsOptimized(row).ToString & Chr(166)

        Next

    End Sub

    ''' <summary>
    ''' Collects characters up to each Chr(166) and adds the collected text as an entry. The
    ''' trailing separator written by procStoreVessels closes the last entry; text after the last
    ''' separator is not added, and two adjacent separators add an empty entry.
    ''' </summary>
    Private Sub procRestoreVessels()

        Dim Vessel As String = ""

        VesselsOptimized.Clear()

        For row = 0 To _Vessels.Length - 1
            If _Vessels.Substring(row, 1) <> Chr(166) Then

                Vessel &= _Vessels.Substring(row, 1)
            Else

                VesselsOptimized.Add(Vessel)
                Vessel = ""

            End If
        Next

    End Sub

#End Region

#Region " MV "

    ''' <summary>
    ''' The stamp stored with the row; the constructors create a new GUID when there is no row.
    ''' </summary>
    Public Property ItemStamp As String

    Public Property DateCreated As Date

    Public Property DateFrom As Date

    Public Property DateTo As Date

    Public Property MinPassageHours As Integer

    Public Property MaxWeatherFactor As Single

    Public Property MinTm As Single

    Public Property DraftToAverage As Integer

    Public Property TrimToAverage As Integer

    Public Property IsTimetable As Boolean

    Public Property SinglePassages As Integer

    Public Property AveragedPassages As Integer

    ''' <summary>
    ''' Set by the loading constructor and by UpdateNew to the last non-empty string they were
    ''' given.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' The vessel entries as one string, each ended by Chr(166). It is brought in step with
    ''' VesselsOptimized only by the load and by UpdateNew.
    ''' </summary>
    Public Property Vessels As String

    Public Property Comments As String

    ''' <summary>
    ''' True for defaults or a failed load, and False after a successful load or save.
    ''' </summary>
    Public Property IsEmpty As Boolean

#End Region

#Region " IDisposable Support"
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released; the flag only records the call.
        If Not Me.disposedValue Then
            If disposing Then

            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region


End Class
