' Adds change logging and teardown to clsDR, and defines two helper classes: a holder for a DR's
' date and voyage numbers, and a collection of cargo operations read from SQL Server.
' clsDRCargoesOperations has two constructors. One is for "Port" items and builds a new operation
' for each cargo flagged Refers and not deleted. The other loads the DRCargoOperation rows saved
' for one item stamp and operation kind. Both fill a SortedList keyed by cargo name, and both
' report database errors in a message box instead of throwing. DisposeMe disposes each held
' operation, then drops the list.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Partial Public Class clsDR
    Implements IDisposable



    ''' <summary>
    ''' Builds one change-log record for a DR item, stamped with the current time and user, and
    ''' writes it through UpdateNew(False, "").
    ''' </summary>
    Private Sub procLogInChangeDRItem(ByVal nDRItem As clsDRItem, ByVal ChangeDescription As String, ByVal FromValue As String, ByVal ToValue As String, ByVal PictureStatus As String)
        Dim log As clsLogChangesItem = New clsLogChangesItem(_ConnectionString)
        With log
            .ElementItemStamp = nDRItem.ItemStamp
            ' Joins the DR number and the item's Count; for example, Number "12" and Count 3 give
            ' "12 - 3".
            .ElementNumber = Me.Number & " - " & nDRItem.Count.ToString
            .ElementDescription = ChangeDescription
            .LogDateTime = DateTime.Now()
            ' User details come from the global frmZALVINIA.ZALVINIA.User, which must be set
            ' before anything is logged.
            .LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
            .LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
            .FromValue = FromValue
            .ToValue = ToValue
            .LogPicture = PictureStatus
            .UpdateNew(False, "")
        End With


    End Sub

    ''' <summary>
    ''' Tears down every child collection and matrix in turn, then the object itself. Each member
    ''' must not be Nothing here, and since they are all set to Nothing afterwards, this is meant to
    ''' be called once. EnginesMatrix only gets Dispose, not DisposeMe.
    ''' </summary>
    Public Sub DisposeMe()
        Me.DRHeader.DisposeMe()
        Me.DRHeader.Dispose()
        Me.DRHeader = Nothing
        Me.DRHeaderGhost.DisposeMe()
        Me.DRHeaderGhost.Dispose()
        Me.DRHeaderGhost = Nothing
        Me.EnginesMatrix.Dispose()
        Me.EnginesMatrix = Nothing
        Me.FuelsMatrix.DisposeMe()
        Me.FuelsMatrix.Dispose()
        Me.FuelsMatrix = Nothing
        Me.OilsMatrix.DisposeMe()
        Me.OilsMatrix.Dispose()
        Me.OilsMatrix = Nothing
        Me.DRItems.DisposeMe()
        Me.DRItems.Dispose()
        Me.DRItems = Nothing
        Me.DRItemsGhosts.DisposeMe()
        Me.DRItemsGhosts.Dispose()
        Me.DRItemsGhosts = Nothing
        Me.Dispose()
    End Sub


#Region " IDisposable Support "

    ''' <summary>
    ''' Only marks the object as disposed; nothing is released at this level, so the real cleanup is
    ''' whatever DisposeMe does first.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then


        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class

''' <summary>
''' Carries the date, DR number and owner and charterer voyage numbers of one DR together; its
''' Dispose only sets the flag.
''' </summary>
Public Class clsDRCargoDateNumbers
    Implements IDisposable

    Public Property DRDate As Date
    Public Property DRNumber As String
    Public Property OwnerVoyageNumber As String
    Public Property ChartererVoyageNumber As String


    ''' <summary>
    ''' Writes straight into the auto-property backing fields, which has the same effect as setting
    ''' the properties.
    ''' </summary>
    Sub New(ByVal DRDate As Date, ByVal DRNumber As String, ByVal OwnerVoyageNumber As String, ByVal ChartererVoyageNumber As String)
        Me._DRDate = DRDate
        Me._DRNumber = DRNumber
        Me._OwnerVoyageNumber = OwnerVoyageNumber
        Me._ChartererVoyageNumber = ChartererVoyageNumber
    End Sub

#Region " IDisposable Support "

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True

    End Sub

    '' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class

