' Loads, inserts and deletes one row of the EREngines table, keyed by the text stamp held in
' ItemStamp and matched against the ERE_ItemStamp column. The three-argument constructor reads the
' matching row into the private fields, and it falls back to a fresh GUID and default values when
' no row is found or no connection string is given. UpdateNew writes the fields as a new row only
' when no row with the stamp exists yet, and UpdateDelete removes the row with that stamp. Each
' method opens its own SqlConnection and closes it before returning. Database errors are shown in
' a DevExpress message box and are not passed on to the caller.
Imports System.Data.SqlClient

Public Class clsEREngineExpImp
    Implements IDisposable

    Private _ItemStamp As String = Guid.NewGuid().ToString()
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property


    ''' <summary>
    ''' Mirrors ERE_IsFlyWheelBearing. False stands for both a NULL column and a record that was
    ''' never loaded.
    ''' </summary>
    Private _IsFlyWheelBearing As Boolean = False
    Public Property IsFlyWheelBearing() As Boolean
        Get
            Return _IsFlyWheelBearing
        End Get
        Set(ByVal value As Boolean)
            _IsFlyWheelBearing = value
        End Set
    End Property


    Private _EngineName As String = ""
    Public Property EngineName() As String
        Get
            Return _EngineName
        End Get
        Set(ByVal Value As String)
            _EngineName = Value
        End Set
    End Property

    ''' <summary>
    ''' The literal "Unspecifed" is the default here, after a NULL column and in every reset branch
    ''' of the loading constructor. Any code testing for the unset state must compare against this
    ''' exact spelling.
    ''' </summary>
    Private _EngineType As String = "Unspecifed"
    Public Property EngineType() As String
        Get
            Return _EngineType
        End Get
        Set(ByVal Value As String)
            _EngineType = Value
        End Set
    End Property

    Private _ComponentNumber As String = ""
    Public Property ComponentNumber() As String
        Get
            Return _ComponentNumber
        End Get
        Set(ByVal Value As String)
            _ComponentNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same "Unspecifed" default text as EngineType and is reset along with it in the same
    ''' branches.
    ''' </summary>
    Private _EngineCylinderCountType As String = "Unspecifed"
    Public Property EngineCylinderCountType() As String
        Get
            Return _EngineCylinderCountType
        End Get
        Set(ByVal Value As String)
            _EngineCylinderCountType = Value
        End Set
    End Property


    ''' <summary>
    ''' This count field and every count field after it default to 0, and 0 is also what a NULL
    ''' column loads as, so the two cases cannot be told apart. The setters do no range check, so
    ''' negative values are stored and written as given.
    ''' </summary>
    Private _NumberBlocks As Integer = 0
    Public Property NumberBlocks() As Integer
        Get
            Return _NumberBlocks
        End Get
        Set(ByVal Value As Integer)
            _NumberBlocks = Value
        End Set
    End Property


    Private _NumberCylinderCovers As Integer = 0
    Public Property NumberCylinderCovers() As Integer
        Get
            Return _NumberCylinderCovers
        End Get
        Set(ByVal Value As Integer)
            _NumberCylinderCovers = Value
        End Set
    End Property


    Private _NumberCylinderLiners As Integer = 0
    Public Property NumberCylinderLiners() As Integer
        Get
            Return _NumberCylinderLiners
        End Get
        Set(ByVal Value As Integer)
            _NumberCylinderLiners = Value
        End Set
    End Property


    Private _NumberInjectionValves As Integer = 0
    Public Property NumberInjectionValves() As Integer
        Get
            Return _NumberInjectionValves
        End Get
        Set(ByVal Value As Integer)
            _NumberInjectionValves = Value
        End Set
    End Property


    ''' <summary>
    ''' Stored on its own and not computed from NumberInjectionValves or any other count; keeping
    ''' the two consistent is up to the caller.
    ''' </summary>
    Private _NumberInjectionValvesPerCyl As Integer = 0
    Public Property NumberInjectionValvesPerCyl() As Integer
        Get
            Return _NumberInjectionValvesPerCyl
        End Get
        Set(ByVal Value As Integer)
            _NumberInjectionValvesPerCyl = Value
        End Set
    End Property


    Private _NumberPistonCranks As Integer = 0
    Public Property NumberPistonCranks() As Integer
        Get
            Return _NumberPistonCranks
        End Get
        Set(ByVal Value As Integer)
            _NumberPistonCranks = Value
        End Set
    End Property


    Private _NumberCrossHeadBearings As Integer = 0
    Public Property NumberCrossHeadBearings() As Integer
        Get
            Return _NumberCrossHeadBearings
        End Get
        Set(ByVal Value As Integer)
            _NumberCrossHeadBearings = Value
        End Set
    End Property


    Private _NumberCrankPinBearings As Integer = 0
    Public Property NumberCrankPinBearings() As Integer
        Get
            Return _NumberCrankPinBearings
        End Get
        Set(ByVal Value As Integer)
            _NumberCrankPinBearings = Value
        End Set
    End Property


    Private _NumberMainBearings As Integer = 0
    Public Property NumberMainBearings() As Integer
        Get
            Return _NumberMainBearings
        End Get
        Set(ByVal Value As Integer)
            _NumberMainBearings = Value
        End Set
    End Property


    Private _NumberFuelPumps As Integer = 0
    Public Property NumberFuelPumps() As Integer
        Get
            Return _NumberFuelPumps
        End Get
        Set(ByVal Value As Integer)
            _NumberFuelPumps = Value
        End Set
    End Property


    Private _NumberTurbochargers As Integer = 0
    Public Property NumberTurbochargers() As Integer
        Get
            Return _NumberTurbochargers
        End Get
        Set(ByVal Value As Integer)
            _NumberTurbochargers = Value
        End Set
    End Property


    Private _NumberAirCoolers As Integer = 0
    Public Property NumberAirCoolers() As Integer
        Get
            Return _NumberAirCoolers
        End Get
        Set(ByVal Value As Integer)
            _NumberAirCoolers = Value
        End Set
    End Property


    Private _NumberExhaustValves As Integer = 0
    Public Property NumberExhaustValves() As Integer
        Get
            Return _NumberExhaustValves
        End Get
        Set(ByVal Value As Integer)
            _NumberExhaustValves = Value
        End Set
    End Property

    ''' <summary>
    ''' Every database method first tests this against "". With an empty string, the loading
    ''' constructor resets to defaults, UpdateNew does nothing and UpdateDelete returns -4.
    ''' </summary>
    Private _ConnectionString As String
    Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Set by both constructors and exposed as given; the queries in this class run only against
    ''' ConnectionString.
    ''' </summary>
    Private _VesselsConnectionString As String
    Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property


    ''' <summary>
    ''' Builds an unsaved record without touching the database: the stamp stays the GUID from the
    ''' field initializer and every other field keeps its default. Calling UpdateNew afterwards
    ''' inserts it.
    ''' </summary>
    Sub New(ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsConnectionString
    End Sub

    Sub New(ByVal ItemStamp As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        ' In Visual Basic a Nothing string compares equal to "", so a Nothing stamp takes the same
        ' reset branch as an empty one.
        If ItemStamp <> "" Then
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = DatabaseConnectionString
            Me._VesselsConnectionString = VesselsConnectionString

            ' A stamp without a connection string cannot be looked up, so this case also gets a
            ' new GUID and defaults rather than keeping the caller's stamp.
            If _ConnectionString <> "" Then
                Dim myConnectionString As String = _ConnectionString
                Dim myConnection As New SqlConnection(myConnectionString)
                ' The stamp is passed as a parameter and never joined into the SQL text, so quotes
                ' or other characters in it are matched literally.
                Dim mySQL As String = "SELECT * FROM EREngines WHERE ERE_ItemStamp=@ERE_ItemStamp"
                Dim myCommand As New SqlCommand(mySQL, myConnection)
                myCommand.Parameters.AddWithValue("@ERE_ItemStamp", _ItemStamp)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    ' Only the first returned row is read. If several rows share the stamp, the
                    ' rest are ignored and the choice depends on the order the server returns.
                    If myReader.Read() Then
                        ' Each column is tested for DBNull before it is read, because assigning
                        ' DBNull straight to a Boolean, String or Integer field would throw. A
                        ' NULL column gets the same value as the field initializer.
                        If IsDBNull(myReader("ERE_IsFlyWheelBearing")) = True Then
                            _IsFlyWheelBearing = False
                        Else
                            ' The column value comes back as Object and is converted implicitly to
                            ' Boolean. A value that cannot be converted throws and lands in the
                            ' Catch below.
                            _IsFlyWheelBearing = myReader("ERE_IsFlyWheelBearing")
                        End If
                        If IsDBNull(myReader("ERE_EngineName")) = True Then
                            _EngineName = ""
                        Else
                            _EngineName = myReader("ERE_EngineName").ToString
                        End If
                        If IsDBNull(myReader("ERE_EngineType")) = True Then
                            _EngineType = "Unspecifed"
                        Else
                            _EngineType = myReader("ERE_EngineType").ToString
                        End If
                        If IsDBNull(myReader("ERE_ComponentNumber")) = True Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = myReader("ERE_ComponentNumber").ToString
                        End If
                        If IsDBNull(myReader("ERE_EngineCylinderCountType")) = True Then
                            _EngineCylinderCountType = "Unspecifed"
                        Else
                            _EngineCylinderCountType = myReader("ERE_EngineCylinderCountType").ToString
                        End If
                        If IsDBNull(myReader("ERE_NumberBlocks")) = True Then
                            _NumberBlocks = 0
                        Else
                            ' Same implicit conversion to Integer for every count column. A value
                            ' outside the Integer range or of an incompatible type throws into the
                            ' Catch.
                            _NumberBlocks = myReader("ERE_NumberBlocks")
                        End If
                        If IsDBNull(myReader("ERE_NumberCylinderCovers")) = True Then
                            _NumberCylinderCovers = 0
                        Else
                            _NumberCylinderCovers = myReader("ERE_NumberCylinderCovers")
                        End If
                        If IsDBNull(myReader("ERE_NumberCylinderLiners")) = True Then
                            _NumberCylinderLiners = 0
                        Else
                            _NumberCylinderLiners = myReader("ERE_NumberCylinderLiners")
                        End If
                        If IsDBNull(myReader("ERE_NumberInjectionValves")) = True Then
                            _NumberInjectionValves = 0
                        Else
                            _NumberInjectionValves = myReader("ERE_NumberInjectionValves")
                        End If
                        If IsDBNull(myReader("ERE_NumberInjectionValvesPerCyl")) = True Then
                            _NumberInjectionValvesPerCyl = 0
                        Else
                            _NumberInjectionValvesPerCyl = myReader("ERE_NumberInjectionValvesPerCyl")
                        End If
                        If IsDBNull(myReader("ERE_NumberPistonCranks")) = True Then
                            _NumberPistonCranks = 0
                        Else
                            _NumberPistonCranks = myReader("ERE_NumberPistonCranks")
                        End If
                        If IsDBNull(myReader("ERE_NumberCrossHeadBearings")) = True Then
                            _NumberCrossHeadBearings = 0
                        Else
                            _NumberCrossHeadBearings = myReader("ERE_NumberCrossHeadBearings")
                        End If
                        If IsDBNull(myReader("ERE_NumberCrankPinBearings")) = True Then
                            _NumberCrankPinBearings = 0
                        Else
                            _NumberCrankPinBearings = myReader("ERE_NumberCrankPinBearings")
                        End If
                        If IsDBNull(myReader("ERE_NumberMainBearings")) = True Then
                            _NumberMainBearings = 0
                        Else
                            _NumberMainBearings = myReader("ERE_NumberMainBearings")
                        End If
                        If IsDBNull(myReader("ERE_NumberFuelPumps")) = True Then
                            _NumberFuelPumps = 0
                        Else
                            _NumberFuelPumps = myReader("ERE_NumberFuelPumps")
                        End If
                        If IsDBNull(myReader("ERE_NumberTurbochargers")) = True Then
                            _NumberTurbochargers = 0
                        Else
                            _NumberTurbochargers = myReader("ERE_NumberTurbochargers")
                        End If
                        If IsDBNull(myReader("ERE_NumberAirCoolers")) = True Then
                            _NumberAirCoolers = 0
                        Else
                            _NumberAirCoolers = myReader("ERE_NumberAirCoolers")
                        End If
                        If IsDBNull(myReader("ERE_NumberExhaustValves")) = True Then
                            _NumberExhaustValves = 0
                        Else
                            _NumberExhaustValves = myReader("ERE_NumberExhaustValves")
                        End If
                    Else
                        ' No row matched, so the stamp the caller passed is thrown away and
                        ' replaced by a new GUID. For example, New("abc", cs, vcs) with no "abc"
                        ' row leaves ItemStamp as a new GUID, and a later UpdateNew inserts under
                        ' that GUID, not "abc". Check ItemStamp after construction if the stamp
                        ' matters.
                        _ItemStamp = Guid.NewGuid().ToString()
                        _ConnectionString = DatabaseConnectionString
                        _VesselsConnectionString = VesselsConnectionString
                        _IsFlyWheelBearing = False
                        _EngineName = ""
                        _EngineType = "Unspecifed"
                        _ComponentNumber = ""
                        _EngineCylinderCountType = "Unspecifed"
                        _NumberBlocks = 0
                        _NumberCylinderCovers = 0
                        _NumberCylinderLiners = 0
                        _NumberInjectionValves = 0
                        _NumberInjectionValvesPerCyl = 0
                        _NumberPistonCranks = 0
                        _NumberCrossHeadBearings = 0
                        _NumberCrankPinBearings = 0
                        _NumberMainBearings = 0
                        _NumberFuelPumps = 0
                        _NumberTurbochargers = 0
                        _NumberAirCoolers = 0
                        _NumberExhaustValves = 0
                    End If
                    ' The reader is closed before the connection. The reader and connection
                    ' objects are not disposed and are simply dropped after this.
                    myReader.Close()
                    myConnection.Close()
                Catch ex As Exception
                    myConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Same full reset as the no-row branch, for a non-empty stamp with an empty
                ' connection string.
                _ItemStamp = Guid.NewGuid().ToString()
                _ConnectionString = DatabaseConnectionString
                _VesselsConnectionString = VesselsConnectionString
                _IsFlyWheelBearing = False
                _EngineName = ""
                _EngineType = "Unspecifed"
                _ComponentNumber = ""
                _EngineCylinderCountType = "Unspecifed"
                _NumberBlocks = 0
                _NumberCylinderCovers = 0
                _NumberCylinderLiners = 0
                _NumberInjectionValves = 0
                _NumberInjectionValvesPerCyl = 0
                _NumberPistonCranks = 0
                _NumberCrossHeadBearings = 0
                _NumberCrankPinBearings = 0
                _NumberMainBearings = 0
                _NumberFuelPumps = 0
                _NumberTurbochargers = 0
                _NumberAirCoolers = 0
                _NumberExhaustValves = 0
            End If
        Else
            ' Reset for an empty or Nothing stamp. The connection strings are still stored, so the
            ' object can later be inserted with UpdateNew.
            _ItemStamp = Guid.NewGuid().ToString()
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsConnectionString
            _IsFlyWheelBearing = False
            _EngineName = ""
            _EngineType = "Unspecifed"
            _ComponentNumber = ""
            _EngineCylinderCountType = "Unspecifed"
            _NumberBlocks = 0
            _NumberCylinderCovers = 0
            _NumberCylinderLiners = 0
            _NumberInjectionValves = 0
            _NumberInjectionValvesPerCyl = 0
            _NumberPistonCranks = 0
            _NumberCrossHeadBearings = 0
            _NumberCrankPinBearings = 0
            _NumberMainBearings = 0
            _NumberFuelPumps = 0
            _NumberTurbochargers = 0
            _NumberAirCoolers = 0
            _NumberExhaustValves = 0
        End If
    End Sub

    ''' <summary>
    ''' Inserts the current field values as a new row only when no row with ItemStamp exists. An
    ''' existing row is left exactly as it is, so this method never saves changes to a record that
    ''' is already stored. An empty ConnectionString skips all work.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim myConnectionString As String = _ConnectionString
            Dim myConnection As New SQLConnection(myConnectionString)
            Dim mySQL As String = "SELECT * FROM EREngines WHERE ERE_ItemStamp=@ERE_ItemStamp"
            Dim myCommand As New SqlCommand(mySQL, myConnection)
            myCommand.Parameters.AddWithValue("@ERE_ItemStamp", _ItemStamp)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                ' The SELECT only tests whether the stamp already exists. The check and the insert
                ' are two separate statements with no transaction around them.
                If Not myReader.Read() Then
                    ' The reader must be closed before the same connection can run the INSERT,
                    ' because a connection allows only one open reader unless multiple active
                    ' result sets are enabled.
                    myReader.Close()
                    ' VALUES has no column list, so the nineteen parameters are matched to the
                    ' table's columns by position. A column added to or reordered in EREngines
                    ' makes this statement fail or store values in the wrong columns.
                    mySQL = "INSERT INTO EREngines VALUES (@ERE_ItemStamp, @ERE_IsFlyWheelBearing, @ERE_EngineName, @ERE_EngineType, @ERE_ComponentNumber, @ERE_EngineCylinderCountType, @ERE_NumberBlocks, @ERE_NumberCylinderCovers, @ERE_NumberCylinderLiners, @ERE_NumberInjectionValves, @ERE_NumberInjectionValvesPerCyl, @ERE_NumberPistonCranks, @ERE_NumberCrossHeadBearings, @ERE_NumberCrankPinBearings, @ERE_NumberMainBearings, @ERE_NumberFuelPumps, @ERE_NumberTurbochargers, @ERE_NumberAirCoolers, @ERE_NumberExhaustValves)"
                    myCommand = New SqlCommand(mySQL, myConnection)
                    ' Parameter types are inferred by AddWithValue from the .NET values: String,
                    ' Boolean and Integer.
                    myCommand.Parameters.AddWithValue("@ERE_ItemStamp", _ItemStamp)
                    myCommand.Parameters.AddWithValue("@ERE_IsFlyWheelBearing", _IsFlyWheelBearing)
                    myCommand.Parameters.AddWithValue("@ERE_EngineName", _EngineName)
                    myCommand.Parameters.AddWithValue("@ERE_EngineType", _EngineType)
                    myCommand.Parameters.AddWithValue("@ERE_ComponentNumber", _ComponentNumber)
                    myCommand.Parameters.AddWithValue("@ERE_EngineCylinderCountType", _EngineCylinderCountType)
                    myCommand.Parameters.AddWithValue("@ERE_NumberBlocks", _NumberBlocks)
                    myCommand.Parameters.AddWithValue("@ERE_NumberCylinderCovers", _NumberCylinderCovers)
                    myCommand.Parameters.AddWithValue("@ERE_NumberCylinderLiners", _NumberCylinderLiners)
                    myCommand.Parameters.AddWithValue("@ERE_NumberInjectionValves", _NumberInjectionValves)
                    myCommand.Parameters.AddWithValue("@ERE_NumberInjectionValvesPerCyl", _NumberInjectionValvesPerCyl)
                    myCommand.Parameters.AddWithValue("@ERE_NumberPistonCranks", _NumberPistonCranks)
                    myCommand.Parameters.AddWithValue("@ERE_NumberCrossHeadBearings", _NumberCrossHeadBearings)
                    myCommand.Parameters.AddWithValue("@ERE_NumberCrankPinBearings", _NumberCrankPinBearings)
                    myCommand.Parameters.AddWithValue("@ERE_NumberMainBearings", _NumberMainBearings)
                    myCommand.Parameters.AddWithValue("@ERE_NumberFuelPumps", _NumberFuelPumps)
                    myCommand.Parameters.AddWithValue("@ERE_NumberTurbochargers", _NumberTurbochargers)
                    myCommand.Parameters.AddWithValue("@ERE_NumberAirCoolers", _NumberAirCoolers)
                    myCommand.Parameters.AddWithValue("@ERE_NumberExhaustValves", _NumberExhaustValves)
                    ' The affected-row count is kept only in this local variable and is not passed
                    ' back to the caller.
                    Dim RecAffected As Integer = myCommand.ExecuteNonQuery()
                    myConnection.Close()
                Else
                    ' The row already exists: nothing is written and the connection is closed.
                    myReader.Close()
                    myConnection.Close()
                End If
                ' Both branches above have already closed the connection; calling Close on a
                ' closed SqlConnection has no effect.
                myConnection.Close()
            Catch ex As Exception
                ' Errors from Open, the existence check or the INSERT all end here. They are shown
                ' to the user and not rethrown, so the caller cannot tell from an exception that
                ' the insert failed.
                myConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Returns the number of rows deleted when a row with this stamp exists. It returns -3 when no
    ''' row matches and -4 when ConnectionString is empty. After an error is shown in the
    ''' message box, it returns 0.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim myConnectionString As String = _ConnectionString
            Dim myConnection As New SqlConnection(myConnectionString)
            Dim mySQL As String = "SELECT * FROM EREngines WHERE ERE_ItemStamp=@ERE_ItemStamp"
            Dim myCommand As New SqlCommand(mySQL, myConnection)
            myCommand.Parameters.AddWithValue("@ERE_ItemStamp", _ItemStamp)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                ' The delete runs only after the SELECT finds the stamp. This is what separates a
                ' return of 0 rows deleted from the -3 "not found" code.
                If myReader.Read() Then
                    ' Closed before the DELETE for the same one-open-reader rule that applies in
                    ' UpdateNew.
                    myReader.Close()
                    ' FROM is optional in a T-SQL DELETE, so this removes every row whose stamp
                    ' matches, and the count returned can be greater than 1 when the stamp occurs
                    ' more than once.
                    mySQL = "DELETE EREngines WHERE ERE_ItemStamp=@ERE_ItemStamp"
                    myCommand = New SqlCommand(mySQL, myConnection)
                    myCommand.Parameters.AddWithValue("@ERE_ItemStamp", _ItemStamp)
                    Dim RetVal As Integer = myCommand.ExecuteNonQuery()
                    myConnection.Close()
                    Return RetVal
                Else
                    ' The open reader is not closed explicitly here; closing the connection also
                    ' ends it.
                    myConnection.Close()
                    Return -3
                End If
            Catch ex As Exception
                ' Once the error is shown, control leaves the Try and reaches the end of the
                ' function with no Return, so Visual Basic returns the default Integer value.
                myConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

#Region "Destructors..."
    ' IDisposable
    Private disposedValue As Boolean
    ''' <summary>
    ''' Only the disposedValue flag is set. The class keeps no connection open between calls,
    ''' because each database method opens and closes its own.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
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
        ' Tells the runtime that finalization is not needed for this instance once Dispose has
        ' run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
