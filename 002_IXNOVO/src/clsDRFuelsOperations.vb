' Builds a sorted collection of fuel operation objects for one DR item, keyed by fuel name joined
' to a device label. One constructor creates a fresh entry for each fuel and device pair that the
' Fuels table flags as applicable, expanding main and auxiliary engines by the counts in the
' engine device object. The other rebuilds entries from stored DRFuelOperation rows of kind 'C'.
' Both read through one SqlDataReader, pass the same connection string and DR item stamp to every
' child, and show any failure in a message box instead of throwing. DisposeMe is what releases the
' children.
Imports System.Data.SqlClient

Public Class clsDRFuelsOperations
    Implements IDisposable

    ''' <summary>
    ''' Handed to every child created here; an empty string makes both constructors skip the
    ''' database and leave the collection empty.
    ''' </summary>
    Private _ConnectionString As String

    Private _DRItemItemStamp As String

#Region "---------------------------------------------------------------->>> PROPERTIES"
    Public Property DRItemItemStamp() As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(ByVal value As String)
            _DRItemItemStamp = value
        End Set
    End Property
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Keys look like fuel name plus "ME2", "AE1", "Boiler", "Incinerator" or "Other". SortedList
    ''' orders them as strings, so with ten or more engines "ME10" sorts before "ME2".
    ''' </summary>
    Public FuelsOperations As New SortedList(Of String, clsDRFuelOperation)

    ''' <summary>
    ''' Creates new, not-yet-stored operations: DRNumber and DRItemType are forwarded unchanged to
    ''' each child, and EngineDevices is only read for its engine counts.
    ''' </summary>
    Public Sub New(EngineDevices As clsEngineDevices, DRItemItemStamp As String, DRNumber As String, _
                  DRItemType As String, VesselConnectionString As String)

        Dim Cntr As Integer = 0
        FuelsOperations.Clear()
        Me._ConnectionString = VesselConnectionString
        Me._DRItemItemStamp = DRItemItemStamp
        If Me._ConnectionString <> "" Then
            Dim ConnectionString As String = Me._ConnectionString
            Dim Connection As New SqlConnection(ConnectionString)

            ' No filter, so every fuel row is considered and its five flag columns decide which
            ' devices it gets.
            Dim SQLString As String = "SELECT * FROM Fuels "

            Dim Command As New SqlCommand(SQLString, Connection)
            Try
                Connection.Open()

                Dim SQLReader As SqlDataReader
                SQLReader = Command.ExecuteReader()
                ' The first row is handled here and the remaining rows by the loop below with
                ' identical checks, so every row is treated alike. An empty Fuels table leaves the
                ' list empty.
                If SQLReader.Read = True Then
                    ' ME1 is added whenever the flag is set, even if MEnginesNumber is 0 or 1.
                    ' Example: MEnginesNumber = 3 gives keys ending ME1, ME2 and ME3 for this
                    ' fuel.
                    If CBool(SQLReader("MERefers")) = True Then
                        ' Two Fuels rows with the same FuelName produce the same key, so Add
                        ' throws; the Catch reports it and the entries added before stay in the
                        ' list.
                        FuelsOperations.Add(SQLReader("FuelName").ToString & "ME1", New clsDRFuelOperation(SQLReader("FuelName").ToString, "ME1", DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                        If EngineDevices.MEnginesNumber > 1 Then
                            For Cntr = 2 To EngineDevices.MEnginesNumber
                                FuelsOperations.Add(SQLReader("FuelName").ToString & "ME" & Cntr.ToString, New clsDRFuelOperation(SQLReader("FuelName").ToString, "ME" & Cntr.ToString, DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                            Next
                        End If
                    End If
                    ' Same expansion for auxiliary engines: AEnginesNumber = 2 gives AE1 and AE2.
                    If CBool(SQLReader("AERefers")) = True Then
                        FuelsOperations.Add(SQLReader("FuelName").ToString & "AE1", New clsDRFuelOperation(SQLReader("FuelName").ToString, "AE1", DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                        If EngineDevices.AEnginesNumber > 1 Then
                            For Cntr = 2 To EngineDevices.AEnginesNumber
                                FuelsOperations.Add(SQLReader("FuelName").ToString & "AE" & Cntr.ToString, New clsDRFuelOperation(SQLReader("FuelName").ToString, "AE" & Cntr.ToString, DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                            Next
                        End If
                    End If
                    ' Boiler, Incinerator and Other get at most one entry per fuel, whatever the
                    ' engine counts. A NULL flag column makes CBool throw, which also ends loading
                    ' through the Catch.
                    If CBool(SQLReader("BoilerRefers")) = True Then
                        FuelsOperations.Add(SQLReader("FuelName").ToString & "Boiler", New clsDRFuelOperation(SQLReader("FuelName").ToString, "Boiler", DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                    End If
                    If CBool(SQLReader("IncineratorRefers")) = True Then
                        FuelsOperations.Add(SQLReader("FuelName").ToString & "Incinerator", New clsDRFuelOperation(SQLReader("FuelName").ToString, "Incinerator", DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                    End If
                    If CBool(SQLReader("OtherRefers")) = True Then
                        FuelsOperations.Add(SQLReader("FuelName").ToString & "Other", New clsDRFuelOperation(SQLReader("FuelName").ToString, "Other", DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                    End If
                    ' Repeats the checks above for every row after the first.
                    Do While SQLReader.Read
                        If CBool(SQLReader("MERefers")) = True Then
                            FuelsOperations.Add(SQLReader("FuelName").ToString & "ME1", New clsDRFuelOperation(SQLReader("FuelName").ToString, "ME1", DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                            If EngineDevices.MEnginesNumber > 1 Then
                                For Cntr = 2 To EngineDevices.MEnginesNumber
                                    FuelsOperations.Add(SQLReader("FuelName").ToString & "ME" & Cntr.ToString, New clsDRFuelOperation(SQLReader("FuelName").ToString, "ME" & Cntr.ToString, DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                                Next
                            End If
                        End If
                        If CBool(SQLReader("AERefers")) = True Then
                            FuelsOperations.Add(SQLReader("FuelName").ToString & "AE1", New clsDRFuelOperation(SQLReader("FuelName").ToString, "AE1", DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                            If EngineDevices.AEnginesNumber > 1 Then
                                For Cntr = 2 To EngineDevices.AEnginesNumber
                                    FuelsOperations.Add(SQLReader("FuelName").ToString & "AE" & Cntr.ToString, New clsDRFuelOperation(SQLReader("FuelName").ToString, "AE" & Cntr.ToString, DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                                Next
                            End If
                        End If
                        If CBool(SQLReader("BoilerRefers")) = True Then
                            FuelsOperations.Add(SQLReader("FuelName").ToString & "Boiler", New clsDRFuelOperation(SQLReader("FuelName").ToString, "Boiler", DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                        End If
                        If CBool(SQLReader("IncineratorRefers")) = True Then
                            FuelsOperations.Add(SQLReader("FuelName").ToString & "Incinerator", New clsDRFuelOperation(SQLReader("FuelName").ToString, "Incinerator", DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                        End If
                        If CBool(SQLReader("OtherRefers")) = True Then
                            FuelsOperations.Add(SQLReader("FuelName").ToString & "Other", New clsDRFuelOperation(SQLReader("FuelName").ToString, "Other", DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
                        End If
                    Loop
                End If
                ' Finally closes the connection again, which SqlConnection allows on an already
                ' closed connection.
                SQLReader.Close()
                Connection.Close()
            Catch ex As Exception
                ' The error is only displayed; the constructor returns normally with whatever
                ' entries were added before the failure.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Connection.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reloads saved operations for the DR item; each child gets only its ItemStamp, the connection
    ''' string and False.
    ''' </summary>
    Public Sub New(DRItemItemStamp As String, VesselConnectionString As String, Optional ByVal LoadDeleted As Boolean = False)
        Me._ConnectionString = VesselConnectionString
        Me._DRItemItemStamp = DRItemItemStamp

        FuelsOperations.Clear()

        If Me._ConnectionString <> "" Then
            Dim ConnectionString As String = Me._ConnectionString
            Dim Connection As New SqlConnection(ConnectionString)

            Dim SQLString As String = ""
            ' The Case 0 branch, taken for the default False, keeps only rows with
            ' IsDeleted='False'; the Case 1 query has no IsDeleted filter.
            Select Case LoadDeleted
                Case 0
                    SQLString = "SELECT * FROM DRFuelOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='C' AND IsDeleted='False'"
                Case 1
                    SQLString = "SELECT * FROM DRFuelOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='C'"
            End Select


            Dim Command As New SqlCommand(SQLString, Connection)
            Command.Parameters.AddWithValue("@DRItemItemStamp", Me._DRItemItemStamp)
            Try
                Connection.Open()

                Dim SQLReader As SqlDataReader
                SQLReader = Command.ExecuteReader()
                Dim IKey As String = ""
                If SQLReader.Read = True Then
                    ' Uses the same key shape as the other constructor, built from the stored
                    ' FuelName and DeviceName columns. Two rows with the same pair make Add throw,
                    ' and loading stops in the Catch.
                    IKey = SQLReader("FuelName").ToString & SQLReader("DeviceName").ToString
                    FuelsOperations.Add(IKey, New clsDRFuelOperation(SQLReader("ItemStamp").ToString, Me._ConnectionString, False))
                    Do While SQLReader.Read
                        IKey = SQLReader("FuelName").ToString & SQLReader("DeviceName").ToString
                        FuelsOperations.Add(IKey, New clsDRFuelOperation(SQLReader("ItemStamp").ToString, Me._ConnectionString, False))
                    Loop
                End If
                SQLReader.Close()
                Connection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Connection.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Disposes each child from last to first, then sets the list to Nothing. After this any access
    ''' to FuelsOperations, including a second DisposeMe call, fails with a NullReferenceException.
    ''' </summary>
    Public Sub DisposeMe()
        For Cntr As Integer = FuelsOperations.Count - 1 To 0 Step -1
            FuelsOperations.ElementAt(Cntr).Value.Dispose()
        Next
        FuelsOperations = Nothing
        Me.Dispose()
    End Sub
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records the flag; nothing is released here, so the children are disposed only
        ' through DisposeMe.
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