Public Class clsDRCargoesOperations
    Implements IDisposable

    Public Property DRItemItemStamp As String
    Public Property DROperationKind As String
    Public Property DRNumber As String
    Public Property ConnectionString As String
    ''' <summary>
    ''' Keyed by cargo name, so entries come back in name order. A duplicate name makes Add throw,
    ''' which the constructors catch.
    ''' </summary>
    Public CargosOperations As New SortedList(Of String, clsDRCargoOperation)

    ''' <summary>
    ''' Builds new operations for every active cargo. It does this only when the item type is
    ''' exactly "Port" and a connection string is given; otherwise the list stays empty.
    ''' </summary>
    Public Sub New(ByVal nDRItemItemStamp As String, ByVal nDRNumber As String, ByVal nDROperationKind As String, ByVal nDRItemType As String, ByVal VesselConnectionString As String)
        Me.CargosOperations.Clear()
        Me._DRItemItemStamp = nDRItemItemStamp
        Me._DROperationKind = nDROperationKind
        Me._DRNumber = nDRNumber
        Me._ConnectionString = VesselConnectionString
        If nDRItemType = "Port" Then
            If Me._ConnectionString <> "" Then
                Dim nConnectionString = Me._ConnectionString
                Dim ConnectionPort As New SqlConnection(nConnectionString)
                ' Has no parameters; the flags are compared with the literal strings 'True' and
                ' 'False'.
                Dim SelectCommand = "SELECT * FROM Cargoes WHERE Refers = 'True' AND IsDeleted = 'False'"
                Dim SqlDRCargoOp As SqlCommand = New SqlCommand(SelectCommand, ConnectionPort)
                Try
                    ConnectionPort.Open()
                    Dim ReadDRCargoOp As SqlDataReader = SqlDRCargoOp.ExecuteReader()

                    ' The first Read handles row one and the loop handles the rest; an empty
                    ' result leaves the list empty.
                    If ReadDRCargoOp.Read Then
                        Me.CargosOperations.Add(ReadDRCargoOp("CargoName").ToString, New clsDRCargoOperation(ReadDRCargoOp("CargoName").ToString, Me._DRItemItemStamp, Me._DRNumber, Me._DROperationKind, Me._ConnectionString))
                        Do While ReadDRCargoOp.Read
                            Me.CargosOperations.Add(ReadDRCargoOp("CargoName").ToString, New clsDRCargoOperation(ReadDRCargoOp("CargoName").ToString, Me._DRItemItemStamp, Me._DRNumber, Me._DROperationKind, Me._ConnectionString))
                        Loop
                    End If
                    ReadDRCargoOp.Close()
                    ConnectionPort.Close()
                Catch ex As Exception
                    ' The error is shown, not rethrown, so the caller gets an object holding
                    ' whatever cargoes were added before the failure.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs on both paths; closing an already closed SqlConnection does nothing, so
                    ' the earlier Close is harmless.
                    ConnectionPort.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads saved operations for one DR item and operation kind. LoadDeleted = True also includes
    ''' rows flagged IsDeleted. DRNumber is not set by this constructor.
    ''' </summary>
    Public Sub New(ByVal nDRItemItemStamp As String, ByVal nDROperationKind As String, ByVal VesselConnectionString As String, Optional ByVal LoadDeleted As Boolean = False)
        Me.CargosOperations.Clear()
        Me._DRItemItemStamp = nDRItemItemStamp
        Me._DROperationKind = nDROperationKind
        Me._ConnectionString = VesselConnectionString
        If Me._ConnectionString <> "" Then
            Dim nConnectionString = Me._ConnectionString
            Dim ConnectionPort As New SqlConnection(nConnectionString)
            Dim SelectCommand = ""
            Select Case LoadDeleted
                Case False
                    SelectCommand = "SELECT * FROM DRCargoOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind=@OperationKind AND IsDeleted='False'"
                Case True
                    SelectCommand = "SELECT * FROM DRCargoOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind=@OperationKind"
            End Select

            Dim SqlDRCargoOp As SqlCommand = New SqlCommand(SelectCommand, ConnectionPort)
            ' Both filter values are passed as parameters, not joined into the SQL text.
            SqlDRCargoOp.Parameters.AddWithValue("@DRItemItemStamp", Me._DRItemItemStamp)
            SqlDRCargoOp.Parameters.AddWithValue("@OperationKind", Me._DROperationKind)
            Try
                ConnectionPort.Open()
                Dim ReadDRCargoOp As SqlDataReader = SqlDRCargoOp.ExecuteReader()

                If ReadDRCargoOp.Read Then
                    ' Each row becomes an operation loaded by its own ItemStamp, but it is still
                    ' keyed by its CargoName.
                    Me.CargosOperations.Add(ReadDRCargoOp("CargoName").ToString, New clsDRCargoOperation(ReadDRCargoOp("ItemStamp").ToString, Me._ConnectionString, False))
                    Do While ReadDRCargoOp.Read
                        Me.CargosOperations.Add(ReadDRCargoOp("CargoName").ToString, New clsDRCargoOperation(ReadDRCargoOp("ItemStamp").ToString, Me._ConnectionString, False))
                    Loop
                End If
                ReadDRCargoOp.Close()
                ConnectionPort.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                ConnectionPort.Close()
            End Try
        End If
    End Sub

    Public Sub DisposeMe()
        ' Disposes every held operation from last to first. Afterwards CargosOperations is
        ' Nothing, so the object must not be used again.
        For x As Integer = Me.CargosOperations.Count - 1 To 0 Step -1
            Me.CargosOperations.ElementAt(x).Value.Dispose()
        Next
        Me.CargosOperations = Nothing
        Me.Dispose()
    End Sub

#Region " IDisposable Support "

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        ' Only records disposal; the held operations are released by DisposeMe, not here.
        Me.disposedValue = True

    End Sub

    '' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
